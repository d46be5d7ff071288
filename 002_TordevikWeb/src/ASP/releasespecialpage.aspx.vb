' Builds the admin page with a multi-select list box. A fixed navigation trail goes into the
' master's "navigator" region. The "content" region holds a script manager proxy that references
' the publish web service, then the list box. __RenderContent2 writes both controls between slices
' of a shared string resource and inserts the list box's client id into the following markup. The
' constructor prepares that resource and the file dependency list once for the type, and
' FrameworkInitialize wires them into each instance before the tree is built.
Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_publish_releasespecialpage_aspx
    Inherits Tordevik.Web.Manage.Publish.releaseSpecialPage
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' The first constructor run sets this flag, after filling both shared fields, so the resource
    ''' read and dependency wrapping happen once per type.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Publish/releaseSpecialPage.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Publish/releaseSpecialPage.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' The wrapped list covers the page, form.master, main.Master and foot.ascx.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            ' CType raises an error if the profile is not DefaultProfile.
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
        ' A fixed trail inside the m_position div; the &gt; entities render as separators.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; 生成管理&gt;生成专题页" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.ServiceReference
        Dim reference As New System.Web.UI.ServiceReference()
        ' Against the page folder ~/admin/Publish/, this resolves to ~/admin/service/publish.asmx.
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
        ' The inherited ScriptManagerProxy1 member is pointed at this new proxy before its ID and
        ' services are set.
        ScriptManagerProxy1 = proxy
        proxy.TemplateControl = Me
        proxy.ID = "ScriptManagerProxy1"
        __BuildControl__control2(proxy.Services)
        Return proxy
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlListBoxSpecials() As System.Web.UI.WebControls.ListBox
        Dim listBox As New System.Web.UI.WebControls.ListBox()
        ListBoxSpecials = listBox
        listBox.TemplateControl = Me
        ' Skin values come first; the ID, the 400-pixel width and the selection mode assigned
        ' afterwards replace any the skin set.
        listBox.ApplyStyleSheetSkin(Me)
        listBox.ID = "ListBoxSpecials"
        listBox.Width = New System.Web.UI.WebControls.Unit(400.0, System.Web.UI.WebControls.UnitType.Pixel)
        ' Several entries can be selected in one post; the list is created empty.
        listBox.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Multiple
        Return listBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim proxy As System.Web.UI.ScriptManagerProxy = __BuildControlScriptManagerProxy1()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(proxy)
        Dim listBox As System.Web.UI.WebControls.ListBox = __BuildControlListBoxSpecials()
        parser.AddParsedSubObject(listBox)
        ' __RenderContent2 reaches the children by index, proxy at 0 and list box at 1, so
        ' reordering the two adds above breaks rendering.
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(0).RenderControl(__w)
        ' A 307-byte slice from offset 16239. The next slice starts at 16239 + 307 = 16546, and
        ' the last at 16546 + 1383 = 17929.
        MyBase.WriteUTF8ResourceString(__w, 16239, 307, False)
        parameterContainer.Controls(1).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 16546, 1383, False)
        ' The id the list box renders with inside the master page is written between slices, not
        ' the plain "ListBoxSpecials".
        __w.Write(ListBoxSpecials.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 17929, 6383, False)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_publish_releasespecialpage_aspx)
        __ctrl.Title = ""
        ' Relative to this page's folder, the master is ~/admin/form.master.
        __ctrl.MasterPageFile = "../form.master"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Only whitespace may sit outside the content templates of a page that uses a master.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & " "))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Every later resource slice is addressed from this pointer at position 0, so it is set
        ' before the tree is built.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' The dependency list built once in the constructor is attached to each new instance.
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
