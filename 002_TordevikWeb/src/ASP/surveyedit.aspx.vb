' Builds and renders the questionnaire add/edit form as a content page of a master page.
' FrameworkInitialize attaches the shared string resource, then __BuildControlTree names the
' master page and registers two content templates. The "content" builder creates every text box,
' tip span, validator container, yes/no list and button, plus the validation summary, stores each
' in its named field and appends it to the container in a fixed order. __RenderContent2 writes the
' static HTML around those controls from inline strings and consecutive resource slices, and
' renders each control by its index. The constructor prepares the shared resource and dependency
' list on first use, and FrameworkInitialize relies on both.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Tordevik.Control.Validator
Imports Tordevik.Web.Manage.Survey

Namespace Global.ASP
''' <summary>
''' Page class for the questionnaire create/edit form. It builds every server control in a fixed
''' order and renders them by position, so the order of construction and the render indices must
''' stay in step.
''' </summary>
Public Class admin_survey_surveyedit_aspx
    Inherits surveyedit
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' These three shared fields are filled by the first instance that finds __initialized False.
    ''' Later instances reuse the same resource pointer and dependency list instead of reading them
    ''' again.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Opaque handle returned by ReadStringResource. Once SetStringResourcePointer attaches it,
    ''' every WriteUTF8ResourceString call in __RenderContent2 reads its markup slices from here.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped form of the four dependency paths. It is typed Object because only
    ''' GetWrappedFileDependencies, which produces it, and AddWrappedFileDependencies, which
    ''' consumes it, interpret it.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' A new page instance serves each request, so this constructor runs per request, but the
    ''' shared block inside does its work only while __initialized is still False.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set before anything else so the virtual path is known when dependencies and resources
        ' are resolved below.
        MyBase.AppRelativeVirtualPath = "~/admin/Survey/surveyedit.aspx"
        ' The flag is set only after both shared fields are assigned, so an instance that finds it
        ' True also finds the resource and the dependency list already filled.
        If Not __initialized Then
            ' This resource holds the static markup that __RenderContent2 copies out by offset and
            ' size.
            __stringResource = MyBase.ReadStringResource()
            ' VB array bounds are inclusive, so New String(3) gives four slots, indices 0 to 3.
            ' Adding a dependency means raising the bound too.
            Dim dependencies As String() = New String(3) {}
            ' The list holds the page file, the master page named in __BuildControlTree, a second
            ' master page and a user control. Each entry is an app-relative path starting with
            ' "~/".
            dependencies(0) = "~/admin/Survey/surveyedit.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' The array is wrapped once here. FrameworkInitialize then hands the same wrapped
            ' object to every later instance instead of rebuilding it.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' The CType throws InvalidCastException if the configured profile is not a DefaultProfile.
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

    ''' <summary>
    ''' Builder for the "navigator" content template. __BuildControlTree registers it, and the
    ''' framework calls it with the placeholder's container as __ctrl.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        ' The cast to IParserAccessor exposes AddParsedSubObject, which appends the literal to the
        ' container's Controls collection.
        Dim parser As IParserAccessor = __ctrl
        ' Static breadcrumb for the "navigator" placeholder. The text is identical on every
        ' request, whether a questionnaire is being added or edited.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""surveylist.aspx"">问卷调查管理</a> &gt;" & vbCrLf & "        新增问卷调查</div>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Each input builder follows the same order: create, store in the page field, set
    ''' TemplateControl, apply the theme's stylesheet skin, then set ID and explicit properties.
    ''' Because the skin is applied first, a Width or Text set here overrides a value the skin
    ''' supplies.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSurveyTitle() As TextBox
        Dim ctrl As New TextBox()
        ' The field is assigned at once, so code that reads txtSurveyTitle sees this instance as
        ' soon as the template is built.
        txtSurveyTitle = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' ValidatorContainer2 names this box by the string "txtSurveyTitle" in ControlToValidate,
        ' so this ID and that string must change together.
        ctrl.ID = "txtSurveyTitle"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' Tip span that sits beside the title box. It has no text at build time, and its ID follows
    ''' the "&lt;input ID&gt;Tip" pattern shared by every tip span on the page.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSurveyTitleTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtSurveyTitleTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtSurveyTitleTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' The only setting on this validator is the empty-title error text. Which field it checks
    ''' comes from the container it is added to.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As InputStringClientValidator
        Dim validator As New InputStringClientValidator()
        validator.ErrorMessage = "标题不能为空。"
        Return validator
    End Function

    ''' <summary>
    ''' Adds the title validator to the container's Validators collection. The container carries
    ''' ControlToValidate, so the validator itself names no target.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Groups the title's client validators and reports to summary1. Like all nine containers on
    ''' the page, it sets Nullable False. Like the IP-count container, it leaves Description unset.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As ValidatorContainer
        Dim ctrl As New ValidatorContainer()
        ValidatorContainer2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer2"
        ' ContainerId is a plain string, not a reference to the summary control. Renaming summary1
        ' therefore means editing this value in all nine containers.
        ctrl.ContainerId = "summary1"
        ctrl.Nullable = False
        ctrl.ControlToValidate = "txtSurveyTitle"
        __BuildControl__control2(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' Start-time input fitted with a client-side date picker. It is 180 px wide, while the title
    ''' and path fields are 300 px.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtBeginTime() As TextBox
        Dim ctrl As New TextBox()
        txtBeginTime = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtBeginTime"
        ctrl.Width = New Unit(180.0, UnitType.Pixel)
        ' Setting "class" through IAttributeAccessor writes it as a raw attribute on the rendered
        ' input. It does not go through the TextBox CssClass property.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Wdate")
        ' The picker options are a script object literal inside an attribute. dateFmt 'yyyy-MM-dd
        ' HH:mm:ss' yields 19 characters (4+1+2+1+2 for the date, 1 space, 2+1+2+1+2 for the
        ' time), and any server-side parsing must expect that shape.
        CType(ctrl, IAttributeAccessor).SetAttribute("onFocus", "WdatePicker({isShowClear:false,readOnly:false,dateFmt:'yyyy-MM-dd HH:mm:ss'})")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtBeginTimeTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtBeginTimeTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtBeginTimeTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Empty-value message for the start date. It is attached to the container through
    ''' __BuildControl__control4.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As InputStringClientValidator
        Dim validator As New InputStringClientValidator()
        validator.ErrorMessage = "开始日期不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControl__control5()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Container for the start date. Unlike the title container, it sets a Description. It points
    ''' at txtBeginTime by string ID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As ValidatorContainer
        Dim ctrl As New ValidatorContainer()
        ValidatorContainer1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer1"
        ctrl.ContainerId = "summary1"
        ctrl.Nullable = False
        ctrl.Description = "设置调查开始日期。"
        ctrl.ControlToValidate = "txtBeginTime"
        __BuildControl__control4(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' End-time input. ValidatorContainer3 refers to it by the string "txtEntTime", so this ID and
    ''' that string change together.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtEntTime() As TextBox
        Dim ctrl As New TextBox()
        txtEntTime = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtEntTime"
        ctrl.Width = New Unit(180.0, UnitType.Pixel)
        ' The same Wdate class as on the start box, so both date inputs share the picker styling.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Wdate")
        ' Uses the same picker settings as txtBeginTime, so start and end values share one format.
        CType(ctrl, IAttributeAccessor).SetAttribute("onFocus", "WdatePicker({isShowClear:false,readOnly:false,dateFmt:'yyyy-MM-dd HH:mm:ss'})")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtEntTimeTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtEntTimeTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtEntTimeTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Empty-value message for the end date. It is wired in by __BuildControl__control6.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As InputStringClientValidator
        Dim validator As New InputStringClientValidator()
        validator.ErrorMessage = "结束日期不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControl__control7()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Container for the end date. It is built and appended right after txtEntTime and its tip, so
    ''' it takes index 8.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer3() As ValidatorContainer
        Dim ctrl As New ValidatorContainer()
        ValidatorContainer3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer3"
        ctrl.ContainerId = "summary1"
        ctrl.Nullable = False
        ctrl.Description = "设置调查结束日期。"
        ctrl.ControlToValidate = "txtEntTime"
        __BuildControl__control6(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' Path of the questionnaire template. Besides typing, the picker icon written after this box
    ''' in __RenderContent2 fills it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTemplate() As TextBox
        Dim ctrl As New TextBox()
        txtTemplate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTemplate"
        ' 300 px, the same width as the title and the other template path boxes.
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTemplateTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtTemplateTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtTemplateTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' The same empty-path message is used for all four template path fields.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As InputStringClientValidator
        Dim validator As New InputStringClientValidator()
        validator.ErrorMessage = "模板路径不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControl__control9()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Container for txtTemplate. Of the four template path containers, it alone sets no Width.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer7() As ValidatorContainer
        Dim ctrl As New ValidatorContainer()
        ValidatorContainer7 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer7"
        ctrl.ContainerId = "summary1"
        ctrl.Nullable = False
        ctrl.Description = "请填写正确的模板路径"
        ctrl.ControlToValidate = "txtTemplate"
        ' Only this container sets a SuccessMessage. The other template fields set only
        ' Description and an error message.
        ctrl.SuccessMessage = "模板填写正确"
        __BuildControl__control8(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' Path of the result template. __RenderContent2 writes this control's ClientID into the page
    ''' markup, so the ID set here decides which id the markup targets.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtResultTemplate() As TextBox
        Dim ctrl As New TextBox()
        txtResultTemplate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtResultTemplate"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtResultTemplateTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtResultTemplateTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtResultTemplateTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Empty-path message for the result template, wired in through __BuildControl__control10.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As InputStringClientValidator
        Dim validator As New InputStringClientValidator()
        validator.ErrorMessage = "模板路径不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControl__control11()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Width 150 px is set only on containers 9, 6 and 8, the result, success and failure template
    ''' fields. In this one, Nullable is assigned after ControlToValidate, which has no effect on
    ''' the result.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer9() As ValidatorContainer
        Dim ctrl As New ValidatorContainer()
        ValidatorContainer9 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer9"
        ctrl.Width = New Unit(150.0, UnitType.Pixel)
        ctrl.ContainerId = "summary1"
        ctrl.Description = "显示调查结果模板"
        ctrl.ControlToValidate = "txtResultTemplate"
        ctrl.Nullable = False
        __BuildControl__control10(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' Path of the template shown after a successful form submission. Its ClientID is also spliced
    ''' into the rendered markup.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFormSucessSchema() As TextBox
        Dim ctrl As New TextBox()
        txtFormSucessSchema = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtFormSucessSchema"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFormSucessSchemaTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtFormSucessSchemaTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtFormSucessSchemaTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As InputStringClientValidator
        Dim validator As New InputStringClientValidator()
        validator.ErrorMessage = "模板路径不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControl__control13()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Container for the success template path. It shares the 150 px width and summary1 target with
    ''' containers 9 and 8.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer6() As ValidatorContainer
        Dim ctrl As New ValidatorContainer()
        ValidatorContainer6 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer6"
        ctrl.Width = New Unit(150.0, UnitType.Pixel)
        ctrl.ContainerId = "summary1"
        ctrl.Description = "为表单提交完成时显示内容指定模板。"
        ctrl.ControlToValidate = "txtFormSucessSchema"
        ctrl.Nullable = False
        __BuildControl__control12(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' Path of the template shown when a form submission fails. Its ClientID is spliced into the
    ''' markup the same way as for the result and success fields.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFormFaultSchema() As TextBox
        Dim ctrl As New TextBox()
        txtFormFaultSchema = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtFormFaultSchema"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFormFaultSchemaTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtFormFaultSchemaTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtFormFaultSchemaTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As InputStringClientValidator
        Dim validator As New InputStringClientValidator()
        validator.ErrorMessage = "模板路径不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControl__control15()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Container for the failure template path. It is the last of the four template groups, at
    ''' index 20.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer8() As ValidatorContainer
        Dim ctrl As New ValidatorContainer()
        ValidatorContainer8 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer8"
        ctrl.Width = New Unit(150.0, UnitType.Pixel)
        ctrl.ContainerId = "summary1"
        ctrl.Description = "为表单提交失败时指定模板"
        ctrl.ControlToValidate = "txtFormFaultSchema"
        ctrl.Nullable = False
        __BuildControl__control14(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' In all four yes/no lists on this page, Value "0" is 是 (yes) and Value "1" is 否 (no). Code
    ''' reading SelectedValue must map "0" to yes.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        ' 是 is preselected, so a new questionnaire starts with "yes" unless the user changes it.
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    ''' <summary>
    ''' Value "1" is not marked Selected, so only the 是 item starts selected.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "否"
        Return item
    End Function

    ''' <summary>
    ''' Adds yes before no, so 是 renders first and sits at item index 0.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = __BuildControl__control17()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = __BuildControl__control18()
        __ctrl.Add(noItem)
    End Sub

    ''' <summary>
    ''' Whether the questionnaire is enabled. Like the three other yes/no lists, it gets its own
    ''' items from a dedicated builder.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrbIsEnable() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        rbIsEnable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rbIsEnable"
        ' Horizontal direction with Flow layout renders the two options inline in spans rather
        ' than inside a table.
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control16(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Maximum repeat votes from one IP. It starts empty, unlike txtIpRepeatTimes, which starts at
    ''' "0".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtIpRepeatNum() As TextBox
        Dim ctrl As New TextBox()
        txtIpRepeatNum = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtIpRepeatNum"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtIpRepeatNumTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtIpRepeatNumTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtIpRepeatNumTip"
        ' This is the only tip span that gets fixed text at build time. All the other tip spans
        ' start empty.
        Dim parser As IParserAccessor = ctrl
        ' The tip states the rule for this field: the maximum number of repeat votes from one IP,
        ' where 0 means no limit.
        parser.AddParsedSubObject(New LiteralControl("同一IP重复投票最大次数,0为不限制。"))
        Return ctrl
    End Function

    ''' <summary>
    ''' This validator and __BuildControl__control22 are the only number validators on the page.
    ''' Every other field uses InputStringClientValidator.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As InputNumberClientValidator
        Dim validator As New InputNumberClientValidator()
        validator.ErrorMessage = "次数应为数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control19(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputNumberClientValidator = __BuildControl__control20()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Container for the repeat-vote count. Like the title container, it sets no Description, so
    ''' the tip span's fixed text is the only explanation rendered for this field.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer4() As ValidatorContainer
        Dim ctrl As New ValidatorContainer()
        ValidatorContainer4 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer4"
        ctrl.ContainerId = "summary1"
        ctrl.Nullable = False
        ctrl.ControlToValidate = "txtIpRepeatNum"
        __BuildControl__control19(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtIpRepeatTimes() As TextBox
        Dim ctrl As New TextBox()
        txtIpRepeatTimes = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtIpRepeatTimes"
        ' Prefilled with "0", so on a new form the minutes limit starts at its no-limit value.
        ctrl.Text = "0"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtIpRepeatTimesTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtIpRepeatTimesTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtIpRepeatTimesTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Non-numeric message for the minutes limit, wired in through __BuildControl__control21.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As InputNumberClientValidator
        Dim validator As New InputNumberClientValidator()
        validator.ErrorMessage = "时间限制应为数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputNumberClientValidator = __BuildControl__control22()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer5() As ValidatorContainer
        Dim ctrl As New ValidatorContainer()
        ValidatorContainer5 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer5"
        ctrl.ContainerId = "summary1"
        ctrl.Nullable = False
        ' The limit is in minutes, and 0 disables it.
        ctrl.Description = "同一IP重复投票的限制分钟数，0为不限制。"
        ctrl.ControlToValidate = "txtIpRepeatTimes"
        __BuildControl__control21(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' No ValidatorContainer and no tip span target txtLockIp, so it takes exactly one index (28)
    ''' in the content container.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtLockIp() As TextBox
        Dim ctrl As New TextBox()
        txtLockIp = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtLockIp"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "否"
        Return item
    End Function

    ''' <summary>
    ''' Builds a fresh yes/no pair instead of reusing rbIsEnable's items. Each list therefore keeps
    ''' its own Selected flags.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control23(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = __BuildControl__control24()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = __BuildControl__control25()
        __ctrl.Add(noItem)
    End Sub

    ''' <summary>
    ''' Whether voting requires login. It is rendered at index 29, right after the resource slice
    ''' that follows txtLockIp.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrdIsRequireLogin() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        rdIsRequireLogin = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rdIsRequireLogin"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control23(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' No items are added here, so this list renders empty unless items are added to it later in
    ''' the page lifecycle.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlroleList() As CheckBoxList
        Dim ctrl As New CheckBoxList()
        roleList = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "roleList"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "否"
        Return item
    End Function

    ''' <summary>
    ''' The third yes/no pair, again defaulting to 是 through the Selected flag on
    ''' __BuildControl__control27.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control26(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = __BuildControl__control27()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = __BuildControl__control28()
        __ctrl.Add(noItem)
    End Sub

    ''' <summary>
    ''' Yes/no list for rdIsCheckCode, placed at index 31.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrdIsCheckCode() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        rdIsCheckCode = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rdIsCheckCode"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control26(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "否"
        Return item
    End Function

    ''' <summary>
    ''' The fourth and last yes/no pair, with the same "0" = 是 and "1" = 否 values as the others.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control29(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = __BuildControl__control30()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = __BuildControl__control31()
        __ctrl.Add(noItem)
    End Sub

    ''' <summary>
    ''' Yes/no list for rdIsAllowViewStatistics, placed at index 32.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrdIsAllowViewStatistics() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        rdIsAllowViewStatistics = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rdIsAllowViewStatistics"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control29(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' This is the only multi-line box, 300 by 50 px. No validator container targets it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDescrible() As TextBox
        Dim ctrl As New TextBox()
        txtDescrible = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtDescrible"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Height = New Unit(50.0, UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' Submit button. Its click goes to btnOk_Click in the base class.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        btnOk = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnOk"
        ' Only btnOk sets EnableClientValidate. btnBack leaves it at its default.
        ctrl.EnableClientValidate = True
        ctrl.Text = "提 交"
        ' Removing before adding leaves exactly one subscription of btnOk_Click on this control,
        ' even if the builder runs against the same instance again.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnOk_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnOk_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Back button. Its click goes to btnBack_Click in the base class.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        btnBack = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnBack"
        ctrl.Text = "返 回"
        ' Same remove-then-add pattern: at most one btnBack_Click subscription.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Validation summary that all nine containers report to through ContainerId. It is built last,
    ''' so it takes the final index, 36.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlsummary1() As ValidatorSummary
        Dim ctrl As New ValidatorSummary()
        summary1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' This ID is the target of every ContainerId = "summary1" above.
        ctrl.ID = "summary1"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the "content" template. Each AddParsedSubObject call appends to the container's
    ''' Controls collection, so the call order fixes the indices used in __RenderContent2: title
    ''' 0–2, begin 3–5, end 6–8, template 9–11, result template 12–14, success 15–17, fault 18–20,
    ''' rbIsEnable 21, IP count 22–24, IP minutes 25–27, txtLockIp 28, rdIsRequireLogin 29, roleList
    ''' 30, rdIsCheckCode 31, rdIsAllowViewStatistics 32, txtDescrible 33, btnOk 34, btnBack 35,
    ''' summary1 36. Inserting or removing a control shifts every later index.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        ' Each control is built and appended right away, so a field's box, tip and validator land
        ' at consecutive indices.
        Dim titleBox As TextBox = __BuildControltxtSurveyTitle()
        ' The container is cast once. Every append below goes through this accessor in the order
        ' written.
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(titleBox)
        Dim titleTip As HtmlGenericControl = __BuildControltxtSurveyTitleTip()
        parser.AddParsedSubObject(titleTip)
        Dim titleValidator As ValidatorContainer = __BuildControlValidatorContainer2()
        parser.AddParsedSubObject(titleValidator)
        Dim beginTimeBox As TextBox = __BuildControltxtBeginTime()
        parser.AddParsedSubObject(beginTimeBox)
        Dim beginTimeTip As HtmlGenericControl = __BuildControltxtBeginTimeTip()
        parser.AddParsedSubObject(beginTimeTip)
        Dim beginTimeValidator As ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(beginTimeValidator)
        Dim endTimeBox As TextBox = __BuildControltxtEntTime()
        parser.AddParsedSubObject(endTimeBox)
        Dim endTimeTip As HtmlGenericControl = __BuildControltxtEntTimeTip()
        parser.AddParsedSubObject(endTimeTip)
        Dim endTimeValidator As ValidatorContainer = __BuildControlValidatorContainer3()
        parser.AddParsedSubObject(endTimeValidator)
        Dim templateBox As TextBox = __BuildControltxtTemplate()
        parser.AddParsedSubObject(templateBox)
        Dim templateTip As HtmlGenericControl = __BuildControltxtTemplateTip()
        parser.AddParsedSubObject(templateTip)
        Dim templateValidator As ValidatorContainer = __BuildControlValidatorContainer7()
        parser.AddParsedSubObject(templateValidator)
        Dim resultTemplateBox As TextBox = __BuildControltxtResultTemplate()
        parser.AddParsedSubObject(resultTemplateBox)
        Dim resultTemplateTip As HtmlGenericControl = __BuildControltxtResultTemplateTip()
        parser.AddParsedSubObject(resultTemplateTip)
        Dim resultTemplateValidator As ValidatorContainer = __BuildControlValidatorContainer9()
        parser.AddParsedSubObject(resultTemplateValidator)
        Dim successSchemaBox As TextBox = __BuildControltxtFormSucessSchema()
        parser.AddParsedSubObject(successSchemaBox)
        Dim successSchemaTip As HtmlGenericControl = __BuildControltxtFormSucessSchemaTip()
        parser.AddParsedSubObject(successSchemaTip)
        Dim successSchemaValidator As ValidatorContainer = __BuildControlValidatorContainer6()
        parser.AddParsedSubObject(successSchemaValidator)
        Dim faultSchemaBox As TextBox = __BuildControltxtFormFaultSchema()
        parser.AddParsedSubObject(faultSchemaBox)
        Dim faultSchemaTip As HtmlGenericControl = __BuildControltxtFormFaultSchemaTip()
        parser.AddParsedSubObject(faultSchemaTip)
        Dim faultSchemaValidator As ValidatorContainer = __BuildControlValidatorContainer8()
        parser.AddParsedSubObject(faultSchemaValidator)
        ' rbIsEnable has no tip or validator, so it takes the single index 21, and the IP-count
        ' group starts at 22.
        Dim enableList As RadioButtonList = __BuildControlrbIsEnable()
        parser.AddParsedSubObject(enableList)
        Dim ipRepeatNumBox As TextBox = __BuildControltxtIpRepeatNum()
        parser.AddParsedSubObject(ipRepeatNumBox)
        Dim ipRepeatNumTip As HtmlGenericControl = __BuildControltxtIpRepeatNumTip()
        parser.AddParsedSubObject(ipRepeatNumTip)
        Dim ipRepeatNumValidator As ValidatorContainer = __BuildControlValidatorContainer4()
        parser.AddParsedSubObject(ipRepeatNumValidator)
        Dim ipRepeatTimesBox As TextBox = __BuildControltxtIpRepeatTimes()
        parser.AddParsedSubObject(ipRepeatTimesBox)
        Dim ipRepeatTimesTip As HtmlGenericControl = __BuildControltxtIpRepeatTimesTip()
        parser.AddParsedSubObject(ipRepeatTimesTip)
        Dim ipRepeatTimesValidator As ValidatorContainer = __BuildControlValidatorContainer5()
        parser.AddParsedSubObject(ipRepeatTimesValidator)
        ' txtLockIp, rdIsRequireLogin, roleList, rdIsCheckCode, rdIsAllowViewStatistics and
        ' txtDescrible each take one index, 28 through 33.
        Dim lockIpBox As TextBox = __BuildControltxtLockIp()
        parser.AddParsedSubObject(lockIpBox)
        Dim requireLoginList As RadioButtonList = __BuildControlrdIsRequireLogin()
        parser.AddParsedSubObject(requireLoginList)
        Dim roles As CheckBoxList = __BuildControlroleList()
        parser.AddParsedSubObject(roles)
        Dim checkCodeList As RadioButtonList = __BuildControlrdIsCheckCode()
        parser.AddParsedSubObject(checkCodeList)
        Dim viewStatisticsList As RadioButtonList = __BuildControlrdIsAllowViewStatistics()
        parser.AddParsedSubObject(viewStatisticsList)
        Dim describeBox As TextBox = __BuildControltxtDescrible()
        parser.AddParsedSubObject(describeBox)
        ' The two buttons follow the form fields at 34 and 35, and summary1 comes last at 36.
        Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        Dim summary As ValidatorSummary = __BuildControlsummary1()
        parser.AddParsedSubObject(summary)
        ' Replaces default child rendering with __RenderContent2. The surrounding markup is
        ' therefore written only by that method, and controls are emitted only where it calls
        ' RenderControl.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
    End Sub

    ''' <summary>
    ''' Render delegate for the content container. It interleaves static markup with
    ''' Controls(i).RenderControl, so each index must name the control the surrounding markup
    ''' expects. The second and third WriteUTF8ResourceString arguments are an offset into the
    ''' resource and a size. The slices are contiguous: 260548 + 313 = 260861, the next offset, and
    ''' so on up to 264142 + 270 = 264412. Changing the length of one slice therefore shifts every
    ''' later offset.
    ''' </summary>
    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' Everything this template writes before the title box comes from this one slice.
        MyBase.WriteUTF8ResourceString(__w, 260548, 313, False)
        ' Indices 0 to 2 are the title box, its tip and its validator container, separated only by
        ' a newline and indentation.
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        ' Closes the title row and opens the start-date row. The opening tags of the title row are
        ' in the resource slice written above.
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    开始日期" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Indices 3 to 5 are the start-time box, tip and container.
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    结束日期" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Indices 6 to 8 are the end-time box, tip and container. The Write after them closes that
        ' row and opens the template row.
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "             <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                   调查模板" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Index 9 is txtTemplate. The picker icon goes between it and its tip (10) and container
        ' (11).
        parameterContainer.Controls(9).RenderControl(__w)
        ' The onclick calls selectTemplateFile(). That script is written at the end of this method
        ' and fills txtTemplate by its ClientID.
        __w.Write(vbCrLf & "                    <img alt=""选择模板路径"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTemplateFile()"" />" & vbCrLf & "                    ")
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(11).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "             <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100"">" & vbCrLf & "                    调查结果模板" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Index 12 is txtResultTemplate. Its icon calls selectTempleFile3(), a different function
        ' from the one used for txtTemplate.
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbCrLf & "                    <img alt=""选择调查结果模板"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTempleFile3()"" />" & vbCrLf & "                    ")
        parameterContainer.Controls(13).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(14).RenderControl(__w)
        ' 260861 is 260548 + 313, so this slice starts exactly where the first slice ended. It
        ' runs up to the point where the result template's id belongs.
        MyBase.WriteUTF8ResourceString(__w, 260861, 324, False)
        ' The control's ClientID is written between two resource slices rather than fixed text.
        ' Inside a master page content area, the rendered id can differ from the server ID
        ' "txtResultTemplate".
        __w.Write(txtResultTemplate.ClientID)
        ' 260861 + 324 = 261185, so this slice continues right after the one before the ClientID.
        ' It ends just before the success template box.
        MyBase.WriteUTF8ResourceString(__w, 261185, 300, False)
        ' Index 15 is txtFormSucessSchema, followed by an icon that calls selectTempleFile1().
        parameterContainer.Controls(15).RenderControl(__w)
        __w.Write(vbCrLf & "                    <img alt=""选择提交完成模板"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTempleFile1()"" />" & vbCrLf & "                    ")
        parameterContainer.Controls(16).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(17).RenderControl(__w)
        ' 261185 + 300 = 261485. This slice leads up to the success template's ClientID.
        MyBase.WriteUTF8ResourceString(__w, 261485, 326, False)
        ' Same ClientID splice for txtFormSucessSchema.
        __w.Write(txtFormSucessSchema.ClientID)
        ' 261485 + 326 = 261811, continuing after the id and ending before the failure template
        ' box.
        MyBase.WriteUTF8ResourceString(__w, 261811, 304, False)
        ' Index 18 is txtFormFaultSchema, followed by an icon that calls selectTempleFile2().
        parameterContainer.Controls(18).RenderControl(__w)
        __w.Write(vbCrLf & "                    <img alt=""请选择"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTempleFile2()"" />" & vbCrLf & "                    ")
        parameterContainer.Controls(19).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(20).RenderControl(__w)
        ' 261811 + 304 = 262115. This slice leads up to the failure template's ClientID.
        MyBase.WriteUTF8ResourceString(__w, 262115, 326, False)
        ' Same ClientID splice for txtFormFaultSchema.
        __w.Write(txtFormFaultSchema.ClientID)
        ' 262115 + 326 = 262441. This slice ends where rbIsEnable is rendered.
        MyBase.WriteUTF8ResourceString(__w, 262441, 300, False)
        ' Index 21 is rbIsEnable, which is rendered directly after the failure-template row's
        ' resource slice.
        parameterContainer.Controls(21).RenderControl(__w)
        __w.Write(vbCrLf & "                  " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    同一IP重复投票次数" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Indices 22 to 24 are the repeat-vote count box, its tip with fixed text, and its
        ' container.
        parameterContainer.Controls(22).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(23).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(24).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    同一IP重复投票时间限制(分钟)" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                  ")
        ' Indices 25 to 27 are the minutes-limit box, its empty tip and its container.
        parameterContainer.Controls(25).RenderControl(__w)
        __w.Write(vbCrLf & "                  ")
        parameterContainer.Controls(26).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(27).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    锁定IP</td>" & vbCrLf &
                  "                <td>" & vbCrLf & "                    ")
        ' Index 28 is txtLockIp, written with nothing between it and the next resource slice.
        parameterContainer.Controls(28).RenderControl(__w)
        ' The slice between txtLockIp (28) and rdIsRequireLogin (29) holds the static text between
        ' them.
        MyBase.WriteUTF8ResourceString(__w, 262741, 390, False)
        ' Index 29 is rdIsRequireLogin. The Write after it closes its row and opens the user-group
        ' row.
        parameterContainer.Controls(29).RenderControl(__w)
        __w.Write(vbCrLf & "                   " & vbCrLf & "                </td>                " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    允许投票的用户组" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Index 30 is roleList, the checkbox list of user groups.
        parameterContainer.Controls(30).RenderControl(__w)
        ' Indices 31 to 33 are rdIsCheckCode, rdIsAllowViewStatistics and txtDescrible, each
        ' preceded by its own resource slice.
        MyBase.WriteUTF8ResourceString(__w, 263131, 335, False)
        parameterContainer.Controls(31).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 263466, 347, False)
        parameterContainer.Controls(32).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 263813, 329, False)
        parameterContainer.Controls(33).RenderControl(__w)
        ' txtDescribleTip is plain markup, not a server control, so its id is written as-is with
        ' no container prefix.
        __w.Write(vbCrLf & "                     <span id=""txtDescribleTip"" class=""msgNone"">填写正确的说明</span>" & vbCrLf & "                 " & vbCrLf &
                  "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf &
                  "        <div class=""submitWrap"">" & vbCrLf & "            ")
        ' Index 34 is btnOk, inside the submitWrap div that closes the form layout.
        parameterContainer.Controls(34).RenderControl(__w)
        __w.Write(vbCrLf & "            &nbsp;" & vbCrLf & "            ")
        ' Index 35 is btnBack, separated from btnOk by a non-breaking space.
        parameterContainer.Controls(35).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        ' summary1 renders after the submit buttons and outside the form table.
        parameterContainer.Controls(36).RenderControl(__w)
        ' 263813 + 329 = 264142, the last slice, 270 in size. It ends just before the txtTemplate
        ' id, which the Write below inserts.
        MyBase.WriteUTF8ResourceString(__w, 264142, 270, False)
        __w.Write(txtTemplate.ClientID)
        ' The leading double quote closes the string literal that holds the id. The rest assigns
        ' values to the element, ends the function and closes the script element.
        __w.Write(""").value = values;" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf)
    End Sub

    ''' <summary>
    ''' Wires the page to its master and registers the two content templates by placeholder name.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_survey_surveyedit_aspx)
        ' The path is relative to this page, so it resolves to ~/admin/form.master, one of the
        ' dependencies listed in the constructor.
        __ctrl.MasterPageFile = "../form.master"
        ' A fixed title assigned during tree building, the same for add and edit requests.
        __ctrl.Title = "无标题页"
        ' Runs before the content templates are added, so culture settings are already in place
        ' when the templates are built.
        Me.InitializeCulture()
        ' "navigator" and "content" must match ContentPlaceHolder IDs in the master page. A
        ' mismatch means the template has no place to render.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        ' The page itself is cast so the remaining top-level literals are appended directly to it.
        Dim parser As IParserAccessor = __ctrl
        ' Only whitespace literals sit outside the content templates. A page that uses a master
        ' page accepts nothing else at top level.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' The page framework calls this early in request processing. The order is base initialization,
    ''' resource pointer, control tree, then file dependencies, and the tree is rebuilt for every
    ''' page instance.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must run before __BuildControlTree and before rendering, because every
        ' WriteUTF8ResourceString call reads from this pointer.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        ' This only registers the templates. Their builders, and so every control builder above,
        ' run when the master page instantiates the templates into its placeholders.
        __BuildControlTree(Me)
        ' Attaches the dependency list prepared once in the constructor.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Fixed value identifying this page type. It must not change between the request that
        ' renders the form and its postback.
        Return 51356033
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Delegates unchanged to the base Page pipeline. The override exists only so this class
        ' can serve as the IHttpHandler declared above.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
