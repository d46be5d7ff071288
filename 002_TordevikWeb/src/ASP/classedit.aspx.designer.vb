Option Strict On
Option Explicit On

Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_link_classedit_aspx
    Inherits Global.Tordevik.Web.Manage.FriendLink.classedit
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/admin/Link/classedit.aspx"
        If Not admin_link_classedit_aspx.__initialized Then
            admin_link_classedit_aspx.__stringResource = Me.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Link/classedit.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            admin_link_classedit_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            admin_link_classedit_aspx.__initialized = True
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

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlshowClassName() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        Me.showClassName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "showClassName"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "首页 &gt; <a href=""classlist.aspx"">" & vbCrLf & "        友情链接分类管理</a> &gt; 修改友情链接分类  &gt; 修改分类" & ChrW(&H201C)))
        Dim classNameSpan As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControlshowClassName()
        parser.AddParsedSubObject(classNameSpan)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(ChrW(&H201D) & vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControllabName() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        Me.labName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "labName"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhiddenClassId() As Global.System.Web.UI.WebControls.HiddenField
        Dim ctrl As New Global.System.Web.UI.WebControls.HiddenField()
        Me.hiddenClassId = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hiddenClassId"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControllabComment() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        Me.labComment = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "labComment"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Height = New Global.System.Web.UI.WebControls.Unit(100.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.MultiLine
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnSave() As Global.Tordevik.Control.Button
        Dim ctrl As New Global.Tordevik.Control.Button()
        Me.btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ctrl.EnableClientValidate = True
        ctrl.Text = "提 交"
        RemoveHandler ctrl.Click, AddressOf Me.btnSave_Click1
        AddHandler ctrl.Click, AddressOf Me.btnSave_Click1
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnReturn() As Global.Tordevik.Control.Button
        Dim ctrl As New Global.Tordevik.Control.Button()
        Me.btnReturn = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnReturn"
        ctrl.EnableClientValidate = False
        ctrl.Text = "返 回"
        RemoveHandler ctrl.Click, AddressOf Me.btnReturn_Click
        AddHandler ctrl.Click, AddressOf Me.btnReturn_Click
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlsumMenu() As Global.Tordevik.Control.Validator.ValidatorSummary
        Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorSummary()
        Me.sumMenu = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "sumMenu"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlContent2(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(159690, 301, False))
        Dim nameBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControllabName()
        parser.AddParsedSubObject(nameBox)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim classIdField As Global.System.Web.UI.WebControls.HiddenField = Me.__BuildControlhiddenClassId()
        parser.AddParsedSubObject(classIdField)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(159991, 287, False))
        Dim commentBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControllabComment()
        parser.AddParsedSubObject(commentBox)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim saveButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim returnButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnReturn()
        parser.AddParsedSubObject(returnButton)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "        "))
        Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsumMenu()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlTree(ByVal __ctrl As admin_link_classedit_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        Me.AddContentTemplate("navigator", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("content", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(admin_link_classedit_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(admin_link_classedit_aspx.__fileDependencies)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return 406257257
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
