Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_users_viewscoreinfo_aspx
    Inherits Global.Tordevik.Web.Manage.viewscoreinfo
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/admin/Users/viewscoreinfo.aspx"
        If Not admin_users_viewscoreinfo_aspx.__initialized Then
            admin_users_viewscoreinfo_aspx.__stringResource = Me.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Users/viewscoreinfo.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            admin_users_viewscoreinfo_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            admin_users_viewscoreinfo_aspx.__initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return DirectCast(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
        __ctrl.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf Me.__RenderContent1))
    End Sub

    Private Sub __RenderContent1(ByVal __w As Global.System.Web.UI.HtmlTextWriter, ByVal parameterContainer As Global.System.Web.UI.Control)
        __w.Write(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt;<a href=""list.aspx"">用户管理</a> &gt; 积分信息" & vbCrLf & "    </div>" & vbCrLf & "    <div class=""m_insidemenu"">" & vbCrLf & "        <a id=""b1"" style=""background-color: #B1E8D2; border: 1px solid #99B4C0;"" href=""viewbaseinfo.aspx?userId=")
        __w.Write(MyBase.GetInt("userId", 0))
        __w.Write(""">" & vbCrLf & "            基本信息</a> <a id=""b2"" href=""viewdetailinfo.aspx?userId=")
        __w.Write(MyBase.GetInt("userId", 0))
        __w.Write(""">详细信息</a>" & vbCrLf & "        <a id=""b3"" href=""viewcontactinfo.aspx?userId=")
        __w.Write(MyBase.GetInt("userId", 0))
        __w.Write(""">联系信息</a>" & vbCrLf & "        <a id=""A1"" href=""viewscoreinfo.aspx?userId=")
        __w.Write(MyBase.GetInt("userId", 0))
        __w.Write(""">积分信息</a>" & vbCrLf & "    </div>" & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteral1() As Global.System.Web.UI.WebControls.Literal
        Dim literal As New Global.System.Web.UI.WebControls.Literal()
        Me.Literal1 = literal
        literal.TemplateControl = Me
        literal.ID = "Literal1"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteralScore1() As Global.System.Web.UI.WebControls.Literal
        Dim literal As New Global.System.Web.UI.WebControls.Literal()
        Me.LiteralScore1 = literal
        literal.TemplateControl = Me
        literal.ID = "LiteralScore1"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteral2() As Global.System.Web.UI.WebControls.Literal
        Dim literal As New Global.System.Web.UI.WebControls.Literal()
        Me.Literal2 = literal
        literal.TemplateControl = Me
        literal.ID = "Literal2"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteralScore2() As Global.System.Web.UI.WebControls.Literal
        Dim literal As New Global.System.Web.UI.WebControls.Literal()
        Me.LiteralScore2 = literal
        literal.TemplateControl = Me
        literal.ID = "LiteralScore2"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteral3() As Global.System.Web.UI.WebControls.Literal
        Dim literal As New Global.System.Web.UI.WebControls.Literal()
        Me.Literal3 = literal
        literal.TemplateControl = Me
        literal.ID = "Literal3"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteralScore3() As Global.System.Web.UI.WebControls.Literal
        Dim literal As New Global.System.Web.UI.WebControls.Literal()
        Me.LiteralScore3 = literal
        literal.TemplateControl = Me
        literal.ID = "LiteralScore3"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteral4() As Global.System.Web.UI.WebControls.Literal
        Dim literal As New Global.System.Web.UI.WebControls.Literal()
        Me.Literal4 = literal
        literal.TemplateControl = Me
        literal.ID = "Literal4"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteralScore4() As Global.System.Web.UI.WebControls.Literal
        Dim literal As New Global.System.Web.UI.WebControls.Literal()
        Me.LiteralScore4 = literal
        literal.TemplateControl = Me
        literal.ID = "LiteralScore4"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteral5() As Global.System.Web.UI.WebControls.Literal
        Dim literal As New Global.System.Web.UI.WebControls.Literal()
        Me.Literal5 = literal
        literal.TemplateControl = Me
        literal.ID = "Literal5"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteralScore5() As Global.System.Web.UI.WebControls.Literal
        Dim literal As New Global.System.Web.UI.WebControls.Literal()
        Me.LiteralScore5 = literal
        literal.TemplateControl = Me
        literal.ID = "LiteralScore5"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteral6() As Global.System.Web.UI.WebControls.Literal
        Dim literal As New Global.System.Web.UI.WebControls.Literal()
        Me.Literal6 = literal
        literal.TemplateControl = Me
        literal.ID = "Literal6"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteralScore6() As Global.System.Web.UI.WebControls.Literal
        Dim literal As New Global.System.Web.UI.WebControls.Literal()
        Me.LiteralScore6 = literal
        literal.TemplateControl = Me
        literal.ID = "LiteralScore6"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteral7() As Global.System.Web.UI.WebControls.Literal
        Dim literal As New Global.System.Web.UI.WebControls.Literal()
        Me.Literal7 = literal
        literal.TemplateControl = Me
        literal.ID = "Literal7"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteralScore7() As Global.System.Web.UI.WebControls.Literal
        Dim literal As New Global.System.Web.UI.WebControls.Literal()
        Me.LiteralScore7 = literal
        literal.TemplateControl = Me
        literal.ID = "LiteralScore7"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteral8() As Global.System.Web.UI.WebControls.Literal
        Dim literal As New Global.System.Web.UI.WebControls.Literal()
        Me.Literal8 = literal
        literal.TemplateControl = Me
        literal.ID = "Literal8"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteralScore8() As Global.System.Web.UI.WebControls.Literal
        Dim literal As New Global.System.Web.UI.WebControls.Literal()
        Me.LiteralScore8 = literal
        literal.TemplateControl = Me
        literal.ID = "LiteralScore8"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbntBack() As Global.System.Web.UI.WebControls.Button
        Dim button As New Global.System.Web.UI.WebControls.Button()
        Me.bntBack = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "bntBack"
        button.Text = "返 回"
        RemoveHandler button.Click, AddressOf MyBase.bntBack_Click
        AddHandler button.Click, AddressOf MyBase.bntBack_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    <div class=""m_form"">" & vbCrLf & "        <table cellpadding=""3"" cellspacing=""1"" width=""100%"" border=""0"" class=""tab1"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    "))
        Dim literal1Control As Global.System.Web.UI.WebControls.Literal = Me.__BuildControlLiteral1()
        parser.AddParsedSubObject(literal1Control)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim score1Control As Global.System.Web.UI.WebControls.Literal = Me.__BuildControlLiteralScore1()
        parser.AddParsedSubObject(score1Control)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    "))
        Dim literal2Control As Global.System.Web.UI.WebControls.Literal = Me.__BuildControlLiteral2()
        parser.AddParsedSubObject(literal2Control)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim score2Control As Global.System.Web.UI.WebControls.Literal = Me.__BuildControlLiteralScore2()
        parser.AddParsedSubObject(score2Control)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    "))
        Dim literal3Control As Global.System.Web.UI.WebControls.Literal = Me.__BuildControlLiteral3()
        parser.AddParsedSubObject(literal3Control)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim score3Control As Global.System.Web.UI.WebControls.Literal = Me.__BuildControlLiteralScore3()
        parser.AddParsedSubObject(score3Control)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    "))
        Dim literal4Control As Global.System.Web.UI.WebControls.Literal = Me.__BuildControlLiteral4()
        parser.AddParsedSubObject(literal4Control)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim score4Control As Global.System.Web.UI.WebControls.Literal = Me.__BuildControlLiteralScore4()
        parser.AddParsedSubObject(score4Control)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    "))
        Dim literal5Control As Global.System.Web.UI.WebControls.Literal = Me.__BuildControlLiteral5()
        parser.AddParsedSubObject(literal5Control)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                   "))
        Dim score5Control As Global.System.Web.UI.WebControls.Literal = Me.__BuildControlLiteralScore5()
        parser.AddParsedSubObject(score5Control)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    "))
        Dim literal6Control As Global.System.Web.UI.WebControls.Literal = Me.__BuildControlLiteral6()
        parser.AddParsedSubObject(literal6Control)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim score6Control As Global.System.Web.UI.WebControls.Literal = Me.__BuildControlLiteralScore6()
        parser.AddParsedSubObject(score6Control)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    "))
        Dim literal7Control As Global.System.Web.UI.WebControls.Literal = Me.__BuildControlLiteral7()
        parser.AddParsedSubObject(literal7Control)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim score7Control As Global.System.Web.UI.WebControls.Literal = Me.__BuildControlLiteralScore7()
        parser.AddParsedSubObject(score7Control)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    "))
        Dim literal8Control As Global.System.Web.UI.WebControls.Literal = Me.__BuildControlLiteral8()
        parser.AddParsedSubObject(literal8Control)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim score8Control As Global.System.Web.UI.WebControls.Literal = Me.__BuildControlLiteralScore8()
        parser.AddParsedSubObject(score8Control)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""4"" style=""text-align: center;"">" & vbCrLf & "                    "))
        Dim backButton As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbntBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_users_viewscoreinfo_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("content", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(admin_users_viewscoreinfo_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(admin_users_viewscoreinfo_aspx.__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1661793270
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
