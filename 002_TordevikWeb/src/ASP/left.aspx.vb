' Builds the admin left-hand navigation page on blank.Master, filling that master's "content" slot
' with a small script and a tree-view control. The constructor records this page and the master as
' file dependencies once per type. FrameworkInitialize sets the master file, registers the content
' template and adds those dependencies. The template's controls are built only when the master
' instantiates the template, not during FrameworkInitialize itself.
Imports Tordevik.Web
Imports Tordevik
Imports Tordevik.Web.Manage
Imports Tordevik.Web.UI
Namespace Global.ASP
Public Class admin_left_aspx
	Inherits left
	Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

	Private Shared __initialized As Boolean
	Private Shared __fileDependencies As Object

	<DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.AppRelativeVirtualPath = "~/admin/left.aspx"
		If Not __initialized Then
			Dim dependencies(1) As String
			dependencies(0) = "~/admin/left.aspx"
			dependencies(1) = "~/admin/blank.Master"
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

	''' <summary>
	''' Creates the tree, stores it in the member browser so page code can fill it, and sets this
	''' page as its template control before applying the stylesheet-theme skin.
	''' </summary>
	<DebuggerNonUserCode()> _
	Private Function __BuildControlbrowser() As Tordevik.Control.TreeView
		Dim tree As New Tordevik.Control.TreeView()
		browser = tree
		tree.TemplateControl = Me
		tree.ApplyStyleSheetSkin(Me)
		tree.ID = "browser"
		tree.CssClass = "filetree treeview-famfamfam background"
		Return tree
	End Function

	<DebuggerNonUserCode()> _
	Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.Control)
		Dim parser As System.Web.UI.IParserAccessor = __ctrl
		' go(url, text, guid) forwards a click to addUrl in the parent window's mainFrame frame.
		' It expects this page to be loaded inside a frameset that has a frame of that name
		' exposing addUrl.
		parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        function go(url, text, guid) {" & vbCrLf & "            window.parent.frames[""mainFrame""].addUrl(url, text, guid);" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & "    "))
		Dim tree As Tordevik.Control.TreeView = __BuildControlbrowser()
		parser.AddParsedSubObject(tree)
		parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
	End Sub

	<DebuggerNonUserCode()> _
	Private Sub __BuildControlTree(ByVal __ctrl As admin_left_aspx)
		' The master is chosen before the content template is registered, because a page's master
		' must be set before its controls are created. The relative name matches the
		' ~/admin/blank.Master dependency.
		__ctrl.MasterPageFile = "blank.Master"
		Me.InitializeCulture()
		MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control2)))
		Dim parser As System.Web.UI.IParserAccessor = __ctrl
		parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
	End Sub

	<DebuggerNonUserCode()> _
	Protected Overrides Sub FrameworkInitialize()
		MyBase.FrameworkInitialize()
		__BuildControlTree(Me)
		MyBase.AddWrappedFileDependencies(__fileDependencies)
	End Sub

	<DebuggerNonUserCode()> _
	Public Overrides Function GetTypeHashCode() As Integer
		Return 245407980
	End Function

	<DebuggerNonUserCode()> _
	Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
		MyBase.ProcessRequest(context)
	End Sub
End Class
End Namespace
