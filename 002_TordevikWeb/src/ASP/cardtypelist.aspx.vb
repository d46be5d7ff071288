' Assembles the card-type list admin page on top of the cardtypelist base class, which holds the
' control fields and event handlers used here. FrameworkInitialize calls __BuildControlTree, which
' registers one template builder for each content region of the master page. Each builder creates
' its controls, stores the named ones (btnDelete, linkAdd, grdCardType, cardTypePage) in
' base-class fields and wires their events to base handlers. The grid's columns come from a chain
' of small field builders. Its region renders through a custom delegate that also writes a
' select-all script tied to the grid's client ID. Shared fields cache the string resource and file
' dependencies, which are computed when the first instance is constructed.
Imports Tordevik.Web
Imports System.Web
Imports System.Web.Profile
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP

    Public Class admin_pointcard_cardtypelist_aspx
        Inherits Global.Tordevik.Web.Manage.PointCard.cardtypelist
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Set by the first constructor so the resource read and dependency wrapping run once per
        ''' type rather than on every request.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Cached result of ReadStringResource, which every FrameworkInitialize passes to
        ''' SetStringResourcePointer before building the tree.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Wrapped form of the four paths listed in the constructor, attached to each instance in
        ''' FrameworkInitialize so that a change to any of those files invalidates the compiled
        ''' page.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Assigned on every instance, outside the guard, because it is per-instance state and
            ' not part of the shared cache.
            MyBase.AppRelativeVirtualPath = "~/admin/PointCard/cardtypelist.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' An upper bound of 3 gives four slots: the page, both master pages in its chain
                ' and the footer user control.
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/PointCard/cardtypelist.aspx"
                dependencies(1) = "~/admin/list.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Replaces the base Profile with a DefaultProfile-typed view; CType throws if the
        ''' context's profile is not of that type.
        ''' </summary>
        Protected Shadows ReadOnly Property Profile() As DefaultProfile
            Get
                Return CType(Me.Context.Profile, DefaultProfile)
            End Get
        End Property

        Protected Shadows ReadOnly Property ApplicationInstance() As HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Breadcrumb text for the navigator region, with a link back to cardlist.aspx.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;<a href=""cardlist.aspx"">点卡管理</a> &gt; 点卡类型管理" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnDelete() As LinkButton
            Dim button As New LinkButton()
            ' Stored in the btnDelete field before configuration so that base-class code sees the
            ' same instance that is placed in the menu region.
            btnDelete = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnDelete"
            ' The client script returns the confirm result, so choosing Cancel stops the postback
            ' and btnDelete_Click never runs.
            button.OnClientClick = "javascript:return confirm('确定要删除吗？');"
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(New LiteralControl("删除"))
            ' Removing before adding has no effect on a fresh button but guarantees that at most
            ' one Click subscription exists.
            RemoveHandler button.Click, AddressOf MyBase.btnDelete_Click
            AddHandler button.Click, AddressOf MyBase.btnDelete_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllinkAdd() As HtmlAnchor
            Dim anchor As New HtmlAnchor()
            linkAdd = anchor
            anchor.TemplateControl = Me
            anchor.ID = "linkAdd"
            anchor.HRef = "addcardtype.aspx"
            Dim parser As IParserAccessor = anchor
            parser.AddParsedSubObject(New LiteralControl("新增"))
            Return anchor
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent3(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' checkAll is plain HTML, not a server control, so its state is never posted back. Its
            ' onclick calls checkFan, which __RenderContent4 writes out later in the page.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label> ┊" & vbCrLf & "    "))
            Dim deleteButton As LinkButton = __BuildControlbtnDelete()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊ "))
            Dim addLink As HtmlAnchor = __BuildControllinkAdd()
            parser.AddParsedSubObject(addLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Built once for each data row by the select-column template, so every row gets its own
        ''' CheckBox1. This control is not assigned to any page field.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As CheckBox
            Dim selectBox As New CheckBox()
            selectBox.TemplateControl = Me
            selectBox.ApplyStyleSheetSkin(Me)
            selectBox.ID = "CheckBox1"
            Return selectBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim selectBox As CheckBox = __BuildControl__control5()
            parser.AddParsedSubObject(selectBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            ' Fixes the select column at 30 pixels, centred.
            __ctrl.Width = New Unit(30.0, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As TemplateField
            Dim field As New TemplateField()
            ' Passing Nothing as the extract method means no two-way bound values are read back
            ' from this template.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4), Nothing)
            field.HeaderText = "选择"
            __BuildControl__control6(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As BoundField
            Dim field As New BoundField()
            field.DataField = "CardTypeName"
            field.HeaderText = "名称"
            ' Each bound column uses its DataField as its SortExpression, so a sort request names
            ' the underlying column directly.
            field.SortExpression = "CardTypeName"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As BoundField
            Dim field As New BoundField()
            field.DataField = "Comment"
            field.HeaderText = "说明"
            field.SortExpression = "Comment"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As BoundField
            Dim field As New BoundField()
            field.DataField = "Creator"
            field.HeaderText = "创建者"
            field.SortExpression = "Creator"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As HyperLink
            Dim link As New HyperLink()
            link.TemplateControl = Me
            link.ApplyStyleSheetSkin(Me)
            ' No URL or text is set here, so whatever the link shows or points to must be supplied
            ' at row time.
            link.ID = "hyperLinkUpdateType"
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As LinkButton
            Dim button As New LinkButton()
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnDel"
            ' CommandName DelItem makes the click bubble up to the grid's RowCommand, where
            ' grdCardType_RowCommand sees this name. The confirm prompt below can cancel it first.
            button.CommandName = "DelItem"
            button.OnClientClick = "javascript:return confirm('确定要删除吗？');"
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(New LiteralControl("删除"))
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim updateLink As HyperLink = __BuildControl__control12()
            parser.AddParsedSubObject(updateLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteLink As LinkButton = __BuildControl__control13()
            parser.AddParsedSubObject(deleteLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.Width = New Unit(80.0, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control11), Nothing)
            field.HeaderText = "操作"
            __BuildControl__control14(field.ItemStyle)
            Return field
        End Function

        ''' <summary>
        ''' The order of the Add calls is the left-to-right column order: select, name, comment,
        ''' creator, actions.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
            Dim selectField As TemplateField = __BuildControl__control3()
            __ctrl.Add(selectField)
            Dim nameField As BoundField = __BuildControl__control7()
            __ctrl.Add(nameField)
            Dim commentField As BoundField = __BuildControl__control8()
            __ctrl.Add(commentField)
            Dim creatorField As BoundField = __BuildControl__control9()
            __ctrl.Add(creatorField)
            Dim actionField As TemplateField = __BuildControl__control10()
            __ctrl.Add(actionField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrdCardType() As Global.Tordevik.Control.GridView
            Dim grid As New Global.Tordevik.Control.GridView()
            grdCardType = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grdCardType"
            ' With AutoGenerateColumns off, only the five columns added by
            ' __BuildControl__control2 appear, whatever fields the data source has.
            grid.AutoGenerateColumns = False
            Dim keys(0) As String
            ' CardTypeId as the data key lets handlers read each row's id through DataKeys without
            ' showing it as a column.
            keys(0) = "CardTypeId"
            grid.DataKeyNames = keys
            grid.CssClass = "tab"
            grid.HeaderStyle.CssClass = "head"
            grid.Width = New Unit(100.0, UnitType.Percentage)
            __BuildControl__control2(grid.Columns)
            RemoveHandler grid.RowCommand, AddressOf MyBase.grdCardType_RowCommand
            ' Both RowCommand and RowDataBound use the same remove-then-add pattern, so each base
            ' handler is attached exactly once.
            AddHandler grid.RowCommand, AddressOf MyBase.grdCardType_RowCommand
            RemoveHandler grid.RowDataBound, AddressOf MyBase.grdCardType_RowDataBound
            AddHandler grid.RowDataBound, AddressOf MyBase.grdCardType_RowDataBound
            Return grid
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent4(ByVal __ctrl As Control)
            Dim grid As Global.Tordevik.Control.GridView = __BuildControlgrdCardType()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(grid)
            ' Once this delegate is set, the contentlist region renders only through
            ' __RenderContent4 instead of the default rendering of its children.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent4))
        End Sub

        Private Sub __RenderContent4(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            __w.Write(vbCrLf & "    ")
            ' Controls(0) is the grid because it is the only child added in
            ' __BuildControlContent4. Inserting another control ahead of it would make this line
            ' render the wrong one.
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "   " & vbCrLf & "function checkFan(obj)" & vbCrLf & "     {" & vbCrLf & "         var table = $get(""")
            ' Writing ClientID into the script lets checkFan find the grid's rendered table. $get
            ' returns null when the grid is absent, which the script's null check handles.
            __w.Write(grdCardType.ClientID)
            ' The script copies the header checkbox's checked state to every checkbox inside the
            ' grid table, including each row's CheckBox1.
            __w.Write(""");" & vbCrLf & "         if (table == null) {" & vbCrLf & "             return;" & vbCrLf & "         }" & vbCrLf & "         $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "             $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "         });" & vbCrLf & "    }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlcardTypePage() As Global.Wuqi.Webdiyer.AspNetPager
            Dim pager As New Global.Wuqi.Webdiyer.AspNetPager()
            cardTypePage = pager
            pager.TemplateControl = Me
            pager.ApplyStyleSheetSkin(Me)
            pager.ID = "cardTypePage"
            ' With UrlPaging on and PageSize at 30, the pager splits results into pages of 30 rows
            ' and carries the page number in the request URL.
            pager.UrlPaging = True
            pager.PageSize = 30
            Dim parser As IParserAccessor = pager
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            RemoveHandler pager.PageChanging, AddressOf MyBase.cardTypePage_PageChanging
            ' PageChanging is routed to cardTypePage_PageChanging in the base class with the same
            ' single-subscription pattern.
            AddHandler pager.PageChanging, AddressOf MyBase.cardTypePage_PageChanging
            Return pager
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent5(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim pager As Global.Wuqi.Webdiyer.AspNetPager = __BuildControlcardTypePage()
            parser.AddParsedSubObject(pager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_pointcard_cardtypelist_aspx)
            ' The relative path resolves against the page's folder to ~/admin/list.master, which
            ' matches the second entry in the dependency list.
            __ctrl.MasterPageFile = "../list.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            ' Each key must match a content placeholder ID in the master page. The builder is
            ' instantiated into that placeholder when the master is applied. seahchbox receives
            ' only a line break.
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("seahchbox", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent3)))
            MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent4)))
            MyBase.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent5)))
            Dim parser As IParserAccessor = __ctrl
            ' Whitespace literals from between the page's content blocks. They are kept as
            ' children but carry no markup.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The order matters: the base class initializes first, then the string resource
            ' pointer is set before the tree is built, and the cached dependencies are attached
            ' last.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A constant identifying this page type, which the framework uses in view state
            ' validation. Changing it would make view state posted from pages rendered earlier
            ' fail to validate.
            Return 42254024
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            ' Delegates the whole request pipeline to the base Page implementation.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
