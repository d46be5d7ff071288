' Serves the admin page at ~/admin/Tools/serverparameter.aspx under ~/admin/form.master. It shows
' a two-column table with one empty Label per row: host name, lblGenMuLu, CPU, domain, IP, .NET
' version and CMS version. Nothing in this class gives the labels text, so whatever they display
' is assigned outside it, through the inherited fields each builder stores into. Unlike the two
' pages that use render delegates, the content placeholder here adds every piece of markup as a
' LiteralControl and renders its children in order. Only the table's opening part comes from the
' string resource. The resource must therefore be cached in the constructor and pointed at in
' FrameworkInitialize before the tree is built.
Imports Tordevik.Web
Imports Tordevik.Web.Manage.Tools

Namespace Global.ASP
''' <summary>
''' Inherits serverparameter, which declares the seven label fields assigned below.
''' </summary>
Public Class admin_tools_serverparameter_aspx
    Inherits serverparameter
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Guards the one-time fill of the two Shared caches.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Resource block shared by all instances; CreateResourceBasedLiteralControl reads a slice of
    ''' it.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Dependencies for the page, both master pages and the footer control.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Tools/serverparameter.aspx"
        If Not __initialized Then
            ' Read only on first construction; each instance later points at this same block.
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Tools/serverparameter.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            ' CType throws if the profile is another type; Nothing passes through as Nothing.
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
        ' Breadcrumb for the navigator placeholder, written as is with no encoding.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "首页 > 查看服务器参数" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControllblHostName() As System.Web.UI.WebControls.Label
        ' All seven label builders follow the same steps: store the control in the inherited
        ' field, bind it to this page, apply the skin, set its ID and start it with empty Text.
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        ' Stored in the inherited field before being added to the tree, so the base class can set
        ' its Text later in the page lifecycle.
        lblHostName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblHostName"
        ' Starts empty; if nothing assigns it, the row renders with a blank value cell.
        ctrl.Text = ""
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControllblGenMuLu() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        lblGenMuLu = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblGenMuLu"
        ctrl.Text = ""
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControllblCpu() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        lblCpu = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblCpu"
        ctrl.Text = ""
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControllblDomain() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        lblDomain = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblDomain"
        ctrl.Text = ""
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControllblIp() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        lblIp = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblIp"
        ctrl.Text = ""
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControllblNetVersion() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        lblNetVersion = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblNetVersion"
        ctrl.Text = ""
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControllblCmsVersion() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        lblCmsVersion = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblCmsVersion"
        ctrl.Text = ""
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Opening table markup up to the first value cell: 673 bytes starting at offset 419193.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(419193, 673, False))
        ' Each label is built and added immediately after the literal that opens its cell, so it
        ' renders inside that cell.
        Dim hostNameLabel As System.Web.UI.WebControls.Label = __BuildControllblHostName()
        parser.AddParsedSubObject(hostNameLabel)
        ' Closes the previous row and opens the next one with its caption cell, 100px wide and
        ' right-aligned, then opens the value cell. The same pattern repeats for each row below.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    系统根目录地址：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim genMuLuLabel As System.Web.UI.WebControls.Label = __BuildControllblGenMuLu()
        parser.AddParsedSubObject(genMuLuLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    计算机CPU标识：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim cpuLabel As System.Web.UI.WebControls.Label = __BuildControllblCpu()
        parser.AddParsedSubObject(cpuLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr> " & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    域名：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim domainLabel As System.Web.UI.WebControls.Label = __BuildControllblDomain()
        parser.AddParsedSubObject(domainLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    访问IP：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ipLabel As System.Web.UI.WebControls.Label = __BuildControllblIp()
        parser.AddParsedSubObject(ipLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    .NET版本：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim netVersionLabel As System.Web.UI.WebControls.Label = __BuildControllblNetVersion()
        parser.AddParsedSubObject(netVersionLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    CMS系统版本：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim cmsVersionLabel As System.Web.UI.WebControls.Label = __BuildControllblCmsVersion()
        parser.AddParsedSubObject(cmsVersionLabel)
        ' Closes the last row, the table and the wrapper div, matching the opening markup from the
        ' resource slice.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "             " & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_tools_serverparameter_aspx)
        ' Resolves from ~/admin/Tools/ to ~/admin/form.master, which is also the second
        ' dependency.
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        ' Runs before any content template is added, as every page here does.
        Me.InitializeCulture()
        ' Names must match ContentPlaceHolder IDs in the master page.
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Both literals are whitespace only, which is all a page with a master may hold outside
        ' its Content regions.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must precede __BuildControlTree, because CreateResourceBasedLiteralControl reads through
        ' this pointer.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' A fixed value for this page's control hierarchy, the same for every instance.
        Return 2031055574
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' IHttpHandler entry point; defers to the base pipeline.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
