' Builds the admin page with a multi-select list box. The master's "navigator" region gets a fixed
' navigation trail. The "content" region gets a script manager proxy bound to the publish web
' service, then the list box. Both are written out by a custom render method between chunks of a
' string resource. The constructor prepares the shared resource and dependency list once per type,
' and FrameworkInitialize applies them to each instance before building the control tree.
Imports Tordevik.Web
Namespace Global.ASP
''' <summary>
''' IRequiresSessionState gives this handler read-write session access during ProcessRequest.
''' </summary>
Public Class admin_publish_releasecontentpage_aspx
    Inherits Tordevik.Web.Manage.Publish.releaseContentPage
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' False until the first instance finishes setup. It guards the one-time fill of the two shared
    ''' fields below, which every instance then reads.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Publish/releaseContentPage.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Publish/releaseContentPage.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' The four paths are wrapped once and kept in a shared field, so later instances reuse
            ' the same list.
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
            ' Returns the HttpApplication serving the current request, taken from the page's
            ' context.
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' The trail uses &gt; entities because the text sits directly in HTML markup.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; 生成管理&gt;生成内容页" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.ServiceReference
        Dim reference As New System.Web.UI.ServiceReference()
        ' Relative to ~/admin/Publish/, this reaches ~/admin/service/publish.asmx.
        reference.Path = "../service/publish.asmx"
        Return reference
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.ServiceReferenceCollection)
        Dim reference As System.Web.UI.ServiceReference = __BuildControl__control3()
        __ctrl.Add(reference)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlScriptManagerProxy1() As System.Web.UI.ScriptManagerProxy
        Dim proxy As New System.Web.UI.ScriptManagerProxy()
        ' Assigning the inherited member first makes the built proxy the one page code sees as
        ' ScriptManagerProxy1.
        ScriptManagerProxy1 = proxy
        proxy.TemplateControl = Me
        proxy.ID = "ScriptManagerProxy1"
        __BuildControl__control2(proxy.Services)
        Return proxy
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlListBoxColumns() As System.Web.UI.WebControls.ListBox
        Dim listBox As New System.Web.UI.WebControls.ListBox()
        ListBoxColumns = listBox
        listBox.TemplateControl = Me
        ' The skin goes on before the explicit settings below, so the 400-pixel width and multiple
        ' selection win over skin values.
        listBox.ApplyStyleSheetSkin(Me)
        listBox.ID = "ListBoxColumns"
        listBox.Width = New System.Web.UI.WebControls.Unit(400.0, System.Web.UI.WebControls.UnitType.Pixel)
        listBox.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Multiple
        Return listBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim proxy As System.Web.UI.ScriptManagerProxy = __BuildControlScriptManagerProxy1()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(proxy)
        Dim listBox As System.Web.UI.WebControls.ListBox = __BuildControlListBoxColumns()
        parser.AddParsedSubObject(listBox)
        ' Once a render delegate is set, the container's children are drawn only by
        ' __RenderContent2. Adding another child here would leave it unrendered unless that method
        ' is changed too.
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(0).RenderControl(__w)
        ' The first chunk starts at offset 0 and is 307 bytes long. The next starts at 0 + 307 =
        ' 307, and the last at 307 + 1388 = 1695.
        MyBase.WriteUTF8ResourceString(__w, 0, 307, False)
        parameterContainer.Controls(1).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 307, 1388, False)
        ' Client id rather than ID is written, since inside the master page the rendered id
        ' differs from "ListBoxColumns".
        __w.Write(ListBoxColumns.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 1695, 6396, False)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_publish_releasecontentpage_aspx)
        __ctrl.Title = ""
        ' Resolves to ~/admin/form.master, one of the dependencies registered in the constructor.
        __ctrl.MasterPageFile = "../form.master"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        ' Each template is built only when the master's matching placeholder instantiates it, so
        ' the two build methods run later than this call.
        MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The resource pointer has to be in place before the tree is built and rendered, since all
        ' chunk offsets are measured from position 0 of it.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' Every instance registers the shared dependency list built once in the constructor.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -65963778
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
