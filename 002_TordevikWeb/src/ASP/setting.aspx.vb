' Assembles the e-book settings page for ~/admin/ebook/setting.aspx on top of
' Tordevik.Web.Manage.ebook.setting. The constructor loads a shared string resource and a
' dependency list once per application domain. FrameworkInitialize then sets the master page and
' registers two content templates, and the "content" template builds fourteen controls into fixed
' child positions. Each builder stores its control in the inherited field of the same name, so the
' base class sees the same instances through those fields. Rendering of the "content" container is
' handed to __RenderContent2, which reads the children by index, so the child order in
' __BuildControlContent2 and the indices in __RenderContent2 must change together.
Imports Tordevik.Web
Namespace Global.ASP
''' <summary>
''' Builds the e-book settings form onto the base class Tordevik.Web.Manage.ebook.setting. Each control
''' is created here, stored in the base field of the same name, and wired to the base click
''' handlers.
''' </summary>
Public Class admin_ebook_setting_aspx
    Inherits Tordevik.Web.Manage.ebook.setting
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by all instances in the application domain; it becomes True once the first
    ''' constructor has loaded __stringResource and __fileDependencies, so later instances skip that
    ''' work.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Page text store read by ReadStringResource; FrameworkInitialize points the page at it with
    ''' offset 0 before any WriteUTF8ResourceString call in __RenderContent2 reads from it.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Wrapped form of the four paths listed in the constructor, attached to every instance in
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every instance, outside the once-only block, because the virtual path is
        ' per-instance state rather than shared.
        MyBase.AppRelativeVirtualPath = "~/admin/ebook/setting.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' dependencies(3) declares four slots, indices 0 to 3: this page, form.master,
            ' main.Master and foot.ascx.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/ebook/setting.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Typed view of the request's profile; the CType throws InvalidCastException if
    ''' Context.Profile holds an object of some other profile type.
    ''' </summary>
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt; 电子书配置管理" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtMaxFileSize() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        txtMaxFileSize = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtMaxFileSize"
        textBox.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
        textBox.Text = "1024"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtMaxFileSizeTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim tip As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtMaxFileSizeTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtMaxFileSizeTip"
        Return tip
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "请填写大于0的整数。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer13() As Tordevik.Control.Validator.ValidatorContainer
        ' Binds to the box by the ID string "txtMaxFileSize" and reports into the summary whose ID
        ' is "sumSiteSetting", so renaming either control's ID means updating these strings too.
        ' Nullable is False here, unlike the two thumbnail containers.
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer13 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer13"
        container.ControlToValidate = "txtMaxFileSize"
        container.ContainerId = "sumSiteSetting"
        __BuildControl__control2(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtAllowFiles() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        txtAllowFiles = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtAllowFiles"
        textBox.MaxLength = 1000
        textBox.Width = New System.Web.UI.WebControls.Unit(500.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxThumbnailWidth() As System.Web.UI.WebControls.TextBox
        Dim textBox As New System.Web.UI.WebControls.TextBox()
        TextBoxThumbnailWidth = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "TextBoxThumbnailWidth"
        textBox.Width = New System.Web.UI.WebControls.Unit(30.0R, System.Web.UI.WebControls.UnitType.Pixel)
        textBox.Text = "100"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxThumbnailWidthTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim tip As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        TextBoxThumbnailWidthTip = tip
        tip.TemplateControl = Me
        tip.ID = "TextBoxThumbnailWidthTip"
        Return tip
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Tordevik.Control.Validator.NumberRangeClientValidator
        ' Bounds the width with MinValue 0 and MaxValue 999. Zero is kept in range because the
        ' page text explains that a 0 side makes the thumbnail scale proportionally.
        Dim validator As New Tordevik.Control.Validator.NumberRangeClientValidator()
        validator.MinValue = 0
        validator.MaxValue = 999
        validator.ErrorMessage = "请输入0-999之间的数字。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As Tordevik.Control.Validator.CustomClientValidator
        ' ClientFunction must equal the JavaScript function name written in __RenderContent2. The
        ' message says width and height cannot both be 0, so width 0 with height 68 is meant to
        ' pass, while 0 and 0 is not.
        Dim validator As New Tordevik.Control.Validator.CustomClientValidator()
        validator.ClientFunction = "validateThumbnailSetting"
        validator.ErrorMessage = "宽和高不能同时为0。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim rangeValidator As Tordevik.Control.Validator.NumberRangeClientValidator = __BuildControl__control5()
        __ctrl.Add(rangeValidator)
        Dim customValidator As Tordevik.Control.Validator.CustomClientValidator = __BuildControl__control6()
        __ctrl.Add(customValidator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
        ' Reports to the same summary as the size container, but with Nullable True and an empty
        ' SuccessMessage.
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer2 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = True
        container.ID = "ValidatorContainer2"
        container.ControlToValidate = "TextBoxThumbnailWidth"
        container.ContainerId = "sumSiteSetting"
        container.SuccessMessage = ""
        __BuildControl__control4(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxThumbnailHeight() As System.Web.UI.WebControls.TextBox
        Dim textBox As New System.Web.UI.WebControls.TextBox()
        TextBoxThumbnailHeight = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "TextBoxThumbnailHeight"
        textBox.Width = New System.Web.UI.WebControls.Unit(30.0R, System.Web.UI.WebControls.UnitType.Pixel)
        textBox.Text = "68"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxThumbnailHeightTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim tip As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        TextBoxThumbnailHeightTip = tip
        tip.TemplateControl = Me
        tip.ID = "TextBoxThumbnailHeightTip"
        Return tip
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As Tordevik.Control.Validator.NumberRangeClientValidator
        ' Same 0 to 999 bounds as the width range validator, built as a separate instance so each
        ' container's collection holds its own object.
        Dim validator As New Tordevik.Control.Validator.NumberRangeClientValidator()
        validator.MinValue = 0
        validator.MaxValue = 999
        validator.ErrorMessage = "请输入0-999之间的数字。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As Tordevik.Control.Validator.CustomClientValidator
        ' A second validator naming validateThumbnailSetting, so the shared both-zero test runs
        ' whichever of the two boxes is being checked.
        Dim validator As New Tordevik.Control.Validator.CustomClientValidator()
        validator.ClientFunction = "validateThumbnailSetting"
        validator.ErrorMessage = "宽和高不能同时为0。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim rangeValidator As Tordevik.Control.Validator.NumberRangeClientValidator = __BuildControl__control8()
        __ctrl.Add(rangeValidator)
        Dim customValidator As Tordevik.Control.Validator.CustomClientValidator = __BuildControl__control9()
        __ctrl.Add(customValidator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer3() As Tordevik.Control.Validator.ValidatorContainer
        ' Height counterpart of ValidatorContainer2, with the same summary, Nullable True and an
        ' empty SuccessMessage.
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer3 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = True
        container.ID = "ValidatorContainer3"
        container.ControlToValidate = "TextBoxThumbnailHeight"
        container.ContainerId = "sumSiteSetting"
        container.SuccessMessage = ""
        __BuildControl__control7(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsumSiteSetting() As Tordevik.Control.Validator.ValidatorSummary
        Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
        sumSiteSetting = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumSiteSetting"
        Return summary
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        btnSave = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSave"
        button.EnableClientValidate = True
        button.Text = "提 交"
        ' Removing the handler before adding it leaves btnSave_Click attached exactly once to this
        ' button's Click event.
        RemoveHandler button.Click, AddressOf MyBase.btnSave_Click
        AddHandler button.Click, AddressOf MyBase.btnSave_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnReturn() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        btnReturn = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnReturn"
        button.EnableClientValidate = False
        button.Text = "返 回"
        RemoveHandler button.Click, AddressOf MyBase.btnReturn_Click
        AddHandler button.Click, AddressOf MyBase.btnReturn_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsumMenu() As Tordevik.Control.Validator.ValidatorSummary
        Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
        sumMenu = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumMenu"
        Return summary
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim maxFileSizeBox As Tordevik.Control.TextBox = __BuildControltxtMaxFileSize()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(maxFileSizeBox)
        Dim maxFileSizeTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtMaxFileSizeTip()
        parser.AddParsedSubObject(maxFileSizeTip)
        Dim maxFileSizeValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer13()
        parser.AddParsedSubObject(maxFileSizeValidator)
        Dim allowFilesBox As Tordevik.Control.TextBox = __BuildControltxtAllowFiles()
        parser.AddParsedSubObject(allowFilesBox)
        Dim thumbnailWidthBox As System.Web.UI.WebControls.TextBox = __BuildControlTextBoxThumbnailWidth()
        parser.AddParsedSubObject(thumbnailWidthBox)
        Dim thumbnailWidthTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControlTextBoxThumbnailWidthTip()
        parser.AddParsedSubObject(thumbnailWidthTip)
        Dim thumbnailWidthValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
        parser.AddParsedSubObject(thumbnailWidthValidator)
        Dim thumbnailHeightBox As System.Web.UI.WebControls.TextBox = __BuildControlTextBoxThumbnailHeight()
        parser.AddParsedSubObject(thumbnailHeightBox)
        Dim thumbnailHeightTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControlTextBoxThumbnailHeightTip()
        parser.AddParsedSubObject(thumbnailHeightTip)
        Dim thumbnailHeightValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer3()
        parser.AddParsedSubObject(thumbnailHeightValidator)
        Dim siteSettingSummary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
        parser.AddParsedSubObject(siteSettingSummary)
        Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        Dim returnButton As Tordevik.Control.Button = __BuildControlbtnReturn()
        parser.AddParsedSubObject(returnButton)
        Dim menuSummary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumMenu()
        parser.AddParsedSubObject(menuSummary)
        ' Replaces normal child rendering with __RenderContent2; without it the children would
        ' render back to back, with none of the surrounding markup.
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderContent2))
    End Sub

    ''' <summary>
    ''' Produces the container's output by interleaving stored text, literal strings and children
    ''' picked by index. Each Controls(n) must match the order built in __BuildControlContent2;
    ''' otherwise a control lands in the wrong cell, or an index past 13 throws.
    ''' </summary>
    Private Sub __RenderContent2(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        ' Writes a block of stored markup from the string resource, chosen by offset and length,
        ' ahead of the size box at index 0.
        MyBase.WriteUTF8ResourceString(__w, 145780, 329, False)
        parameterContainer.Controls(0).RenderControl(__w)
        ' The label "字节" (bytes) follows the size box, so the default of 1024 is shown as 1024
        ' bytes.
        __w.Write("字节" & vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    允许文件类型：" & vbCrLf & "            </td>" & vbCrLf & "            <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 146109, 318, False)
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write("px" & vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                    高 &nbsp;")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write("px" & vbCrLf & "                    ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(9).RenderControl(__w)
        ' Emits the note that a 0 side gives proportional thumbnails, then starts an inline script
        ' defining validateThumbnailSetting, the function both custom validators name. The script
        ' finds each box with a $("#id") selector and parseInt, so the IDs written next must be
        ' client IDs.
        __w.Write(vbCrLf & "                    如果其中一项设为0，则自动按比例生成缩略图。 " & vbCrLf & "                    <script type=""text/javascript"">" & vbCrLf & "                        function validateThumbnailSetting() {" & vbCrLf & "                            if (parseInt($(""#")
        ' ClientID carries any naming-container prefix added under the master page, which is why
        ' it is written at render time rather than as the literal "TextBoxThumbnailWidth".
        __w.Write(TextBoxThumbnailWidth.ClientID)
        __w.Write(""").val()) == 0 && parseInt($(""#")
        __w.Write(TextBoxThumbnailHeight.ClientID)
        ' The rest of the script and the markup that follows come from the string resource; the
        ' True argument marks that block as ASCII only.
        MyBase.WriteUTF8ResourceString(__w, 146427, 287, True)
        ' sumSiteSetting (index 10) renders before the submit wrapper, which holds btnSave and
        ' btnReturn at indices 11 and 12.
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        parameterContainer.Controls(11).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(13).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_ebook_setting_aspx)
        ' MaxPageFile "../form.master" resolves from ~/admin/ebook/ to ~/admin/form.master, the
        ' second path in the dependency list.
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "../form.master"
        Me.InitializeCulture()
        ' Templates are keyed by placeholder ID, so "navigator" and "content" must match
        ' ContentPlaceHolder IDs in form.master.
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The order matters: base setup runs first, and the resource pointer is set before any
        ' builder or renderer reads stored text. The tree is built after that, and the
        ' dependencies are attached last.
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Fixed value returned as this page type's hash code, which the page framework uses in
        ' view state handling.
        Return 163782769
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Passes the whole request to the base page unchanged.
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
