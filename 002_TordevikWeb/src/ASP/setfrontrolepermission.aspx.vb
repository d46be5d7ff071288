' Builds the page at ~/admin/Roles/setfrontrolepermission.aspx inside the ../list.master master
' page. It fills four placeholders. The first is a breadcrumb ending in a role-name literal. The
' second is a menu with a check-all box and submit and back link buttons. The third is a content
' list holding a tree, two hidden inputs and a repeater. The fourth is an empty pager area. The
' rendered script writes the operation IDs into a hidden input as a comma-separated string that
' posts back with the form. Shared resource and dependency fields are set up once in the
' constructor and applied in FrameworkInitialize.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP

Partial Class admin_roles_setfrontrolepermission_aspx
    Inherits Tordevik.Web.Manage.Roles.setfrontrolepermission
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Set by the first instance once the shared resource and dependency list are loaded; later
    ''' instances reuse both.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Roles/setfrontrolepermission.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' Four entries: this page, the list.master and main.Master master pages, and the
            ' foot.ascx user control.
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/Roles/setfrontrolepermission.aspx"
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

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLiteralRoleName() As Literal
        Dim ctrl As New Literal()
        ' Kept in LiteralRoleName so page code can put text at the end of the breadcrumb.
        LiteralRoleName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "LiteralRoleName"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The breadcrumb's opening markup is a literal; the role-name literal follows it, and a
        ' separate literal closes the div.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""Div1"">" & vbCrLf & "        首页 &gt; <a href=""list.aspx"">用户组管理</a> &gt; 设置用户组前台权限&gt; " & vbCrLf & "        "))
        Dim roleName As Literal = __BuildControlLiteralRoleName()
        parser.AddParsedSubObject(roleName)
        parser.AddParsedSubObject(New LiteralControl("</div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnOk() As LinkButton
        Dim ctrl As New LinkButton()
        btnOk = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnOk"
        ' submitdata() runs in the browser before the postback. The script does not return its
        ' result, so the post to btnOk_Click goes ahead whatever submitdata() returns.
        ctrl.OnClientClick = "submitdata();"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("提交"))
        ' Removing then adding leaves exactly one btnOk_Click subscription on this link button.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnOk_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnOk_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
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

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent3(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The check-all box is plain HTML that calls checkFan in the browser. It is not a server
        ' control and has no name, so it posts no value of its own.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <input type=""checkbox"" id=""checkAll"" onclick=""checkFan(this);"" /><label for=""checkAll"">全选</label>" & vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim okButton As LinkButton = __BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim backButton As LinkButton = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltreeView() As Tordevik.Control.TreeView
        Dim ctrl As New Tordevik.Control.TreeView()
        tree = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "tree"
        ctrl.CssClass = "filetree treeview-famfamfam"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhidOperationIds() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidOperationIds = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidOperationIds"
        ' Marks the input as hidden through IAttributeAccessor, so its value is posted back
        ' without being shown.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhidModuleIds() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidModuleIds = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidModuleIds"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As Literal
        Dim ctrl As New Literal()
        ctrl.TemplateControl = Me
        ' Not stored in any page field and excluded from rendering, so page code can reach it only
        ' through the repeater header's controls.
        ctrl.ID = "lblSiteSelect"
        ctrl.Visible = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim siteSelect As Literal = __BuildControl__control3()
        parser.AddParsedSubObject(siteSelect)
        ' Completes the header with a literal read from the shared resource at this offset and
        ' length.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(394740, 398, False))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As Literal
        Dim ctrl As New Literal()
        ctrl.TemplateControl = Me
        ctrl.ID = "childs"
        ' With view state off, this literal keeps no text across postbacks and must be set again
        ' each time the repeater is bound.
        ctrl.EnableViewState = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control4(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim childs As Literal = __BuildControl__control5()
        parser.AddParsedSubObject(childs)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control6(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The footer template only closes the table.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </table>" & vbCrLf & "        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlrepeater() As Repeater
        Dim ctrl As New Repeater()
        repeater = ctrl
        ctrl.TemplateControl = Me
        ' Each template is a compiled builder that the repeater calls to create the header once
        ' per bind, the item body once per data item, and the footer once per bind.
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control2))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control6))
        ctrl.ID = "repeater"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent4(ByVal __ctrl As Control)
        ' The add order gives indexes 0 tree, 1 operation IDs, 2 module IDs and 3 repeater, which
        ' __RenderContent4 uses to place each control.
        Dim treeView As Tordevik.Control.TreeView = __BuildControltreeView()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(treeView)
        Dim operationIds As HtmlInputHidden = __BuildControlhidOperationIds()
        parser.AddParsedSubObject(operationIds)
        Dim moduleIds As HtmlInputHidden = __BuildControlhidModuleIds()
        parser.AddParsedSubObject(moduleIds)
        Dim permissionRepeater As Repeater = __BuildControlrepeater()
        parser.AddParsedSubObject(permissionRepeater)
        ' From here on, the placeholder renders only through __RenderContent4, not through its
        ' default child rendering.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent4))
    End Sub

    Private Sub __RenderContent4(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "    <div id=""main"">" & vbCrLf & "        ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(2).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 395138, 6326, False)
        ' Writes the operation input's ClientID into the script, which sets the input's value to
        ' _operations joined with commas. For example, if _operations holds 4, 9 and 12, the input
        ' posts 4,9,12.
        __w.Write(hidOperationIds.ClientID)
        __w.Write(""").value = _operations.join("","");" & vbCrLf & "            $get(""")
        ' The module input's ClientID comes next, so the script addresses both hidden inputs by
        ' their rendered IDs.
        __w.Write(hidModuleIds.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 401464, 281, True)
        ' The repeater is written after the script, between two resource slices.
        parameterContainer.Controls(3).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 401745, 1209, True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent5(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The pages placeholder receives only a line break, so no pager content appears.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As admin_roles_setfrontrolepermission_aspx)
        ' Resolved from ~/admin/Roles, this names ~/admin/list.master, matching the second
        ' dependency.
        __ctrl.MasterPageFile = "../list.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        ' Each key must match a placeholder ID in the master page.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent5)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Set before building, because both the render delegate and the repeater header literal
        ' read from this resource.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return 2130286713
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
