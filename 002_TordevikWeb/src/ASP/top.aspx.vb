' Builds the admin top frame on top of Tordevik.Web.Manage.top. Most of the markup comes from two
' resource literals. Between them sit a user-name label, a welcome line with a send-message link,
' a return-to-front hyperlink, a site-management anchor and an empty navigation div. Each server
' control is stored in its inherited field, so base-class code can reach it.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP

Public Class admin_top_aspx
    Inherits Tordevik.Web.Manage.top
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/top.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(0) As String
            dependencies(0) = "~/admin/top.aspx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControluserName() As Label
        Dim label As New Label()
        ' Unlike the edit form's builders, these builders do not set TemplateControl; they only
        ' publish the control, apply the theme skin and set the ID.
        userName = label
        label.ApplyStyleSheetSkin(Me)
        label.ID = "userName"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkReturnToFront() As HyperLink
        Dim link As New HyperLink()
        HyperLinkReturnToFront = link
        link.ApplyStyleSheetSkin(Me)
        link.ID = "HyperLinkReturnToFront"
        ' The default text reads "browse front-end home page"; no NavigateUrl is set here.
        link.Text = "浏览前台首页"
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsiteManage() As HtmlAnchor
        Dim anchor As New HtmlAnchor()
        ' The anchor gets no text or href in this builder, so anything it shows has to be set
        ' through siteManage.
        siteManage = anchor
        anchor.ID = "siteManage"
        Return anchor
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlt_nav_menu() As HtmlGenericControl
        ' Renders as a div with id t_nav_menu. Its only child is a whitespace literal, so the menu
        ' shows nothing unless items are added to t_nav_menu at run time.
        Dim menu As New HtmlGenericControl("div")
        t_nav_menu = menu
        menu.ID = "t_nav_menu"
        Dim parser As IParserAccessor = menu
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Return menu
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_top_aspx)
        Me.InitializeCulture()
        Dim parser As IParserAccessor = __ctrl
        ' The opening markup up to the user-name label is read from the string resource by offset
        ' and length.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(368357, 3017, False))
        Dim nameLabel As Label = __BuildControluserName()
        parser.AddParsedSubObject(nameLabel)
        ' After the name comes a welcome line and a "send site message" link. Its onclick calls
        ' the client-side function go with a relative URL, the caption "new message" and a fixed
        ' identifier string, and href is "#".
        parser.AddParsedSubObject(New LiteralControl(",欢迎使用KooCMS！&nbsp;<a onclick=""go('PrivateMessage/messagesend.aspx','新信息','9cb52ac7-2c55-40db-ab52-36a31766dec8');""" & vbCrLf & "                href=""#"">发送站内信</a> ┆"))
        Dim returnLink As HyperLink = __BuildControlHyperLinkReturnToFront()
        parser.AddParsedSubObject(returnLink)
        ' A second resource slice supplies the markup between the return link and the management
        ' anchor.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(371374, 536, False))
        Dim manageAnchor As HtmlAnchor = __BuildControlsiteManage()
        parser.AddParsedSubObject(manageAnchor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        "))
        Dim navMenu As HtmlGenericControl = __BuildControlt_nav_menu()
        parser.AddParsedSubObject(navMenu)
        ' This literal closes the body and html elements, so navMenu is the last control inside
        ' the document.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "</body>" & vbCrLf & "</html>"))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 395633596
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
