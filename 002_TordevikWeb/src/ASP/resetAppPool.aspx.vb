' Serves the admin page at ~/admin/Tools/resetAppPool.aspx under ~/admin/form.master. It has a
' breadcrumb in "navigator" and a single button in "content" whose Click goes to the inherited
' btnReset_Click. No string resource is used, so all markup is inline literal text. The file
' dependency list is cached once in Shared fields and attached to each instance in
' FrameworkInitialize.
Imports Tordevik.Web
Imports Tordevik.Web.Manage.Tools

Namespace Global.ASP
''' <summary>
''' Inherits resetAppPool, which declares the btnReset field and the btnReset_Click handler.
''' </summary>
Public Class admin_tools_resetapppool_aspx
    Inherits resetAppPool
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Set after the first construction fills __fileDependencies, so later instances reuse it.
    ''' </summary>
    Private Shared __initialized As Boolean

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Tools/resetAppPool.aspx"
        If Not __initialized Then
            ' Four slots, indexes 0 to 3, for the page, its two master pages and the footer
            ' control.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Tools/resetAppPool.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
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

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt; 重启应用程序池" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlbtnReset() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        ' Stored in the inherited field, so the base class can reach the button.
        btnReset = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnReset"
        ctrl.Text = "重启应用程序池"
        ' Removing first leaves exactly one Click subscription to the base handler.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnReset_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnReset_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' The content placeholder renders its children in the order added: opening div, button,
        ' closing div.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div class=""m_form"">" & vbCrLf & "        "))
        Dim resetButton As System.Web.UI.WebControls.Button = __BuildControlbtnReset()
        parser.AddParsedSubObject(resetButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_tools_resetapppool_aspx)
        ' Resolves relative to ~/admin/Tools/ to ~/admin/form.master, matching the dependency
        ' list.
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        ' Names must match ContentPlaceHolder IDs in the master page.
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Protected Overrides Sub FrameworkInitialize()
        ' No SetStringResourcePointer call is needed, since nothing here reads from a string
        ' resource.
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Fixed per control hierarchy, not per request.
        Return -364737847
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Defers the whole request to the base page.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
