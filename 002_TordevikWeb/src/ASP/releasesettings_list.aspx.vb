' Serves the admin page at ~/admin/ReleaseSettings/list.aspx as a content page of
' ~/admin/form.master. It fills the "navigator" placeholder with a breadcrumb. It fills the
' "content" placeholder with a Repeater of per-item labels followed by a hidden input. The
' constructor fills Shared caches once: a string resource block and a list of file dependencies.
' FrameworkInitialize then points the page at that resource before building the control tree. The
' order matters because the repeater header and the content render delegate both read markup from
' the resource by offset and length. __RenderContent4 draws the content placeholder. It
' interleaves resource slices with the two child controls by index and writes the hidden input's
' ClientID between two slices.
Imports Tordevik.Web
Imports Tordevik.Web.Manage.ReleaseAdvanceSettings

Namespace Global.ASP
''' <summary>
''' Inherits list, which declares the columnrepeater and hiddenIds fields and the
''' columnrepeater_ItemDataBound handler wired up below. IRequiresSessionState gives each request
''' read/write access to session state.
''' </summary>
Public Class admin_releasesettings_list_aspx
    Inherits list
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Becomes True once the two Shared caches below are filled, so later instances skip rereading
    ''' the resource and rebuilding the dependency list.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Resource block shared by every instance of this page. CreateResourceBasedLiteralControl and
    ''' WriteUTF8ResourceString read slices of it by offset and byte length.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Wrapped dependencies for the page, both master pages and the footer control, built once and
    ''' attached to each instance in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Public Sub New()
        ' AppRelativeVirtualPath belongs to the instance, so it is set on every construction,
        ' outside the one-time guard.
        MyBase.AppRelativeVirtualPath = "~/admin/ReleaseSettings/list.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' An upper bound of 3 gives four slots, 0 through 3, one per file below.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/ReleaseSettings/list.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException if the context's profile is some other type; a
            ' Nothing profile comes back as Nothing.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' The text is written as is, so the separator is already HTML-encoded as &gt;.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt; 定制生成配置" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Header markup is 1178 bytes from offset 419866, so it ends at 421044, the offset where
        ' __RenderContent4's first slice starts.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(419866, 1178, False))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control4() As System.Web.UI.WebControls.Label
        ' Runs each time the item template is instantiated, so every item gets its own Label with
        ' the same ID. It is kept in no page field and is reachable only through its item.
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "LabelColumnName"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control3(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
        Dim columnNameLabel As System.Web.UI.WebControls.Label = __BuildControl__control4()
        parser.AddParsedSubObject(columnNameLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control5(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Closes the table with </table> after the last item.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </table>" & vbCrLf & "            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlcolumnrepeater() As System.Web.UI.WebControls.Repeater
        Dim ctrl As System.Web.UI.WebControls.Repeater = New System.Web.UI.WebControls.Repeater()
        ' Stored in the inherited field first, so base-class code can reach the repeater directly.
        columnrepeater = ctrl
        ctrl.TemplateControl = Me
        ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control2))
        ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control3))
        ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control5))
        ctrl.ID = "columnrepeater"
        ' Removing before adding leaves exactly one ItemDataBound subscription, even if this line
        ' ran against a handler already attached.
        RemoveHandler ctrl.ItemDataBound, AddressOf MyBase.columnrepeater_ItemDataBound
        AddHandler ctrl.ItemDataBound, AddressOf MyBase.columnrepeater_ItemDataBound
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlhiddenIds() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        hiddenIds = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hiddenIds"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlContent4(ByVal __ctrl As System.Web.UI.Control)
        ' Add order fixes the indices: the repeater becomes Controls(0) and the hidden input
        ' Controls(1). __RenderContent4 depends on that order.
        Dim repeater As System.Web.UI.WebControls.Repeater = __BuildControlcolumnrepeater()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(repeater)
        Dim hidden As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhiddenIds()
        parser.AddParsedSubObject(hidden)
        ' With a render delegate set, the placeholder renders through __RenderContent4 instead of
        ' rendering its children in turn. All surrounding markup therefore lives in that method.
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderContent4))
    End Sub

    ''' <summary>
    ''' Writes the content markup, rendering each child by index between literal text and resource
    ''' slices.
    ''' </summary>
    Private Sub __RenderContent4(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        __w.Write(vbCrLf & "    <div class=""m_form"">" & vbCrLf & "        ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "        " & vbCrLf & "        ")
        parameterContainer.Controls(1).RenderControl(__w)
        ' The slices are contiguous: 421044 + 7102 = 428146, the start of the next slice. The
        ' hidden input's ClientID lands exactly between them.
        MyBase.WriteUTF8ResourceString(__w, 421044, 7102, False)
        ' ClientID rather than ID, because naming containers from the master page prefix the
        ' rendered id.
        __w.Write(hiddenIds.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 428146, 1254, False)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_releasesettings_list_aspx)
        __ctrl.Title = ""
        ' The path is relative to this page's folder and resolves to ~/admin/form.master, the same
        ' file listed as a dependency.
        __ctrl.MasterPageFile = "../form.master"
        Me.InitializeCulture()
        ' The names must match ContentPlaceHolder IDs in the master page, or the content is
        ' rejected.
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent4)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Only whitespace sits outside the Content regions, which is all a page with a master
        ' allows there.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must run before __BuildControlTree, since the resource-based header literal and the
        ' render delegate read through this pointer.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 108750106
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' IHttpHandler entry point; passes the whole request to the base pipeline.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
