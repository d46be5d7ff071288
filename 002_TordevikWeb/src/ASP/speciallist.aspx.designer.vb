Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_special_speciallist_aspx
    Inherits Global.Tordevik.Web.Manage.Special.speciallist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/admin/Special/speciallist.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Special/speciallist.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile 属性。
    '''</summary>
    '''<remarks>
    '''自动生成的属性。
    '''</remarks>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile,Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance 属性。
    '''</summary>
    '''<remarks>
    '''自动生成的属性。
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        首页 &gt; 专题管理" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllinkSpecialConAdd() As Global.System.Web.UI.HtmlControls.HtmlAnchor
        Dim anchor As New Global.System.Web.UI.HtmlControls.HtmlAnchor()
        Me.linkSpecialConAdd = anchor
        anchor.TemplateControl = Me
        anchor.HRef = "special_add.aspx?returnUrl=speciallist.aspx"
        anchor.ID = "linkSpecialConAdd"
        Dim parser As Global.System.Web.UI.IParserAccessor = anchor
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("添加专题"))
        Return anchor
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllinkSpecialLinkAdd() As Global.System.Web.UI.HtmlControls.HtmlAnchor
        Dim anchor As New Global.System.Web.UI.HtmlControls.HtmlAnchor()
        Me.linkSpecialLinkAdd = anchor
        anchor.TemplateControl = Me
        anchor.HRef = "speciallink_add.aspx?returnUrl=speciallist.aspx"
        anchor.ID = "linkSpecialLinkAdd"
        Dim parser As Global.System.Web.UI.IParserAccessor = anchor
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("添加外部链接"))
        Return anchor
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllinkLock() As Global.System.Web.UI.HtmlControls.HtmlAnchor
        Dim anchor As New Global.System.Web.UI.HtmlControls.HtmlAnchor()
        Me.linkLock = anchor
        anchor.TemplateControl = Me
        anchor.HRef = "javascript:disableSpecials();"
        anchor.ID = "linkLock"
        Dim parser As Global.System.Web.UI.IParserAccessor = anchor
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("停用"))
        Return anchor
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllinkUnLock() As Global.System.Web.UI.HtmlControls.HtmlAnchor
        Dim anchor As New Global.System.Web.UI.HtmlControls.HtmlAnchor()
        Me.linkUnLock = anchor
        anchor.TemplateControl = Me
        anchor.HRef = "javascript:enableSpecials();"
        anchor.ID = "linkUnLock"
        Dim parser As Global.System.Web.UI.IParserAccessor = anchor
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("启用"))
        Return anchor
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllinkSpecialDel() As Global.System.Web.UI.HtmlControls.HtmlAnchor
        Dim anchor As New Global.System.Web.UI.HtmlControls.HtmlAnchor()
        Me.linkSpecialDel = anchor
        anchor.TemplateControl = Me
        anchor.HRef = "javascript:delSpecials();"
        anchor.ID = "linkSpecialDel"
        Dim parser As Global.System.Web.UI.IParserAccessor = anchor
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("删除"))
        Return anchor
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        Dim conAdd As Global.System.Web.UI.HtmlControls.HtmlAnchor = Me.__BuildControllinkSpecialConAdd()
        parser.AddParsedSubObject(conAdd)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    ┊ "))
        Dim linkAdd As Global.System.Web.UI.HtmlControls.HtmlAnchor = Me.__BuildControllinkSpecialLinkAdd()
        parser.AddParsedSubObject(linkAdd)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    ┊ "))
        Dim lockLink As Global.System.Web.UI.HtmlControls.HtmlAnchor = Me.__BuildControllinkLock()
        parser.AddParsedSubObject(lockLink)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    ┊ "))
        Dim unLockLink As Global.System.Web.UI.HtmlControls.HtmlAnchor = Me.__BuildControllinkUnLock()
        parser.AddParsedSubObject(unLockLink)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    ┊ "))
        Dim delLink As Global.System.Web.UI.HtmlControls.HtmlAnchor = Me.__BuildControllinkSpecialDel()
        parser.AddParsedSubObject(delLink)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.System.Web.UI.ServiceReference
        Dim reference As New Global.System.Web.UI.ServiceReference()
        reference.Path = "../service/special.asmx"
        Return reference
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.System.Web.UI.ServiceReferenceCollection)
        Dim reference As Global.System.Web.UI.ServiceReference = Me.__BuildControl__control3()
        __ctrl.Add(reference)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlScriptManagerProxy1() As Global.System.Web.UI.ScriptManagerProxy
        Dim proxy As New Global.System.Web.UI.ScriptManagerProxy()
        Me.ScriptManagerProxy1 = proxy
        proxy.TemplateControl = Me
        proxy.ID = "ScriptManagerProxy1"
        Me.__BuildControl__control2(proxy.Services)
        Return proxy
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(297889, 1025, False))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As Global.System.Web.UI.WebControls.Literal
        Dim literal As New Global.System.Web.UI.WebControls.Literal()
        literal.TemplateControl = Me
        literal.ID = "childs"
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "           "))
        Dim childsLiteral As Global.System.Web.UI.WebControls.Literal = Me.__BuildControl__control6()
        parser.AddParsedSubObject(childsLiteral)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            </table>" & vbCrLf & "        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrepeater() As Global.System.Web.UI.WebControls.Repeater
        Dim list As New Global.System.Web.UI.WebControls.Repeater()
        Me.repeater = list
        list.TemplateControl = Me
        list.HeaderTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control4))
        list.ItemTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control5))
        list.FooterTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control7))
        list.ID = "repeater"
        list.EnableViewState = False
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim proxy As Global.System.Web.UI.ScriptManagerProxy = Me.__BuildControlScriptManagerProxy1()
        parser.AddParsedSubObject(proxy)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(298914, 7080, False))
        Dim list As Global.System.Web.UI.WebControls.Repeater = Me.__BuildControlrepeater()
        parser.AddParsedSubObject(list)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(305994, 916, False))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlpager() As Global.Wuqi.Webdiyer.AspNetPager
        Dim pagerControl As New Global.Wuqi.Webdiyer.AspNetPager()
        Me.pager = pagerControl
        pagerControl.TemplateControl = Me
        pagerControl.ApplyStyleSheetSkin(Me)
        pagerControl.ID = "pager"
        pagerControl.PageSize = 30
        pagerControl.UrlPaging = True
        Dim parser As Global.System.Web.UI.IParserAccessor = pagerControl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    "))
        RemoveHandler pagerControl.PageChanging, AddressOf MyBase.pager_PageChanging
        AddHandler pagerControl.PageChanging, AddressOf MyBase.pager_PageChanging
        Return pagerControl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        Dim pagerControl As Global.Wuqi.Webdiyer.AspNetPager = Me.__BuildControlpager()
        parser.AddParsedSubObject(pagerControl)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_special_speciallist_aspx)
        __ctrl.MasterPageFile = "../list.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        Me.AddContentTemplate("navigator", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("menu", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent3)))
        Me.AddContentTemplate("contentlist", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent4)))
        Me.AddContentTemplate("pages", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent5)))
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -95302728
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
