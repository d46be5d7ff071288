Option Strict On
Option Explicit On

Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_users_viewcontactinfo_aspx
    Inherits Tordevik.Web.Manage.Users.viewcontactinfo
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/admin/Users/viewcontactinfo.aspx"
        If Not admin_users_viewcontactinfo_aspx.__initialized Then
            admin_users_viewcontactinfo_aspx.__stringResource = Me.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Users/viewcontactinfo.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            admin_users_viewcontactinfo_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            admin_users_viewcontactinfo_aspx.__initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal ctrl As System.Web.UI.Control)
        ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent1))
    End Sub

    Private Sub __RenderContent1(ByVal writer As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        writer.Write(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt;<a href=""list.aspx"">用户管理</a> &gt; 用户信息<br />" & vbCrLf & "    </div>" & vbCrLf & "    <div class=""m_insidemenu"">" & vbCrLf & "        <a id=""b1"" href=""viewbaseinfo.aspx?userId=")
        writer.Write(MyBase.GetInt("userId", 0))
        writer.Write(""">基本信息</a> <a" & vbCrLf & "            id=""b2"" href=""viewdetailinfo.aspx?userId=")
        writer.Write(MyBase.GetInt("userId", 0))
        writer.Write(""">详细信息</a>" & vbCrLf & "        <a id=""b3"" style=""background-color: #B1E8D2; border: 1px solid #99B4C0;"" href=""viewcontactinfo.aspx?userId=")
        writer.Write(MyBase.GetInt("userId", 0))
        writer.Write(""">" & vbCrLf & "            联系信息</a>" & vbCrLf & "    </div>" & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblLocation() As System.Web.UI.WebControls.Label
        Dim label As New System.Web.UI.WebControls.Label()
        Me.lblLocation = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblLocation"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblAddress() As System.Web.UI.WebControls.Label
        Dim label As New System.Web.UI.WebControls.Label()
        Me.lblAddress = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblAddress"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblPostNum() As System.Web.UI.WebControls.Label
        Dim label As New System.Web.UI.WebControls.Label()
        Me.lblPostNum = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblPostNum"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblTelphone() As System.Web.UI.WebControls.Label
        Dim label As New System.Web.UI.WebControls.Label()
        Me.lblTelphone = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblTelphone"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblYahooIM() As System.Web.UI.WebControls.Label
        Dim label As New System.Web.UI.WebControls.Label()
        Me.lblYahooIM = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblYahooIM"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblSkype() As System.Web.UI.WebControls.Label
        Dim label As New System.Web.UI.WebControls.Label()
        Me.lblSkype = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblSkype"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblMobile() As System.Web.UI.WebControls.Label
        Dim label As New System.Web.UI.WebControls.Label()
        Me.lblMobile = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblMobile"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblMSN() As System.Web.UI.WebControls.Label
        Dim label As New System.Web.UI.WebControls.Label()
        Me.lblMSN = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblMSN"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblQQ() As System.Web.UI.WebControls.Label
        Dim label As New System.Web.UI.WebControls.Label()
        Me.lblQQ = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblQQ"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblWebsite() As System.Web.UI.WebControls.Label
        Dim label As New System.Web.UI.WebControls.Label()
        Me.lblWebsite = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblWebsite"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblFax() As System.Web.UI.WebControls.Label
        Dim label As New System.Web.UI.WebControls.Label()
        Me.lblFax = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblFax"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbntBack() As System.Web.UI.WebControls.Button
        Dim button As New System.Web.UI.WebControls.Button()
        Me.bntBack = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "bntBack"
        button.Text = "返 回"
        RemoveHandler button.Click, AddressOf MyBase.bntBack_Click
        AddHandler button.Click, AddressOf MyBase.bntBack_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(540795, 307, False))
        Dim locationLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblLocation()
        parser.AddParsedSubObject(locationLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    联系地址" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim addressLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblAddress()
        parser.AddParsedSubObject(addressLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    邮编" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim postNumLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblPostNum()
        parser.AddParsedSubObject(postNumLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    电话" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim telphoneLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblTelphone()
        parser.AddParsedSubObject(telphoneLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    yahoo messenger帐号" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim yahooLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblYahooIM()
        parser.AddParsedSubObject(yahooLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    Skype帐号" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim skypeLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblSkype()
        parser.AddParsedSubObject(skypeLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    手机" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim mobileLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblMobile()
        parser.AddParsedSubObject(mobileLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    MSN" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim msnLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblMSN()
        parser.AddParsedSubObject(msnLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    QQ" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim qqLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblQQ()
        parser.AddParsedSubObject(qqLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    网址" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim websiteLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblWebsite()
        parser.AddParsedSubObject(websiteLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    传真" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim faxLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblFax()
        parser.AddParsedSubObject(faxLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"" style=""text-align: center;"">" & vbCrLf & "                    "))
        Dim backButton As System.Web.UI.WebControls.Button = Me.__BuildControlbntBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal ctrl As admin_users_viewcontactinfo_aspx)
        ctrl.MasterPageFile = "../form.master"
        ctrl.Title = "无标题页"
        Me.InitializeCulture()
        Me.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(admin_users_viewcontactinfo_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(admin_users_viewcontactinfo_aspx.__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1345179961
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
