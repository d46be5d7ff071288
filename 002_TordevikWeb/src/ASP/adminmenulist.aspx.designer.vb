Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_menu_adminmenulist_aspx
    Inherits Tordevik.Web.Manage.Menu.adminmenulist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Menu/adminmenulist.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/Menu/adminmenulist.aspx"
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
    '''自动生成。
    '''</remarks>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance 属性。
    '''</summary>
    '''<remarks>
    '''自动生成。
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt; 菜单管理" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllinkMenuAdd() As System.Web.UI.HtmlControls.HtmlAnchor
        Dim anchor As System.Web.UI.HtmlControls.HtmlAnchor = New System.Web.UI.HtmlControls.HtmlAnchor()
        linkMenuAdd = anchor
        anchor.TemplateControl = Me
        anchor.HRef = "addmenu.aspx?moduleId=0&optionType=admin&returnUrl=adminmenulist.aspx"
        anchor.ID = "linkMenuAdd"
        Dim parser As System.Web.UI.IParserAccessor = anchor
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("新增根菜单"))
        Return anchor
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllinkLock() As System.Web.UI.HtmlControls.HtmlAnchor
        Dim anchor As System.Web.UI.HtmlControls.HtmlAnchor = New System.Web.UI.HtmlControls.HtmlAnchor()
        linkLock = anchor
        anchor.TemplateControl = Me
        anchor.HRef = "javascript:getCheckNum('loc');"
        anchor.ID = "linkLock"
        Dim parser As System.Web.UI.IParserAccessor = anchor
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("停用"))
        Return anchor
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllinkUnLock() As System.Web.UI.HtmlControls.HtmlAnchor
        Dim anchor As System.Web.UI.HtmlControls.HtmlAnchor = New System.Web.UI.HtmlControls.HtmlAnchor()
        linkUnLock = anchor
        anchor.TemplateControl = Me
        anchor.ID = "linkUnLock"
        anchor.HRef = "javascript:getCheckNum('unloc');"
        Dim parser As System.Web.UI.IParserAccessor = anchor
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                启用"))
        Return anchor
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllinkMenuMove() As System.Web.UI.HtmlControls.HtmlAnchor
        Dim anchor As System.Web.UI.HtmlControls.HtmlAnchor = New System.Web.UI.HtmlControls.HtmlAnchor()
        linkMenuMove = anchor
        anchor.TemplateControl = Me
        anchor.HRef = "move_admin.aspx?returnUrl=move_admin.aspx"
        anchor.ID = "linkMenuMove"
        Dim parser As System.Web.UI.IParserAccessor = anchor
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    移动菜单"))
        Return anchor
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent3(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim addLink As System.Web.UI.HtmlControls.HtmlAnchor = Me.__BuildControllinkMenuAdd()
        parser.AddParsedSubObject(addLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" ┊ "))
        Dim lockLink As System.Web.UI.HtmlControls.HtmlAnchor = Me.__BuildControllinkLock()
        parser.AddParsedSubObject(lockLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" ┊ "))
        Dim unlockLink As System.Web.UI.HtmlControls.HtmlAnchor = Me.__BuildControllinkUnLock()
        parser.AddParsedSubObject(unlockLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" ┊ "))
        Dim moveLink As System.Web.UI.HtmlControls.HtmlAnchor = Me.__BuildControllinkMenuMove()
        parser.AddParsedSubObject(moveLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(349163, 731, False))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As System.Web.UI.WebControls.Literal
        Dim literal As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        literal.TemplateControl = Me
        literal.ID = "childs"
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control3(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim childLiteral As System.Web.UI.WebControls.Literal = Me.__BuildControl__control4()
        parser.AddParsedSubObject(childLiteral)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control5(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </table>" & vbCrLf & "        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlrepeater() As System.Web.UI.WebControls.Repeater
        Dim menuRepeater As System.Web.UI.WebControls.Repeater = New System.Web.UI.WebControls.Repeater()
        repeater = menuRepeater
        menuRepeater.TemplateControl = Me
        menuRepeater.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
        menuRepeater.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
        menuRepeater.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control5))
        menuRepeater.ID = "repeater"
        Return menuRepeater
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLinkButtonDelete() As System.Web.UI.WebControls.LinkButton
        Dim button As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        LinkButtonDelete = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "LinkButtonDelete"
        CType(button, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "display: none;")
        button.Text = "删除"
        RemoveHandler button.Click, AddressOf MyBase.LinkButtonDelete_Click
        AddHandler button.Click, AddressOf MyBase.LinkButtonDelete_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent4(ByVal __ctrl As System.Web.UI.Control)
        Dim menuRepeater As System.Web.UI.WebControls.Repeater = Me.__BuildControlrepeater()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(menuRepeater)
        Dim deleteButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControlLinkButtonDelete()
        parser.AddParsedSubObject(deleteButton)
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent4))
    End Sub

    Private Sub __RenderContent4(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        MyBase.WriteUTF8ResourceString(__w, 349894, 7210, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(1).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 357104, 312, False)
        __w.Write(LinkButtonDelete.ClientID.Replace("_", "$"))
        __w.Write("', '');" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As admin_menu_adminmenulist_aspx)
        __ctrl.MasterPageFile = "../list.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("seahchbox", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        MyBase.AddContentTemplate("menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent4)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return 824022761
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
