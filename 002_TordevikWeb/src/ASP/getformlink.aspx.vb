' Serves an admin dialog inside the blank master page that shows a form name in a literal and a
' link URL in a read-only, 400-pixel text box. As in the other dialogs, the first instance loads
' the shared string resource and dependencies, and FrameworkInitialize sets the resource pointer
' before building the tree. The content template adds the literal and then the text box. The
' render method reads them back by index and wraps them in table markup, taken partly from the
' resource and partly written inline. It then writes the text box's client ID for the page script.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
    Public Class admin_dialog_getformlink_aspx
        Inherits Tordevik.Web.Manage.Dialog.getformlink
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' These are filled by the first constructor only and shared by all later instances of this
        ''' page type.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Dialog/getformlink.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' The page file and the blank master page are both recorded as dependencies of
                ' this page.
                Dim dependencies(1) As String
                dependencies(0) = "~/admin/Dialog/getformlink.aspx"
                dependencies(1) = "~/admin/blank.Master"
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
        Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                ' This returns Nothing when there is no profile, and it fails with
                ' InvalidCastException when the profile is not a DefaultProfile.
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        '''<summary>
        '''ApplicationInstance 属性。
        '''</summary>
        '''<remarks>
        '''自动生成。
        '''</remarks>
        Protected Shadows ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLiteralFormName() As Literal
            Dim ctrl As New Literal()
            ' The field gives the page's other members a handle on this literal. The render method
            ' reaches it only as Controls(0).
            LiteralFormName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "LiteralFormName"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtLinkUrl() As TextBox
            Dim ctrl As New TextBox()
            txtLinkUrl = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtLinkUrl"
            ctrl.Width = New Unit(400.0, UnitType.Pixel)
            ' A read-only text box keeps its server-set Text on postback instead of taking the
            ' value the browser posts.
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            ' The literal is added first and the text box second. __RenderContent1 depends on
            ' exactly these indexes, 0 and 1.
            Dim formName As Literal = __BuildControlLiteralFormName()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(formName)
            Dim linkBox As TextBox = __BuildControltxtLinkUrl()
            parser.AddParsedSubObject(linkBox)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
        End Sub

        Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            ' Opening markup comes from the string resource, so it appears before the form name.
            MyBase.WriteUTF8ResourceString(__w, 491882, 301, False)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    �����ַ" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(1).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 492183, 542, False)
            ' The client ID follows the second resource block so the script written there can
            ' locate the link box.
            __w.Write(txtLinkUrl.ClientID)
            __w.Write("")
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_dialog_getformlink_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "../blank.Master"
            Me.InitializeCulture()
            ' The template runs only when the master page creates its "content" placeholder.
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The base set-up runs first, then the resource pointer, then the tree, and the
            ' dependencies are added last.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' This constant identifies the page type and stays the same for every instance.
            Return 60817581
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal requestContext As System.Web.HttpContext)
            MyBase.ProcessRequest(requestContext)
        End Sub
    End Class
End Namespace
