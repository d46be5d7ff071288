' Builds the admin page for adding a friend-link category on top of the classadd base class, which
' supplies the labName, labComment, btnSave, btnReturn and sumMenu fields and both click handlers.
' The constructor fills the shared string resource and file dependencies behind a shared flag, so
' later instances reuse them. FrameworkInitialize then points the page at that resource, builds
' the control tree and attaches the dependencies. The tree fills two placeholders of
' ../form.master: "navigator" gets a breadcrumb, and "content" gets the form with two text boxes,
' a submit button, a return button and a validator summary, in the order they appear in the page.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Tordevik.Web.Manage.FriendLink

Namespace Global.ASP
Public Class admin_link_classadd_aspx
    Inherits classadd
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by every instance of the page. It is set only after both shared fields below are
    ''' filled, so later constructions skip those reads.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Read by the first constructor. FrameworkInitialize passes it to SetStringResourcePointer
    ''' before any resource-based literal is created.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped list of the page, both master pages and the footer control. It is attached to each
    ''' instance in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every instance, outside the guard, because it is per-instance state and not
        ' shared.
        MyBase.AppRelativeVirtualPath = "~/admin/Link/classadd.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' In VB, dependencies(3) declares four slots, indexes 0 to 3. Adding a dependency
            ' means raising this bound as well.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Link/classadd.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException if the request's profile is not a DefaultProfile.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Breadcrumb for the "navigator" placeholder: Home > friend-link category management
        ' (links to classlist.aspx) > add friend-link category.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt; <a href=""classlist.aspx"">" & vbCrLf & "        友情链接分类管理</a> &gt; 新增友情链接分类" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControllabName() As TextBox
        Dim ctrl As New TextBox()
        ' Stores the instance in the base-class field before configuring it, so base-class code
        ' works on the same object the tree holds.
        labName = ctrl
        ctrl.TemplateControl = Me
        ' The stylesheet skin is applied before the explicit settings below, so the 300-pixel
        ' width wins over any skin value.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "labName"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllabComment() As TextBox
        Dim ctrl As New TextBox()
        labComment = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "labComment"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        ctrl.Height = New Unit(100.0, UnitType.Pixel)
        ' MultiLine mode, together with the 100-pixel height, makes this a remarks area rather
        ' than a single-line box.
        ctrl.TextMode = TextBoxMode.MultiLine
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ' The two buttons differ only in this flag, their text ("Submit" and "Return"), their ID
        ' and their handler.
        ctrl.EnableClientValidate = True
        ctrl.Text = "提 交"
        ' Removing before adding keeps exactly one subscription even if the builder ran twice on
        ' one control. On a fresh control the removal does nothing.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnSave_Click1
        AddHandler ctrl.Click, AddressOf MyBase.btnSave_Click1
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnReturn() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        btnReturn = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnReturn"
        ctrl.EnableClientValidate = False
        ctrl.Text = "返 回"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnReturn_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnReturn_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsumMenu() As Tordevik.Control.Validator.ValidatorSummary
        Dim ctrl As New Tordevik.Control.Validator.ValidatorSummary()
        sumMenu = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "sumMenu"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Opening markup of the content area, taken from the string resource. This only works
        ' after SetStringResourcePointer has run.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(161241, 305, False))
        Dim nameBox As TextBox = __BuildControllabName()
        parser.AddParsedSubObject(nameBox)
        ' The order of AddParsedSubObject calls fixes the rendered order. Here the name box is
        ' followed by the "remarks" row that holds the comment box.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    备注" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim commentBox As TextBox = __BuildControllabComment()
        parser.AddParsedSubObject(commentBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim returnButton As Tordevik.Control.Button = __BuildControlbtnReturn()
        parser.AddParsedSubObject(returnButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumMenu()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_link_classadd_aspx)
        ' The path is relative to ~/admin/Link, so it resolves to ~/admin/form.master, the same
        ' file listed in the dependencies.
        __ctrl.MasterPageFile = "../form.master"
        ' Title text means "untitled page".
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        ' The keys "navigator" and "content" must match ContentPlaceHolder IDs in the master page,
        ' or the templates have nowhere to go.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must come before __BuildControlTree, because the content template builds literals from
        ' this resource.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Fixed value, so every instance of this page class reports the same type hash.
        Return -402311150
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
