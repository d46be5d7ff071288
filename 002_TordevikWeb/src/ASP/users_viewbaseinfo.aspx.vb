' Defines the admin page that shows a user's base information without editing it. It derives from
' Tordevik.Web.Manage.Users.viewbaseinfo, uses form.master and fills the "navigator" and "content"
' regions. The navigator is written at render time as a breadcrumb and four tabs, each carrying
' the same userId, with the base-info tab highlighted. The content is a two-column table of three
' labels and a back button. The first constructor loads shared resources, FrameworkInitialize
' attaches them to each instance, and the base class fills the labels through its fields and
' handles bntBack_Click.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class admin_users_viewbaseinfo_aspx
    Inherits Tordevik.Web.Manage.Users.viewbaseinfo
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' True once the first instance has loaded the resource and dependency list; later instances
    ''' skip that work.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/admin/Users/viewbaseinfo.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' Four entries: this page, the two master files and the footer user control.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Users/viewbaseinfo.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Typed access to the request's profile; the CType throws if Context.Profile is not a
    ''' DefaultProfile.
    ''' </summary>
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        __ctrl.SetRenderMethodDelegate(AddressOf Me.__RenderContent1)
    End Sub

    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' Calls GetInt("userId", 0) once for each of the four tabs, so they all point at the same
        ' user; only the b1 tab carries the highlight style.
        __w.Write(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt;<a href=""list.aspx"">用户管理</a> &gt; 用户信息" & vbCrLf & "    </div>" & vbCrLf & "    <div class=""m_insidemenu"">" & vbCrLf & "        <a id=""b1"" style=""background-color: #B1E8D2; border: 1px solid #99B4C0;"" href=""viewbaseinfo.aspx?userId=")
        __w.Write(Me.GetInt("userId", 0))
        __w.Write(""">" & vbCrLf & "            基本信息</a> <a id=""b2"" href=""viewdetailinfo.aspx?userId=")
        __w.Write(Me.GetInt("userId", 0))
        __w.Write(""">详细信息</a>" & vbCrLf & "        <a id=""b3"" href=""viewcontactinfo.aspx?userId=")
        __w.Write(Me.GetInt("userId", 0))
        __w.Write(""">联系信息</a>" & vbCrLf & "        <a id=""A1"" href=""viewscoreinfo.aspx?userId=")
        __w.Write(Me.GetInt("userId", 0))
        __w.Write(""">积分信息</a>" & vbCrLf & "    </div>" & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblUserName() As Label
        Dim ctrl As New Label()
        ' Keeping the label in the base-class field lets the base page set its text; lblEmail and
        ' lblIsApproved follow the same pattern.
        Me.lblUserName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblUserName"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblEmail() As Label
        Dim ctrl As New Label()
        Me.lblEmail = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblEmail"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblIsApproved() As Label
        Dim ctrl As New Label()
        Me.lblIsApproved = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblIsApproved"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbntBack() As Button
        Dim ctrl As New Button()
        Me.bntBack = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "bntBack"
        ctrl.Text = "返 回"
        ' Remove-then-add leaves exactly one bntBack_Click subscription on this button.
        RemoveHandler ctrl.Click, AddressOf Me.bntBack_Click
        AddHandler ctrl.Click, AddressOf Me.bntBack_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Only the opening HTML comes from the string resource, as the slice at offset 552909 of
        ' length 289; the rest of the table is inline text.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(552909, 289, False))
        Dim userNameLabel As Label = Me.__BuildControllblUserName()
        parser.AddParsedSubObject(userNameLabel)
        ' Each literal closes the previous row and opens the next with its caption cell, so every
        ' label lands in the second cell of its row.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    电子邮箱" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim emailLabel As Label = Me.__BuildControllblEmail()
        parser.AddParsedSubObject(emailLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            " & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    是否激活" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim isApprovedLabel As Label = Me.__BuildControllblIsApproved()
        parser.AddParsedSubObject(isApprovedLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"" style=""text-align: center;"">" & vbCrLf & "                    "))
        Dim backButton As Button = Me.__BuildControlbntBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_users_viewbaseinfo_aspx)
        ' Resolved against ~/admin/Users/, this gives ~/admin/form.master, matching dependency 1.
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        ' The names "navigator" and "content" select the master page placeholders that receive
        ' these templates.
        Me.AddContentTemplate("navigator", New CompiledTemplateBuilder(AddressOf Me.__BuildControlContent1))
        Me.AddContentTemplate("content", New CompiledTemplateBuilder(AddressOf Me.__BuildControlContent2))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The resource pointer is set before the tree is built, so
        ' CreateResourceBasedLiteralControl has a resource to read from.
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1249092652
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class

End Namespace
