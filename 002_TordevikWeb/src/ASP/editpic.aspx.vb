' Builds the admin page for editing one user picture: a URL box, a sort-order box checked on the
' client as a number, submit and back buttons, and a validation summary. The constructor fills
' shared per-type state once, namely the string resource and the wrapped file dependencies.
' FrameworkInitialize attaches that state to each instance and then calls __BuildControlTree,
' which picks the master page and registers two content builders. Each builder creates a control,
' stores it in the field inherited from UserPic.editpic, and places it between literal markup
' chunks. Both buttons are routed to the base class's click handlers.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Tordevik.Web.Manage

Namespace Global.ASP
Public Class admin_userpic_editpic_aspx
    Inherits UserPic.editpic
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' These are Shared, so the first page instance fills them and every later instance of this
    ''' page type reuses the same resource and dependency objects.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/UserPic/editpic.aspx"
        ' Only the first construction runs this block; once __initialized is True, later instances
        ' skip the resource read and the dependency setup.
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' The four entries are the page itself, the two master files and the footer control,
            ' so a change to any of these files counts as a change to this page.
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/UserPic/editpic.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' CType throws InvalidCastException if the configured profile object is not a DefaultProfile.
    ''' </summary>
    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    ''' <summary>
    ''' Fills the "navigator" region with a fixed breadcrumb whose middle link leads back to
    ''' list.aspx.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""list.aspx"">用户头像管理</a> &gt; 修改用户头像" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Every control builder follows the same pattern. It creates the control and stores it in the
    ''' inherited field so base-class code can read it after the tree is built. It then sets
    ''' TemplateControl to this page, applies the theme skin and sets the ID that other controls
    ''' refer to by string.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtUrl() As Tordevik.Control.TextBox
        Dim urlBox As New Tordevik.Control.TextBox()
        txtUrl = urlBox
        urlBox.TemplateControl = Me
        urlBox.ApplyStyleSheetSkin(Me)
        urlBox.ID = "txtUrl"
        Return urlBox
    End Function

    ''' <summary>
    ''' The tip div starts out containing only whitespace.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtUrlTip() As HtmlGenericControl
        Dim tip As New HtmlGenericControl("div")
        txtUrlTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtUrlTip"
        Dim parser As IParserAccessor = tip
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Return tip
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtOrder() As WebControls.TextBox
        Dim orderBox As New WebControls.TextBox()
        txtOrder = orderBox
        orderBox.TemplateControl = Me
        orderBox.ApplyStyleSheetSkin(Me)
        orderBox.ID = "txtOrder"
        Return orderBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtOrderTip() As HtmlGenericControl
        Dim tip As New HtmlGenericControl("div")
        txtOrderTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtOrderTip"
        Dim parser As IParserAccessor = tip
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Return tip
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputNumberClientValidator
        Dim numberValidator As New Tordevik.Control.Validator.InputNumberClientValidator()
        ' This text is what the user sees when the order value is not a number.
        numberValidator.ErrorMessage = "排序顺序应为数字。"
        Return numberValidator
    End Function

    ''' <summary>
    ''' Fills the container's Validators collection with a single number check, so txtOrder gets
    ''' exactly one client rule.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim numberValidator As Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control3()
        __ctrl.Add(numberValidator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer2 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer2"
        ' ContainerId repeats the ID given to the summary control, and ControlToValidate repeats
        ' the ID given to the order box. These strings must change together with those IDs.
        container.ContainerId = "summary1"
        ' This hint tells the user that larger order values sort later.
        container.Description = "值越大越靠后。"
        container.ControlToValidate = "txtOrder"
        __BuildControl__control2(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As Tordevik.Control.Button
        Dim okButton As New Tordevik.Control.Button()
        btnOk = okButton
        okButton.TemplateControl = Me
        okButton.ApplyStyleSheetSkin(Me)
        okButton.ID = "btnOk"
        ' Client validation is switched on for the submit button only; the back button keeps its
        ' default.
        okButton.EnableClientValidate = True
        okButton.Text = "提 交"
        ' Removing the handler before adding it keeps btnOk_Click attached exactly once, even if
        ' it was already present.
        RemoveHandler okButton.Click, AddressOf MyBase.btnOk_Click
        AddHandler okButton.Click, AddressOf MyBase.btnOk_Click
        Return okButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Tordevik.Control.Button
        Dim backButton As New Tordevik.Control.Button()
        btnBack = backButton
        backButton.TemplateControl = Me
        backButton.ApplyStyleSheetSkin(Me)
        backButton.ID = "btnBack"
        backButton.Text = "返 回"
        RemoveHandler backButton.Click, AddressOf MyBase.btnBack_Click
        AddHandler backButton.Click, AddressOf MyBase.btnBack_Click
        Return backButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
        Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
        summary1 = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "summary1"
        Return summary
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = __ctrl
        ' The opening block of table markup is read from the page's shared string resource.
        ' FrameworkInitialize points the instance at that resource before the tree is built.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(518442, 325, False))
        ' The order of the AddParsedSubObject calls is the render order. Each control sits between
        ' the literal chunks that open and close its table cell, so moving a call moves the
        ' control in the HTML.
        Dim urlBox As Tordevik.Control.TextBox = __BuildControltxtUrl()
        parser.AddParsedSubObject(urlBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim urlTip As HtmlGenericControl = __BuildControltxtUrlTip()
        parser.AddParsedSubObject(urlTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                   " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    排序顺序" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim orderBox As WebControls.TextBox = __BuildControltxtOrder()
        parser.AddParsedSubObject(orderBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim orderTip As HtmlGenericControl = __BuildControltxtOrderTip()
        parser.AddParsedSubObject(orderTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim container As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
        parser.AddParsedSubObject(container)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>          " & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""3"" align=""center"">" & vbCrLf & "                    "))
        Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                   &nbsp;" & vbCrLf & "                    "))
        Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        ' The summary is appended after the table and its div have closed, so it renders below the
        ' form.
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsummary1()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_userpic_editpic_aspx)
        ' This relative path resolves from ~/admin/UserPic/ to ~/admin/form.master, which is the
        ' second dependency listed in the constructor.
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        ' The keys "navigator" and "content" must match content placeholder IDs in the master
        ' page. The builders are only stored here and run later, when the master instantiates
        ' them.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' This pointer must be set before the tree is built, because the content builder creates
        ' literals from this resource.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        ' Registers on this instance the dependency object that the constructor computed once for
        ' the type.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -100986217
    End Function

    ''' <summary>
    ''' Adds no behaviour of its own; the request is handled entirely by the inherited pipeline.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
