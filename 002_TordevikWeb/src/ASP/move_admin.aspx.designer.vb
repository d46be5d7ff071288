Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_menu_move_admin_aspx
    Inherits Tordevik.Web.Manage.Menu.move_admin
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Menu/move_admin.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(2) {}
            dependencies(0) = "~/admin/Menu/move_admin.aspx"
            dependencies(1) = "~/admin/main.Master"
            dependencies(2) = "~/admin/UserControls/foot.ascx"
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
    Private Function __BuildControlmenuManage() As System.Web.UI.HtmlControls.HtmlAnchor
        Dim anchor As System.Web.UI.HtmlControls.HtmlAnchor = New System.Web.UI.HtmlControls.HtmlAnchor()
        menuManage = anchor
        anchor.TemplateControl = Me
        anchor.ID = "menuManage"
        anchor.HRef = "adminmenulist.aspx"
        Dim parser As System.Web.UI.IParserAccessor = anchor
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("后台菜单管理"))
        Return anchor
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "        首页 &gt; "))
        Dim anchor As System.Web.UI.HtmlControls.HtmlAnchor = Me.__BuildControlmenuManage()
        parser.AddParsedSubObject(anchor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" &gt; <a href=""#"">移动菜单</a>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControldplSlectSite() As System.Web.UI.WebControls.DropDownList
        Dim dropDown As System.Web.UI.WebControls.DropDownList = New System.Web.UI.WebControls.DropDownList()
        dplSlectSite = dropDown
        dropDown.TemplateControl = Me
        dropDown.ApplyStyleSheetSkin(Me)
        dropDown.ID = "dplSlectSite"
        dropDown.AutoPostBack = True
        RemoveHandler dropDown.SelectedIndexChanged, AddressOf MyBase.dplSlectSite_SelectedIndexChanged
        AddHandler dropDown.SelectedIndexChanged, AddressOf MyBase.dplSlectSite_SelectedIndexChanged
        Return dropDown
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlleftMenuList() As System.Web.UI.WebControls.ListBox
        Dim list As System.Web.UI.WebControls.ListBox = New System.Web.UI.WebControls.ListBox()
        leftMenuList = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "leftMenuList"
        list.Width = New System.Web.UI.WebControls.Unit(90.0R, System.Web.UI.WebControls.UnitType.Percentage)
        list.Height = New System.Web.UI.WebControls.Unit(300.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlrightMenuList() As System.Web.UI.WebControls.ListBox
        Dim list As System.Web.UI.WebControls.ListBox = New System.Web.UI.WebControls.ListBox()
        rightMenuList = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "rightMenuList"
        list.Width = New System.Web.UI.WebControls.Unit(90.0R, System.Web.UI.WebControls.UnitType.Percentage)
        list.Height = New System.Web.UI.WebControls.Unit(300.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnMove() As Tordevik.Control.Button
        Dim button As Tordevik.Control.Button = New Tordevik.Control.Button()
        btnMove = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnMove"
        button.Text = "提 交"
        RemoveHandler button.Click, AddressOf MyBase.btnMove_Click
        AddHandler button.Click, AddressOf MyBase.btnMove_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlButton1() As Tordevik.Control.Button
        Dim button As Tordevik.Control.Button = New Tordevik.Control.Button()
        Button1 = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "Button1"
        button.Text = "返 回"
        RemoveHandler button.Click, AddressOf MyBase.Button1_Click
        AddHandler button.Click, AddressOf MyBase.Button1_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "正在设置站点菜单："))
        Dim siteList As System.Web.UI.WebControls.DropDownList = Me.__BuildControldplSlectSite()
        parser.AddParsedSubObject(siteList)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(339882, 546, False))
        Dim leftList As System.Web.UI.WebControls.ListBox = Me.__BuildControlleftMenuList()
        parser.AddParsedSubObject(leftList)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td valign=""top"">" & vbCrLf & "                "))
        Dim rightList As System.Web.UI.WebControls.ListBox = Me.__BuildControlrightMenuList()
        parser.AddParsedSubObject(rightList)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "    <div class=""submitWrap"">" & vbCrLf & "        "))
        Dim moveButton As Tordevik.Control.Button = Me.__BuildControlbtnMove()
        parser.AddParsedSubObject(moveButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
        Dim backButton As Tordevik.Control.Button = Me.__BuildControlButton1()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As admin_menu_move_admin_aspx)
        __ctrl.MasterPageFile = "../main.Master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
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
        Return 843164487
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
