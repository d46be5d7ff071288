' Builds the control tree and output of the role permission page under the admin Roles folder, on
' top of the setrolepermission base class, which owns the control fields and the button handlers.
' FrameworkInitialize points the page at the shared string resource and then calls
' __BuildControlTree. That method sets the list.master master page and registers one content
' template each for navigator, menu, contentlist and pages. Each template method creates its
' controls, stores them in the base class fields and adds them to its container in a fixed order.
' __RenderContent4 then renders those controls by position, between script text that fills the two
' hidden id fields from client-side values.
Imports Tordevik.Web
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Tordevik.Control
Imports Tordevik.Web.Manage.Roles
Namespace Global.ASP
Public Class admin_roles_setrolepermission_aspx
    Inherits setrolepermission
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Shared by every instance of the page; the first constructor to run fills it together with
    ''' the two fields below, and later instances reuse them.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every instance, not only the first, because the virtual path belongs to the
        ' instance while the resource and dependencies are shared.
        MyBase.AppRelativeVirtualPath = "~/admin/Roles/setrolepermission.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' Four entries: the page itself, both master pages it nests in, and the footer user
            ' control, so a change to any of them counts as a change to this page.
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/Roles/setrolepermission.aspx"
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

    Protected ReadOnly Property ApplicationInstance() As HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteralRoleName() As Literal
        Dim ctrl As New Literal()
        LiteralRoleName = ctrl
        ' Tying the control to this page lets it resolve relative URLs and resources against the
        ' page rather than the master.
        ctrl.TemplateControl = Me
        ctrl.ID = "LiteralRoleName"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal container As Control)
        Dim parser As IParserAccessor = container
        ' Breadcrumb markup with a link back to list.aspx; the role name literal is added right
        ' after it so that it ends the trail.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""Div1"">" & vbCrLf & "        首页 &gt; <a href=""list.aspx"">用户组管理</a> &gt; 设置用户组后台权限&gt; " & vbCrLf & "        "))
        Dim roleName As Literal = __BuildControlLiteralRoleName()
        parser.AddParsedSubObject(roleName)
        parser.AddParsedSubObject(New LiteralControl("</div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As LinkButton
        Dim ctrl As New LinkButton()
        btnOk = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnOk"
        ' The client script submitdata runs before the postback, which lets it fill the hidden id
        ' fields that btnOk_Click then reads on the server.
        ctrl.OnClientClick = "submitdata();"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("提交"))
        ' Removing the handler first means it is attached once even if the control is built twice,
        ' so a click never runs btnOk_Click twice.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnOk_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnOk_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As LinkButton
        Dim ctrl As New LinkButton()
        btnBack = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnBack"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("返回"))
        RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal container As Control)
        Dim parser As IParserAccessor = container
        ' Plain HTML checkbox, not a server control; its state never reaches the server and it
        ' only drives the client function checkFan.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <input type=""checkbox"" id=""checkAll"" onclick=""checkFan(this);"" /><label for=""checkAll"">全选</label>" & vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim okButton As LinkButton = __BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim backButton As LinkButton = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltree() As Tordevik.Control.TreeView
        Dim ctrl As New Tordevik.Control.TreeView()
        tree = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "tree"
        ' The tree's look and behaviour depend on these two CSS class names, which the page's
        ' stylesheet and script use.
        ctrl.CssClass = "filetree treeview-famfamfam"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidOperationIds() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidOperationIds = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidOperationIds"
        ' Sets the type attribute explicitly so the rendered input is hidden.
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidModuleIds() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidModuleIds = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidModuleIds"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblSiteSelect() As Literal
        Dim ctrl As New Literal()
        ctrl.TemplateControl = Me
        ctrl.ID = "lblSiteSelect"
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlHeaderTemplate(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim siteSelect As Literal = __BuildControllblSiteSelect()
        parser.AddParsedSubObject(siteSelect)
        ' Writes the rest of the header markup from the page's string resource, at the given
        ' offset and length.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(404563, 398, False))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlchilds() As Literal
        Dim ctrl As New Literal()
        ctrl.TemplateControl = Me
        ctrl.ID = "childs"
        ' View state is off, so the item's text must be set again on every request that binds the
        ' repeater, postbacks included.
        ctrl.EnableViewState = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlItemTemplate(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim childs As Literal = __BuildControlchilds()
        parser.AddParsedSubObject(childs)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlFooterTemplate(ByVal container As Control)
        Dim parser As IParserAccessor = container
        ' Closes the table element; any markup that opens it must come from the header template.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </table>" & vbCrLf & "        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrepeater() As Repeater
        Dim ctrl As New Repeater()
        repeater = ctrl
        ctrl.TemplateControl = Me
        ' Each template is built again for every item when the repeater binds, so childs exists
        ' once per row.
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlHeaderTemplate))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlItemTemplate))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlFooterTemplate))
        ctrl.ID = "repeater"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal container As Control)
        Dim treeView As Tordevik.Control.TreeView = __BuildControltree()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(treeView)
        Dim operationIds As HtmlInputHidden = __BuildControlhidOperationIds()
        parser.AddParsedSubObject(operationIds)
        Dim moduleIds As HtmlInputHidden = __BuildControlhidModuleIds()
        parser.AddParsedSubObject(moduleIds)
        Dim list As Repeater = __BuildControlrepeater()
        parser.AddParsedSubObject(list)
        ' Rendering goes through __RenderContent4, so the order in which controls are added below
        ' fixes the indexes that method uses.
        container.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent4))
    End Sub

    ''' <summary>
    ''' Controls(0) to Controls(3) are the tree, hidOperationIds, hidModuleIds and the repeater, in
    ''' the order __BuildControlContent4 adds them; reordering either method breaks the output.
    ''' </summary>
    Private Sub __RenderContent4(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
        writer.Write(vbCrLf & "    <div id=""main"">" & vbCrLf & "        ")
        parameterContainer.Controls(0).RenderControl(writer)
        writer.Write(vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(1).RenderControl(writer)
        writer.Write(vbCrLf & "    ")
        parameterContainer.Controls(2).RenderControl(writer)
        MyBase.WriteUTF8ResourceString(writer, 404961, 6326, False)
        ' ClientID is used because the content placeholder prefixes the rendered id, so the script
        ' must look the field up by the name it actually gets.
        writer.Write(hidOperationIds.ClientID)
        ' Closes the id string, then joins the _operations values with commas into the operation
        ' field, and opens the lookup for the module field.
        writer.Write(""").value = _operations.join("","");" & vbCrLf & "            $get(""")
        writer.Write(hidModuleIds.ClientID)
        MyBase.WriteUTF8ResourceString(writer, 411287, 281, True)
        parameterContainer.Controls(3).RenderControl(writer)
        MyBase.WriteUTF8ResourceString(writer, 411568, 1209, True)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal target As admin_roles_setrolepermission_aspx)
        target.MasterPageFile = "../list.master"
        target.Title = "无标题页"
        Me.InitializeCulture()
        ' Each key must match a ContentPlaceHolder ID in the master page; a template whose key
        ' matches none cannot be placed.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent5)))
        Dim parser As IParserAccessor = target
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must come before the tree is built, because the header template and __RenderContent4
        ' read from this resource.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' Done after the tree is built, so that edits to the page, its masters or the footer
        ' control are picked up on later requests.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' ASP.NET mixes this fixed value into view state checks, so a different value rejects
        ' postbacks from pages rendered before the change.
        Return 2130286713
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
