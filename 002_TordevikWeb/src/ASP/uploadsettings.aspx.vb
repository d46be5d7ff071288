' Builds the control tree for the admin page at ~/admin/News/uploadsettings.aspx, which sets
' thumbnail size and watermark options, on top of the uploadsettings base class that handles
' saving and returning. The constructor loads shared resources once, and FrameworkInitialize sets
' the master page, registers the navigator and content templates and adds file dependencies. The
' content template adds only the eleven server controls and then installs __RenderContent2 as the
' render delegate. That delegate writes all static HTML and a client script itself and renders the
' controls by position. The width and height boxes each have a validator container with a 0–999
' range rule and a client function that rejects both being 0, and both containers report to
' sumSiteSetting.
Imports Tordevik.Web
Imports Tordevik.Web.Manage.News
Namespace Global.ASP
Public Class admin_news_uploadsettings_aspx
    Inherits Tordevik.Web.Manage.News.uploadsettings
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by all instances: the first page constructed fills the resource and dependency fields
    ''' and sets this flag, so later instances reuse them.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/News/uploadsettings.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' Inclusive VB bounds give four entries: the page, two master files and the footer
            ' user control.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/News/uploadsettings.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            ' Set only after both shared fields hold values, so an instance seeing True finds them
            ' filled.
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Breadcrumb for the navigator placeholder: home, article model, then thumbnail/watermark
        ' settings, with no links.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt; 文章模型&gt;缩略图/水印设置" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
        ' First radio option, value "0" (no watermark), is preselected so the list starts with a
        ' selection.
        Dim item As New System.Web.UI.WebControls.ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "不生成水印"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.WebControls.ListItem
        ' Second option, value "1" (generate watermark), starts unselected.
        Dim item As New System.Web.UI.WebControls.ListItem()
        item.Value = "1"
        item.Text = "生成水印"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
        Dim noWaterMarkItem As System.Web.UI.WebControls.ListItem = __BuildControl__control3()
        __ctrl.Add(noWaterMarkItem)
        Dim waterMarkItem As System.Web.UI.WebControls.ListItem = __BuildControl__control4()
        __ctrl.Add(waterMarkItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonListEnableWaterMark() As System.Web.UI.WebControls.RadioButtonList
        ' Horizontal direction with Flow layout puts the two radio buttons on one line without a
        ' table; the list is stored in RadioButtonListEnableWaterMark and becomes Controls(0) of
        ' the content container.
        Dim ctrl As New System.Web.UI.WebControls.RadioButtonList()
        Me.RadioButtonListEnableWaterMark = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadioButtonListEnableWaterMark"
        ctrl.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
        ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
        __BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxThumbnailWidth() As System.Web.UI.WebControls.TextBox
        ' Width box, 30 pixels wide, with default text "100". It becomes Controls(1), and its
        ' ClientID is written into the validation script by __RenderContent2.
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        Me.TextBoxThumbnailWidth = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxThumbnailWidth"
        ctrl.Width = New System.Web.UI.WebControls.Unit(30.0R, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Text = "100"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxThumbnailWidthTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        Me.TextBoxThumbnailWidthTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "TextBoxThumbnailWidthTip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As Tordevik.Control.Validator.NumberRangeClientValidator
        ' Range rule for the width; per its message 0 through 999 is accepted, so a single 0
        ' passes here and the both-zero case is left to the custom rule.
        Dim validator As New Tordevik.Control.Validator.NumberRangeClientValidator()
        validator.MinValue = 0
        validator.MaxValue = 999
        validator.ErrorMessage = "请输入0-999之间的数字。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As Tordevik.Control.Validator.CustomClientValidator
        ' Points at the client-side function validateThumbnailSetting, which __RenderContent2
        ' writes into the page, so this string and the script's function name must stay in step.
        ' Its message says width and height cannot both be 0.
        Dim validator As New Tordevik.Control.Validator.CustomClientValidator()
        validator.ClientFunction = "validateThumbnailSetting"
        validator.ErrorMessage = "宽和高不能同时为0。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        ' Width container's rules, range first, then the custom check.
        Dim rangeValidator As Tordevik.Control.Validator.NumberRangeClientValidator = __BuildControl__control6()
        __ctrl.Add(rangeValidator)
        Dim customValidator As Tordevik.Control.Validator.CustomClientValidator = __BuildControl__control7()
        __ctrl.Add(customValidator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
        ' Binds both rules to TextBoxThumbnailWidth by ID and reports to sumSiteSetting; Nullable
        ' is True and SuccessMessage is empty.
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Nullable = True
        ctrl.ID = "ValidatorContainer2"
        ctrl.ControlToValidate = "TextBoxThumbnailWidth"
        ctrl.ContainerId = "sumSiteSetting"
        ctrl.SuccessMessage = ""
        __BuildControl__control5(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxThumbnailHeight() As System.Web.UI.WebControls.TextBox
        ' Height box mirrors the width box with default "68". With the defaults of 100 by 68,
        ' neither side is 0, so a fresh form meets the both-zero rule.
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        Me.TextBoxThumbnailHeight = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxThumbnailHeight"
        ctrl.Width = New System.Web.UI.WebControls.Unit(30.0R, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Text = "68"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxThumbnailHeightTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        Me.TextBoxThumbnailHeightTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "TextBoxThumbnailHeightTip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As Tordevik.Control.Validator.NumberRangeClientValidator
        Dim validator As New Tordevik.Control.Validator.NumberRangeClientValidator()
        validator.MinValue = 0
        validator.MaxValue = 999
        validator.ErrorMessage = "请输入0-999之间的数字。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Tordevik.Control.Validator.CustomClientValidator
        Dim validator As New Tordevik.Control.Validator.CustomClientValidator()
        validator.ClientFunction = "validateThumbnailSetting"
        validator.ErrorMessage = "宽和高不能同时为0。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim rangeValidator As Tordevik.Control.Validator.NumberRangeClientValidator = __BuildControl__control9()
        __ctrl.Add(rangeValidator)
        Dim customValidator As Tordevik.Control.Validator.CustomClientValidator = __BuildControl__control10()
        __ctrl.Add(customValidator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer3() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Nullable = True
        ctrl.ID = "ValidatorContainer3"
        ctrl.ControlToValidate = "TextBoxThumbnailHeight"
        ctrl.ContainerId = "sumSiteSetting"
        ctrl.SuccessMessage = ""
        __BuildControl__control8(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsumSiteSetting() As Tordevik.Control.Validator.ValidatorSummary
        Dim ctrl As New Tordevik.Control.Validator.ValidatorSummary()
        Me.sumSiteSetting = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "sumSiteSetting"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        Me.btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ctrl.EnableClientValidate = True
        ctrl.Text = "提 交"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnSave_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnSave_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnReturn() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        Me.btnReturn = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnReturn"
        ctrl.EnableClientValidate = False
        ctrl.Text = "返 回"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnReturn_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnReturn_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsumMenu() As Tordevik.Control.Validator.ValidatorSummary
        Dim ctrl As New Tordevik.Control.Validator.ValidatorSummary()
        Me.sumMenu = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "sumMenu"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        ' Adds only server controls, no literals, in a fixed order that __RenderContent2 relies
        ' on: radio list 0, width box 1, width tip 2, width validator 3, height box 4, height tip
        ' 5, height validator 6, sumSiteSetting 7, save 8, return 9, sumMenu 10. Inserting or
        ' reordering a control here shifts every later index and misplaces it in the HTML.
        Dim waterMarkList As System.Web.UI.WebControls.RadioButtonList = __BuildControlRadioButtonListEnableWaterMark()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(waterMarkList)
        Dim widthBox As System.Web.UI.WebControls.TextBox = __BuildControlTextBoxThumbnailWidth()
        parser.AddParsedSubObject(widthBox)
        Dim widthTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControlTextBoxThumbnailWidthTip()
        parser.AddParsedSubObject(widthTip)
        Dim widthValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
        parser.AddParsedSubObject(widthValidator)
        Dim heightBox As System.Web.UI.WebControls.TextBox = __BuildControlTextBoxThumbnailHeight()
        parser.AddParsedSubObject(heightBox)
        Dim heightTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControlTextBoxThumbnailHeightTip()
        parser.AddParsedSubObject(heightTip)
        Dim heightValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer3()
        parser.AddParsedSubObject(heightValidator)
        Dim siteSummary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
        parser.AddParsedSubObject(siteSummary)
        Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        Dim returnButton As Tordevik.Control.Button = __BuildControlbtnReturn()
        parser.AddParsedSubObject(returnButton)
        Dim menuSummary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumMenu()
        parser.AddParsedSubObject(menuSummary)
        ' With a render delegate set, the container renders through __RenderContent2 instead of
        ' its default child rendering, so the static markup exists only in that method.
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent2))
    End Sub

    ''' <summary>
    ''' Writes the content region: markup, labels and unit text interleaved with each control by
    ''' index. The inline script is assembled around the ClientIDs of the width and height boxes, so
    ''' it targets the IDs actually rendered inside the master page. Its opening compares both
    ''' parsed values to 0 with &amp;&amp;, and the rest of the function comes from the resource.
    ''' </summary>
    Private Sub __RenderContent2(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        ' The markup before the radio list is read from the string resource; this depends on
        ' SetStringResourcePointer having run in FrameworkInitialize.
        MyBase.WriteUTF8ResourceString(__w, 52747, 308, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""100px"" class=""textright"">" & vbCrLf & "                    缩略图尺寸" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    宽 &nbsp;")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write("px" & vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                    高 &nbsp;")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write("px" & vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(6).RenderControl(__w)
        ' The visible note says that if one side is 0 the thumbnail is scaled proportionally. The
        ' script looks fields up with $("#id").val(), so it assumes a $ function accepting "#id"
        ' selectors is loaded on the page.
        __w.Write(vbCrLf & "                    如果其中一项设为0，则自动按比例生成缩略图。" & vbCrLf & vbCrLf & "                    <script type=""text/javascript"">" & vbCrLf & "                        function validateThumbnailSetting() {" & vbCrLf & "                            if (parseInt($(""#")
        __w.Write(Me.TextBoxThumbnailWidth.ClientID)
        __w.Write(""").val()) == 0 && parseInt($(""#")
        __w.Write(Me.TextBoxThumbnailHeight.ClientID)
        ' Finishes the script and the following markup from the resource before the summary
        ' control is rendered.
        MyBase.WriteUTF8ResourceString(__w, 53055, 272, True)
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(9).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_news_uploadsettings_aspx)
        ' Title is set to an empty string; "../form.master" resolves from ~/admin/News/ to
        ' ~/admin/form.master, the second dependency.
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "../form.master"
        Me.InitializeCulture()
        ' Registers builders only; they run when the master page instantiates its navigator and
        ' content placeholders.
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' Resource pointer first so __RenderContent2's resource writes and any resource reads have
        ' a source, then the tree, then the shared dependencies.
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 2053255850
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
