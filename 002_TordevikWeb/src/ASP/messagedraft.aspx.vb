' Builds the drafts-box page for private messages: a breadcrumb, a menu with select-all, send,
' delete and clear actions, a grid of drafts and a pager. Each part is placed into a named
' placeholder of the list master page. The constructor loads shared resources on first use,
' FrameworkInitialize builds the control tree, and the button, grid and pager events are routed to
' handlers in the base class. Grid rows come from item templates that are instantiated per data
' row. A script written during rendering ties the select-all checkbox to the checkboxes inside the
' grid.
Imports Tordevik.Web
Namespace Global.ASP
    ''' <summary>
    ''' Page class for the drafts list. It lays out the controls and wires their events to handlers
    ''' in the Tordevik.Web.Manage.PrivateMessage.messagedraft base class.
    ''' </summary>
    Public Class admin_privatemessage_messagedraft_aspx
        Inherits Tordevik.Web.Manage.PrivateMessage.messagedraft
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across all instances; once set, later constructors skip reloading the string
        ''' resource and dependency list.
        ''' </summary>
        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New()
            MyBase.New()
            MyBase.AppRelativeVirtualPath = "~/admin/PrivateMessage/messagedraft.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' Upper bound 3 gives four slots: the page itself, both master pages in its chain
                ' and the footer user control.
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/PrivateMessage/messagedraft.aspx"
                dependencies(1) = "~/admin/list.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt;短消息&gt;草稿箱" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlbtnDelete() As System.Web.UI.WebControls.LinkButton
            Dim ctrl As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
            Me.btnDelete = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnDelete"
            ctrl.OnClientClick = "javascript:return confirm('确定要删除吗？');"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除"))
            ' Removing before adding keeps a single subscription; on this freshly created button
            ' the removal finds nothing to remove.
            RemoveHandler ctrl.Click, AddressOf MyBase.btnDelete_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnDelete_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlbtnClear() As System.Web.UI.WebControls.LinkButton
            Dim ctrl As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
            Me.btnClear = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnClear"
            ctrl.OnClientClick = "javascript:return confirm('确定要清空草稿箱吗？此操作将删除草稿箱所有短信。');"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("清空"))
            RemoveHandler ctrl.Click, AddressOf MyBase.btnClear_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnClear_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControlContent3(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <input type=""checkbox"" id=""checkAll"" onclick=""checkFan(this);"" /><label for=""checkAll"">全选</label>" & vbCrLf & "    ┊ <a href=""messagesend.aspx"">发送短消息</a> ┊" & vbCrLf & "    "))
            Dim deleteButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControlbtnDelete()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
            Dim clearButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControlbtnClear()
            parser.AddParsedSubObject(clearButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control5() As System.Web.UI.WebControls.CheckBox
            Dim ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "CheckBox1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control4(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim checkBox As System.Web.UI.WebControls.CheckBox = Me.__BuildControl__control5()
            parser.AddParsedSubObject(checkBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control6(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            __ctrl.Width = New System.Web.UI.WebControls.Unit(30.0R, System.Web.UI.WebControls.UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.TemplateField
            Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
            ' The template builder calls __BuildControl__control4 once for each data row, so every
            ' row gets its own checkbox instance.
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control4), Nothing)
            field.HeaderText = "选择"
            ' Centers the selection column and fixes it at 30 pixels.
            Me.__BuildControl__control6(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control9() As System.Web.UI.WebControls.HyperLink
            Dim ctrl As System.Web.UI.WebControls.HyperLink = New System.Web.UI.WebControls.HyperLink()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "hyperLinkSubject"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control8(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim subjectLink As System.Web.UI.WebControls.HyperLink = Me.__BuildControl__control9()
            parser.AddParsedSubObject(subjectLink)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control7() As System.Web.UI.WebControls.TemplateField
            Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control8), Nothing)
            field.HeaderText = "主题"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control10() As System.Web.UI.WebControls.BoundField
            Dim field As System.Web.UI.WebControls.BoundField = New System.Web.UI.WebControls.BoundField()
            ' Bound straight to the Recipient field of each data item; SortExpression uses the
            ' same name, so a sort on this column passes Recipient.
            field.DataField = "Recipient"
            field.HeaderText = "收件人"
            field.SortExpression = "Recipient"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control11() As System.Web.UI.WebControls.BoundField
            Dim field As System.Web.UI.WebControls.BoundField = New System.Web.UI.WebControls.BoundField()
            field.DataField = "SendDate"
            field.HeaderText = "存稿时间"
            field.SortExpression = "SendDate"
            field.ItemStyle.Width = New System.Web.UI.WebControls.Unit(140.0R, System.Web.UI.WebControls.UnitType.Pixel)
            ' Shows the saved time as a four-digit year, month and day joined by hyphens, then a
            ' 24-hour clock with seconds, so an afternoon save shows hours 12 to 23 rather than
            ' AM/PM; the 140-pixel width holds that 19-character string.
            field.DataFormatString = "{0:yyyy-MM-dd HH:mm:ss}"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control14() As System.Web.UI.WebControls.HyperLink
            Dim ctrl As System.Web.UI.WebControls.HyperLink = New System.Web.UI.WebControls.HyperLink()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "hyperLinkSend"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control15() As System.Web.UI.WebControls.LinkButton
            Dim ctrl As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnDel"
            ' This button has no Click handler, so a click raises the grid's RowCommand with the
            ' command name DelItem. grdMessage_RowCommand has to recognise that exact string, so
            ' renaming either side breaks row deletion. Cancelling the confirm prompt blocks the
            ' postback.
            ctrl.CommandName = "DelItem"
            ctrl.OnClientClick = "javascript:return confirm('确定要删除吗？');"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control13(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim sendLink As System.Web.UI.WebControls.HyperLink = Me.__BuildControl__control14()
            parser.AddParsedSubObject(sendLink)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control15()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control16(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            ' Centers the action column at 80 pixels, wide enough for the send link and the delete
            ' button side by side.
            __ctrl.Width = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control12() As System.Web.UI.WebControls.TemplateField
            Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control13), Nothing)
            field.HeaderText = "操作"
            Me.__BuildControl__control16(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
            Dim selectField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control3()
            __ctrl.Add(selectField)
            Dim subjectField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control7()
            __ctrl.Add(subjectField)
            Dim recipientField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control10()
            __ctrl.Add(recipientField)
            Dim dateField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control11()
            __ctrl.Add(dateField)
            Dim actionField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control12()
            __ctrl.Add(actionField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlgrdMessage() As Tordevik.Control.GridView
            Dim ctrl As Tordevik.Control.GridView = New Tordevik.Control.GridView()
            Me.grdMessage = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdMessage"
            ' Columns are built explicitly below, so automatic generation is switched off;
            ' otherwise the data source's fields would add a second set of columns.
            ctrl.AutoGenerateColumns = False
            Dim keyNames(0) As String
            ' DataKeys then holds each row's Messageid, which identifies the draft behind a given
            ' row index.
            keyNames(0) = "Messageid"
            ctrl.DataKeyNames = keyNames
            ctrl.CssClass = "tab"
            ctrl.HeaderStyle.CssClass = "head"
            ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
            Me.__BuildControl__control2(ctrl.Columns)
            ' RowCommand receives DelItem clicks from the action column. RowDataBound runs once
            ' per row as it is bound, after that row's template controls exist.
            RemoveHandler ctrl.RowCommand, AddressOf MyBase.grdMessage_RowCommand
            AddHandler ctrl.RowCommand, AddressOf MyBase.grdMessage_RowCommand
            RemoveHandler ctrl.RowDataBound, AddressOf MyBase.grdMessage_RowDataBound
            AddHandler ctrl.RowDataBound, AddressOf MyBase.grdMessage_RowDataBound
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControlContent4(ByVal __ctrl As System.Web.UI.Control)
            Dim grid As Tordevik.Control.GridView = Me.__BuildControlgrdMessage()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(grid)
            ' With a render delegate installed, the placeholder no longer renders its children
            ' itself; __RenderContent4 draws the grid and the script around it.
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent4))
        End Sub

        ''' <summary>
        ''' Renders Controls(0), which is the grid added in __BuildControlContent4; inserting
        ''' another child before it would change what index 0 renders. The grid's ClientID is
        ''' written into the script at render time, so checkFan finds the table under the ID it
        ''' actually gets inside the master page. The script returns early if the lookup fails and
        ''' otherwise copies the select-all box's checked state to every checkbox in the table.
        ''' </summary>
        Private Sub __RenderContent4(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            __w.Write(vbCrLf & "    ")
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "   " & vbCrLf & "function checkFan(obj)" & vbCrLf & "     {" & vbCrLf & "         var table = $get(""")
            __w.Write(Me.grdMessage.ClientID)
            __w.Write(""");" & vbCrLf & "         if (table == null) {" & vbCrLf & "             return;" & vbCrLf & "         }" & vbCrLf & "         $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "             $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "         });" & vbCrLf & "    }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlDaftPage() As Wuqi.Webdiyer.AspNetPager
            Dim ctrl As Wuqi.Webdiyer.AspNetPager = New Wuqi.Webdiyer.AspNetPager()
            Me.DaftPage = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DaftPage"
            ' Thirty items per page; with UrlPaging on, the current page number is carried in the
            ' URL, and page changes are reported to DaftPage_PageChanging.
            ctrl.PageSize = 30
            ctrl.UrlPaging = True
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            RemoveHandler ctrl.PageChanging, AddressOf MyBase.DaftPage_PageChanging
            AddHandler ctrl.PageChanging, AddressOf MyBase.DaftPage_PageChanging
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControlContent5(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim pager As Wuqi.Webdiyer.AspNetPager = Me.__BuildControlDaftPage()
            parser.AddParsedSubObject(pager)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_privatemessage_messagedraft_aspx)
            __ctrl.MasterPageFile = "../list.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            ' Each content template is registered under a placeholder ID that must exist in the
            ' master page chain; an unmatched name makes the page fail when the master is applied.
            Me.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("seahchbox", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Me.AddContentTemplate("menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent3)))
            Me.AddContentTemplate("contentlist", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent4)))
            Me.AddContentTemplate("pages", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent5)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 593813752
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
