' Builds the control tree for an admin inbox page on top of the messagelist base class. The
' constructor caches the string resource and the dependency list once per type in shared fields.
' FrameworkInitialize attaches both and calls __BuildControlTree, which picks list.master and
' registers five content templates. Each builder creates its controls, stores the named ones in
' base-class fields (literalIsRead, btnDelete, btnClear, grdMessage, messagePage) and wires their
' events to base-class handlers. Those fields stay unset until the templates have been
' instantiated. The grid renders followed by a checkFan script that targets the grid's client ID.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class admin_privatemessage_messagelist_aspx
    Inherits Tordevik.Web.Manage.PrivateMessage.messagelist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by every instance of the page type. It turns true once the first constructor has
    ''' filled the two cached fields below, so later instances skip that work.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Read once from the page type and handed to SetStringResourcePointer in every
    ''' FrameworkInitialize call.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Wrapped list of the four virtual paths built in the constructor; each instance registers it
    ''' through AddWrappedFileDependencies.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Assigned on every construction, outside the one-time block, so each instance carries its
        ' own virtual path.
        MyBase.AppRelativeVirtualPath = "~/admin/PrivateMessage/messagelist.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' Dim dependencies(3) gives four slots, 0 to 3: the page, the two master pages and the
            ' footer user control.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/PrivateMessage/messagelist.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile 属性。
    '''</summary>
    '''<remarks>
    '''自动生成的属性。
    '''</remarks>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            ' Casts the context profile to DefaultProfile; Shadows hides the base member, so page
            ' code sees this typed version.
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance 属性。
    '''</summary>
    '''<remarks>
    '''自动生成的属性。
    '''</remarks>
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlliteralIsRead() As Literal
        ' Stores the new Literal in the base-class field before returning, so base-class code can
        ' reach it after the navigator template is built.
        Dim literal As New Literal()
        literalIsRead = literal
        literal.TemplateControl = Me
        literal.ID = "literalIsRead"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        ' Navigator content: a fixed breadcrumb trail whose last part is whatever text
        ' literalIsRead receives.
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;短消息&gt;收件箱&gt;"))
        Dim isReadLiteral As Literal = __BuildControlliteralIsRead()
        parser.AddParsedSubObject(isReadLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnDelete() As LinkButton
        Dim link As New LinkButton()
        btnDelete = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "btnDelete"
        ' The postback runs only if confirm returns true; cancelling the dialog makes the handler
        ' return false, so btnDelete_Click is never raised.
        link.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("删除"))
        ' Removing before adding keeps a single subscription even if this builder runs twice on
        ' the same button.
        RemoveHandler link.Click, AddressOf MyBase.btnDelete_Click
        AddHandler link.Click, AddressOf MyBase.btnDelete_Click
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnClear() As LinkButton
        Dim link As New LinkButton()
        btnClear = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "btnClear"
        ' Same confirm-then-postback pattern as btnDelete, feeding btnClear_Click.
        link.OnClientClick = "javascript:return confirm('确定要清空收件箱吗？此操作将删除收件箱所有短信。');"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("清空"))
        RemoveHandler link.Click, AddressOf MyBase.btnClear_Click
        AddHandler link.Click, AddressOf MyBase.btnClear_Click
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The select-all checkbox calls checkFan, which is defined in the script written after the
        ' grid in __RenderContent4. The unread and read links reload this page with isread=0 or
        ' isread=1.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label> ┊ <a href=""messagesend.aspx"">发送短消息</a>" & vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim deleteLink As LinkButton = __BuildControlbtnDelete()
        parser.AddParsedSubObject(deleteLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim clearLink As LinkButton = __BuildControlbtnClear()
        parser.AddParsedSubObject(clearLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊ <a href=""messagelist.aspx?isread=0"">未读</a> ┊ <a href=""messagelist.aspx?isread=1"">已读</a>" & vbCrLf & "     " & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As CheckBox
        ' Created anew for every grid row through the item template and not assigned to any page
        ' field, so it can only be reached through the row that holds it.
        Dim check As New CheckBox()
        check.TemplateControl = Me
        check.ApplyStyleSheetSkin(Me)
        check.ID = "CheckBox1"
        Return check
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim check As CheckBox = __BuildControl__control5()
        parser.AddParsedSubObject(check)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        ' Select column: cells centred, 30 pixels wide.
        __ctrl.Width = New Unit(30.0, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As TemplateField
        Dim field As New TemplateField()
        ' The grid calls __BuildControl__control4 once per row, so each row gets its own
        ' CheckBox1; Nothing means no extract-values method is supplied.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4), Nothing)
        field.HeaderText = "选择"
        __BuildControl__control6(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As Image
        ' imgRead and hyperLinkSubject are built per row with no URL, text or image set here;
        ' nothing in this file fills them.
        Dim img As New Image()
        img.TemplateControl = Me
        img.ApplyStyleSheetSkin(Me)
        img.ID = "imgRead"
        Return img
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As HyperLink
        Dim link As New HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkSubject"
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim img As Image = __BuildControl__control9()
        parser.AddParsedSubObject(img)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim link As HyperLink = __BuildControl__control10()
        parser.AddParsedSubObject(link)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control8), Nothing)
        field.HeaderText = "主题"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As BoundField
        Dim field As New BoundField()
        field.DataField = "Sender"
        field.HeaderText = "发件人"
        ' Sorting and display both use the Sender field of the bound data.
        field.SortExpression = "Sender"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As BoundField
        Dim field As New BoundField()
        field.DataField = "SendDate"
        field.HeaderText = "发送时间"
        field.SortExpression = "SendDate"
        field.ItemStyle.Width = New Unit(140.0, UnitType.Pixel)
        ' Twenty-four-hour time with zero padding, so an afternoon time of five past three and
        ' nine seconds prints its time part as 15:05:09.
        field.DataFormatString = "{0:yyyy-MM-dd HH:mm:ss}"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As HyperLink
        Dim link As New HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkViewMessage"
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As LinkButton
        Dim link As New LinkButton()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "btnDel"
        ' Has no Click handler; the DelItem command name bubbles up as the grid's RowCommand and
        ' reaches grdMessage_RowCommand.
        link.CommandName = "DelItem"
        link.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("删除"))
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim viewLink As HyperLink = __BuildControl__control15()
        parser.AddParsedSubObject(viewLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteLink As LinkButton = __BuildControl__control16()
        parser.AddParsedSubObject(deleteLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        ' Action column: cells centred, 80 pixels wide.
        __ctrl.Width = New Unit(80.0, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control14), Nothing)
        field.HeaderText = "操作"
        __BuildControl__control17(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
        ' The Add order sets the column order left to right: select, subject, sender, send time,
        ' actions.
        Dim selectField As TemplateField = __BuildControl__control3()
        __ctrl.Add(selectField)
        Dim subjectField As TemplateField = __BuildControl__control7()
        __ctrl.Add(subjectField)
        Dim senderField As BoundField = __BuildControl__control11()
        __ctrl.Add(senderField)
        Dim sendDateField As BoundField = __BuildControl__control12()
        __ctrl.Add(sendDateField)
        Dim actionField As TemplateField = __BuildControl__control13()
        __ctrl.Add(actionField)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrdMessage() As Tordevik.Control.GridView
        Dim grid As New Tordevik.Control.GridView()
        grdMessage = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "grdMessage"
        grid.AutoGenerateColumns = False
        Dim keyNames(0) As String
        ' With Messageid as the only data key, each row's DataKeys entry holds that row's message
        ' id without showing it in a column.
        keyNames(0) = "Messageid"
        grid.DataKeyNames = keyNames
        grid.CssClass = "tab"
        grid.HeaderStyle.CssClass = "head"
        ' Stretches the grid to the full width of its container.
        grid.Width = New Unit(100.0, UnitType.Percentage)
        __BuildControl__control2(grid.Columns)
        RemoveHandler grid.RowCommand, AddressOf MyBase.grdMessage_RowCommand
        AddHandler grid.RowCommand, AddressOf MyBase.grdMessage_RowCommand
        RemoveHandler grid.RowDataBound, AddressOf MyBase.grdMessage_RowDataBound
        AddHandler grid.RowDataBound, AddressOf MyBase.grdMessage_RowDataBound
        Return grid
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal __ctrl As Control)
        Dim grid As Tordevik.Control.GridView = __BuildControlgrdMessage()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(grid)
        ' Swaps default child rendering for __RenderContent4, so the grid is written by that
        ' method together with the script that follows it.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent4))
    End Sub

    Private Sub __RenderContent4(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "    ")
        ' Controls(0) is the grid because it is the only child parsed into this container above.
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "   " & vbCrLf & "function checkFan(obj)" & vbCrLf & "     {" & vbCrLf & "         var table = $get(""")
        ' The ClientID is written at render time, so $get finds the table under its final id.
        ' checkFan exits if the table is absent; otherwise it copies the clicked box's checked
        ' state onto every checkbox inside the table.
        __w.Write(grdMessage.ClientID)
        __w.Write(""");" & vbCrLf & "         if (table == null) {" & vbCrLf & "             return;" & vbCrLf & "         }" & vbCrLf & "         $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "             $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "         });" & vbCrLf & "    }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlmessagePage() As Wuqi.Webdiyer.AspNetPager
        Dim pager As New Wuqi.Webdiyer.AspNetPager()
        messagePage = pager
        pager.TemplateControl = Me
        pager.ApplyStyleSheetSkin(Me)
        pager.ID = "messagePage"
        ' With UrlPaging the page number travels in the URL. At 30 rows per page, page 3 covers
        ' rows 61 to 90.
        pager.UrlPaging = True
        pager.PageSize = 30
        Dim parser As IParserAccessor = pager
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        RemoveHandler pager.PageChanging, AddressOf MyBase.messagePage_PageChanging
        ' Paging changes go to the base-class messagePage_PageChanging, attached only once by the
        ' remove-then-add pair.
        AddHandler pager.PageChanging, AddressOf MyBase.messagePage_PageChanging
        Return pager
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim pager As Wuqi.Webdiyer.AspNetPager = __BuildControlmessagePage()
        parser.AddParsedSubObject(pager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_privatemessage_messagelist_aspx)
        ' Resolved relative to ~/admin/PrivateMessage/, this gives ~/admin/list.master, matching a
        ' dependency entry.
        __ctrl.MasterPageFile = "../list.master"
        __ctrl.Title = "无标题页"
        ' Culture is initialised before the content templates are registered and built.
        Me.InitializeCulture()
        ' Each key has to match a ContentPlaceHolder ID in the master page; "seahchbox" is used
        ' exactly as written.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("seahchbox", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent5)))
        Dim parser As IParserAccessor = __ctrl
        ' The five line breaks are the whitespace between the page's content blocks.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The string resource pointer is set before the tree is built, and the dependencies are
        ' added only after the tree exists.
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -9020985
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Passes straight to the base ProcessRequest, which drives the page life cycle.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
