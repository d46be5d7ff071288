' Builds the admin page with a multi-select list box. A fixed navigation trail fills the master's
' "navigator" region. The "content" region gets a script manager proxy that references the publish
' web service, followed by the list box. FrameworkInitialize points the page at a shared string
' resource and then builds the tree. The content region is drawn by __RenderContent2, which
' interleaves the two controls with offset-and-length chunks of that resource, so the order in
' which the controls are added matters.
Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_publish_releasecolumnpage_aspx
    Inherits Tordevik.Web.Manage.Publish.releaseColumnPage
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' The first constructor sets this flag; every later instance skips reading the resource and
    ''' building the dependency list, and reuses the two shared fields below.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Publish/releaseColumnPage.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Publish/releaseColumnPage.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' Four files are tracked: the page itself, both master files and the footer user
            ' control. Index 3 is the last slot of the four-element array.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            ' CType throws if the context profile is not a DefaultProfile instance.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Static markup only: a div with id m_position holds the navigation trail, with &gt;
        ' entities as separators.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; 处理管理&gt;处理栏目页" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.ServiceReference
        Dim reference As New System.Web.UI.ServiceReference()
        ' This path resolves against the page folder ~/admin/Publish/, giving
        ' ~/admin/service/publish.asmx.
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
        ' The proxy is stored in the inherited ScriptManagerProxy1 member before it is configured,
        ' so page code reaches this same instance.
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
        ' The skin is applied first, so the ID, width and selection mode set next override any
        ' skin values.
        listBox.ApplyStyleSheetSkin(Me)
        listBox.ID = "ListBoxColumns"
        listBox.Width = New System.Web.UI.WebControls.Unit(400.0, System.Web.UI.WebControls.UnitType.Pixel)
        ' Multiple selection lets a post carry several chosen items; no items are added here.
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
        ' This replaces normal child rendering with __RenderContent2, which indexes the proxy as
        ' child 0 and the list box as child 1, the order they are added above.
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(0).RenderControl(__w)
        ' Writes 307 bytes from offset 8091. The next chunk starts at 8091 + 307 = 8398 and the
        ' last at 8398 + 1379 = 9777, so the three chunks are contiguous.
        MyBase.WriteUTF8ResourceString(__w, 8091, 307, False)
        parameterContainer.Controls(1).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 8398, 1379, False)
        ' The list box's rendered client id is written raw between resource chunks, so the text
        ' around it carries the id the element actually receives inside the master page.
        __w.Write(ListBoxColumns.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 9777, 6462, False)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_publish_releasecolumnpage_aspx)
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "../form.master"
        Me.InitializeCulture()
        ' "navigator" and "content" must match content placeholder IDs in the master page, or the
        ' page fails to build.
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' This must run before any chunk is written, because every offset given to
        ' WriteUTF8ResourceString counts from this resource at position 0.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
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
