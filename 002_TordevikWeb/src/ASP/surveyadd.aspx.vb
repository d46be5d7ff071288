' Builds the survey-creation admin form: a navigator breadcrumb, then labelled inputs for a
' survey's title, dates, template paths, voting limits and switches, with submit and back buttons.
' The constructor reads the string resource and the file-dependency list once into shared fields,
' and every later instance reuses them. FrameworkInitialize attaches the resource and builds the
' tree, and the tree registers two content templates for the master page. The "content" builder
' adds 37 controls in a fixed order, and __RenderContent2 writes them back by position, with HTML
' literals and resource slices between them. Reordering controls in one place therefore means
' reordering them in the other.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Tordevik.Control.Validator

Namespace Global.ASP
Partial Public Class admin_survey_surveyadd_aspx
    Inherits Tordevik.Web.Manage.Survey.surveyadd
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Set after the first construction so that resource reading and dependency wrapping run only
    ''' once for this page type. Later instances see True and skip that work.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the page's string resource, read in the first constructor call. FrameworkInitialize
    ''' binds it so that WriteUTF8ResourceString calls in __RenderContent2 can copy slices from it.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Holds the wrapped dependency list from the first construction. FrameworkInitialize passes it
    ''' to the base class for each instance.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' Sets the virtual path on every instance, but fills the shared resource and dependency fields
    ''' only when __initialized is still False.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Sub New()
        ' Assigned before the shared initialisation below, so the base-class calls that read the
        ' resource and wrap dependencies run with this page's path in place.
        MyBase.AppRelativeVirtualPath = "~/admin/Survey/surveyadd.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' In Visual Basic the bound 3 is the upper index, so this array holds four paths
            ' (indices 0 to 3): the page, both master pages and the footer user control. Adding a
            ' dependency means raising the bound as well.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Survey/surveyadd.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' The wrapped form is stored rather than the raw array, because FrameworkInitialize
            ' hands the stored value straight to AddWrappedFileDependencies.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the "navigator" content placeholder with one literal. It is a breadcrumb reading Home,
    ''' then a link to surveylist.aspx for survey management, then "add survey".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""surveylist.aspx"">问卷调查管理</a> &gt; 新增问卷调查</div>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Creates the survey title box. It also stores the box in the inherited txtSurveyTitle field
    ''' so that base-class code can read the entered title.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSurveyTitle() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtSurveyTitle = ctrl
        ctrl.TemplateControl = Me
        ' Applies the page's stylesheet-theme skin after TemplateControl is set and before the ID
        ' and width are set, so the explicit width below wins over any skin width.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSurveyTitle"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates an empty span beside the title box and stores it in txtSurveyTitleTip. It carries no
    ''' content of its own here.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSurveyTitleTip() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        txtSurveyTitleTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtSurveyTitleTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the title check with the message "title cannot be empty". Unlike the validators for
    ''' the three template schema fields, it sets no LowerBound.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As InputStringClientValidator
        Dim ctrl As InputStringClientValidator = New InputStringClientValidator()
        ctrl.ErrorMessage = "标题不能为空。"
        Return ctrl
    End Function

    ''' <summary>
    ''' Adds exactly one string check to the title container's Validators collection. The container
    ''' calls this after its own properties are set.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Wires the title box to its validation rules. The container is found by ControlToValidate,
    ''' which must equal the TextBox ID "txtSurveyTitle", or the check attaches to nothing.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As ValidatorContainer
        Dim ctrl As ValidatorContainer = New ValidatorContainer()
        ValidatorContainer2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer2"
        ' "summary1" matches the ID of the ValidatorSummary built near the end of the content
        ' tree, so every container on this page reports to that one control. Renaming the summary
        ' means changing every ContainerId.
        ctrl.ContainerId = "summary1"
        ctrl.Nullable = False
        ctrl.ControlToValidate = "txtSurveyTitle"
        __BuildControl__control2(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the begin-time box and stores it in txtBeginTime. The 180-pixel width is narrower
    ''' than the 300 pixels used for the text and path fields.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtBeginTime() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtBeginTime = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtBeginTime"
        ctrl.Width = New Unit(180.0, UnitType.Pixel)
        ' The "Wdate" class and the onFocus script are written as raw HTML attributes through
        ' IAttributeAccessor, so they pass to the input tag unchanged.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Wdate")
        ' On focus, client script opens WdatePicker with clearing disabled, manual typing allowed,
        ' and the pattern four-digit year, month, day, then 24-hour hours, minutes and seconds.
        ' Server code that parses this box must accept the same pattern.
        CType(ctrl, IAttributeAccessor).SetAttribute("onFocus", "WdatePicker({isShowClear:false,readOnly:false,dateFmt:'yyyy-MM-dd HH:mm:ss'})")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtBeginTimeTip() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        txtBeginTimeTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtBeginTimeTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Holds the begin-date message "start date cannot be empty". It is the only rule on that box,
    ''' so the date text itself is not checked here.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As InputStringClientValidator
        Dim ctrl As InputStringClientValidator = New InputStringClientValidator()
        ctrl.ErrorMessage = "开始日期不能为空。"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControl__control5()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Ties the begin-date check to "txtBeginTime" and reports it in summary1. Its ID number does
    ''' not follow the order of the fields on the form.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As ValidatorContainer
        Dim ctrl As ValidatorContainer = New ValidatorContainer()
        ValidatorContainer1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer1"
        ctrl.ContainerId = "summary1"
        ctrl.Nullable = False
        ctrl.ControlToValidate = "txtBeginTime"
        __BuildControl__control4(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the end-time box (the field name uses "Ent"), with the same width, class and picker
    ''' script as the begin-time box. Nothing in this file compares the two dates.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtEntTime() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtEntTime = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtEntTime"
        ctrl.Width = New Unit(180.0, UnitType.Pixel)
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Wdate")
        CType(ctrl, IAttributeAccessor).SetAttribute("onFocus", "WdatePicker({isShowClear:false,readOnly:false,dateFmt:'yyyy-MM-dd HH:mm:ss'})")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtEntTimeTip() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        txtEntTimeTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtEntTimeTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Holds the end-date message "end date cannot be empty".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As InputStringClientValidator
        Dim ctrl As InputStringClientValidator = New InputStringClientValidator()
        ctrl.ErrorMessage = "结束日期不能为空。"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControl__control7()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Connects the end-date rule to "txtEntTime". The ID string must keep that spelling to match
    ''' the TextBox.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer3() As ValidatorContainer
        Dim ctrl As ValidatorContainer = New ValidatorContainer()
        ValidatorContainer3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer3"
        ctrl.ContainerId = "summary1"
        ctrl.Nullable = False
        ctrl.ControlToValidate = "txtEntTime"
        __BuildControl__control6(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the survey template path box. The image rendered next to it calls
    ''' selectTemplateFile() on click.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTemplate() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtTemplate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTemplate"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTemplateTip() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        txtTemplateTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtTemplateTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Holds the survey template message "template path cannot be empty", with no LowerBound set.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As InputStringClientValidator
        Dim ctrl As InputStringClientValidator = New InputStringClientValidator()
        ctrl.ErrorMessage = "模板路径不能为空。"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControl__control9()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Validates "txtTemplate". It sets no Width or Description, unlike the three schema containers
    ''' that follow.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer7() As ValidatorContainer
        Dim ctrl As ValidatorContainer = New ValidatorContainer()
        ValidatorContainer7 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer7"
        ctrl.ContainerId = "summary1"
        ctrl.Nullable = False
        ctrl.ControlToValidate = "txtTemplate"
        __BuildControl__control8(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the result-template path box and stores it in txtResultTemplate. Its ClientID is
    ''' also written into the page text during rendering.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtResultTemplate() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtResultTemplate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtResultTemplate"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtResultTemplateTip() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        txtResultTemplateTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtResultTemplateTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Sets LowerBound to 1 and reuses the "template path cannot be empty" message for the result
    ''' template field.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As InputStringClientValidator
        Dim ctrl As InputStringClientValidator = New InputStringClientValidator()
        ctrl.LowerBound = 1
        ctrl.ErrorMessage = "模板路径不能为空。"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControl__control11()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Differs from the earlier containers: it sets a 150-pixel width and a Description, "template
    ''' for showing survey results", in addition to the ID, summary and target.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer9() As ValidatorContainer
        Dim ctrl As ValidatorContainer = New ValidatorContainer()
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
    ''' Creates the path box for the template shown after a successful form submission (the field
    ''' name spells it "Sucess"). It is stored in txtFormSucessSchema for base-class use and for its
    ''' ClientID during rendering.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFormSucessSchema() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtFormSucessSchema = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtFormSucessSchema"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFormSucessSchemaTip() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        txtFormSucessSchemaTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtFormSucessSchemaTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Same settings as the result template rule: LowerBound 1 and the same empty-path message.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As InputStringClientValidator
        Dim ctrl As InputStringClientValidator = New InputStringClientValidator()
        ctrl.LowerBound = 1
        ctrl.ErrorMessage = "模板路径不能为空。"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControl__control13()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Validates "txtFormSucessSchema", 150 pixels wide, with the description "template for content
    ''' shown when a form submission completes".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer6() As ValidatorContainer
        Dim ctrl As ValidatorContainer = New ValidatorContainer()
        ValidatorContainer6 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer6"
        ctrl.Width = New Unit(150.0, UnitType.Pixel)
        ctrl.ContainerId = "summary1"
        ctrl.Description = "为表单提交完成时显示内容指定模板"
        ctrl.ControlToValidate = "txtFormSucessSchema"
        ctrl.Nullable = False
        __BuildControl__control12(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the path box for the template shown when a form submission fails. Its ClientID is
    ''' written into the render output just like the success field's.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFormFaultSchema() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtFormFaultSchema = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtFormFaultSchema"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFormFaultSchemaTip() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        txtFormFaultSchemaTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtFormFaultSchemaTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Third copy of the LowerBound 1 empty-path rule, this time for the failure template.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As InputStringClientValidator
        Dim ctrl As InputStringClientValidator = New InputStringClientValidator()
        ctrl.LowerBound = 1
        ctrl.ErrorMessage = "模板路径不能为空。"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControl__control15()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Validates "txtFormFaultSchema", with the description "template for content shown when a form
    ''' submission fails".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer8() As ValidatorContainer
        Dim ctrl As ValidatorContainer = New ValidatorContainer()
        ValidatorContainer8 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer8"
        ctrl.Width = New Unit(150.0, UnitType.Pixel)
        ctrl.ContainerId = "summary1"
        ctrl.Description = "为表单提交失败时显示内容指定模板"
        ctrl.ControlToValidate = "txtFormFaultSchema"
        ctrl.Nullable = False
        __BuildControl__control14(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' First option of the enable switch: value "0" with the text "yes", and preselected. In all
    ''' four yes/no lists on this page "0" means yes and "1" means no, so code reading SelectedValue
    ''' must follow that mapping.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    ''' <summary>
    ''' Second option: value "1" with the text "no", not preselected.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "1"
        item.Text = "否"
        Return item
    End Function

    ''' <summary>
    ''' Adds "yes" before "no", so index 0 is the default-selected "0" item.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control17()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control18()
        __ctrl.Add(secondItem)
    End Sub

    ''' <summary>
    ''' Creates the enable switch as a horizontal, flow-layout radio list, so the two options render
    ''' inline without a table. It is stored in rbIsEnable, the only list whose field starts with
    ''' "rb" rather than "rd".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrbIsEnable() As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
        rbIsEnable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rbIsEnable"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control16(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the same-IP repeat-count box without a width, so its size comes only from the skin
    ''' or the browser default.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtIpRepeatNum() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtIpRepeatNum = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtIpRepeatNum"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtIpRepeatNumTip() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        txtIpRepeatNumTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtIpRepeatNumTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Holds the repeat-count check with the message "count must be a number".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As InputNumberClientValidator
        Dim ctrl As InputNumberClientValidator = New InputNumberClientValidator()
        ctrl.ErrorMessage = "次数应为数字。"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control19(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputNumberClientValidator = __BuildControl__control20()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Its description says the value is the number of repeat votes allowed from one IP, and that 0
    ''' means no limit. It reports to summary1 like the rest.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer4() As ValidatorContainer
        Dim ctrl As ValidatorContainer = New ValidatorContainer()
        ValidatorContainer4 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer4"
        ctrl.ContainerId = "summary1"
        ctrl.Nullable = False
        ctrl.Description = "同一IP重复投票次数,0为不限制"
        ctrl.ControlToValidate = "txtIpRepeatNum"
        __BuildControl__control19(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the box for the same-IP repeat time limit, stored in txtIpRepeatTimes.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtIpRepeatTimes() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtIpRepeatTimes = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtIpRepeatTimes"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtIpRepeatTimesTip() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        txtIpRepeatTimesTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtIpRepeatTimesTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Number check for the time limit, with the message "time limit must be a number".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As InputNumberClientValidator
        Dim ctrl As InputNumberClientValidator = New InputNumberClientValidator()
        ctrl.ErrorMessage = "时间限制应为数字。"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputNumberClientValidator = __BuildControl__control22()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Its description gives the unit as minutes and says 0 means no limit. So an entry of 30, for
    ''' example, is read as thirty minutes.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer5() As ValidatorContainer
        Dim ctrl As ValidatorContainer = New ValidatorContainer()
        ValidatorContainer5 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer5"
        ctrl.ContainerId = "summary1"
        ctrl.Nullable = False
        ctrl.Description = "同一IP重复投票时间限制(分钟),0为不限制"
        ctrl.ControlToValidate = "txtIpRepeatTimes"
        __BuildControl__control21(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the locked-IP box at 300 pixels. No validator container targets it, so any text,
    ''' including empty, passes client checks.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtLockIp() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtLockIp = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtLockIp"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' "Yes" option, value "0", preselected, for the require-login list.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    ''' <summary>
    ''' "No" option, value "1", for the require-login list.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "1"
        item.Text = "否"
        Return item
    End Function

    ''' <summary>
    ''' Adds the require-login options in yes-then-no order.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control23(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control24()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control25()
        __ctrl.Add(secondItem)
    End Sub

    ''' <summary>
    ''' Creates the require-login radio list, stored in rdIsRequireLogin, laid out inline like the
    ''' other yes/no lists.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrdIsRequireLogin() As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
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
    ''' Creates the role checkbox list with no items added here, so it renders empty unless items
    ''' are added to roleList before rendering.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlroleList() As CheckBoxList
        Dim ctrl As CheckBoxList = New CheckBoxList()
        roleList = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "roleList"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        Return ctrl
    End Function

    ''' <summary>
    ''' "Yes" option, value "0", preselected, for the verification-code switch.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    ''' <summary>
    ''' "No" option, value "1", for the verification-code switch.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "1"
        item.Text = "否"
        Return item
    End Function

    ''' <summary>
    ''' Adds the verification-code options in yes-then-no order.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control26(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control27()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control28()
        __ctrl.Add(secondItem)
    End Sub

    ''' <summary>
    ''' Creates the verification-code radio list, stored in rdIsCheckCode.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrdIsCheckCode() As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
        rdIsCheckCode = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rdIsCheckCode"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control26(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' "Yes" option, value "0", preselected, for allowing visitors to view results.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    ''' <summary>
    ''' "No" option, value "1", for allowing visitors to view results.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "1"
        item.Text = "否"
        Return item
    End Function

    ''' <summary>
    ''' Adds the view-statistics options in yes-then-no order.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control29(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control30()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control31()
        __ctrl.Add(secondItem)
    End Sub

    ''' <summary>
    ''' Creates the radio list that controls whether vote results may be viewed, stored in
    ''' rdIsAllowViewStatistics.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrdIsAllowViewStatistics() As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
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
    ''' Creates the description box as a 300 by 75 pixel multi-line text area. It has no validator,
    ''' so it may be left empty.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDescrible() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtDescrible = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtDescrible"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Height = New Unit(75.0, UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the submit button, stored in btnOk. Client validation is turned on for this button
    ''' only, so the summary1 checks apply before it posts back.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As Tordevik.Control.Button
        Dim ctrl As Tordevik.Control.Button = New Tordevik.Control.Button()
        btnOk = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnOk"
        ctrl.EnableClientValidate = True
        ctrl.Text = "提 交"
        ' Removing the handler before adding it keeps btnOk_Click attached at most once on this
        ' control.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnOk_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnOk_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the back button. It leaves EnableClientValidate unset and wires btnBack_Click the
    ''' same remove-then-add way.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Tordevik.Control.Button
        Dim ctrl As Tordevik.Control.Button = New Tordevik.Control.Button()
        btnBack = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnBack"
        ctrl.Text = "返 回"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the ValidatorSummary whose ID "summary1" every ValidatorContainer names as its
    ''' ContainerId.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlsummary1() As ValidatorSummary
        Dim ctrl As ValidatorSummary = New ValidatorSummary()
        summary1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "summary1"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the "content" placeholder. The order of the AddParsedSubObject calls fixes each
    ''' control's index in the Controls collection: title box 0, title tip 1, title validator 2, and
    ''' so on, through the back button at 35 and summary1 at 36.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim titleBox As TextBox = __BuildControltxtSurveyTitle()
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
        Dim describleBox As TextBox = __BuildControltxtDescrible()
        parser.AddParsedSubObject(describleBox)
        Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        Dim summary As ValidatorSummary = __BuildControlsummary1()
        parser.AddParsedSubObject(summary)
        ' Replaces the default child rendering with __RenderContent2, so the HTML around the
        ' controls comes from that method and not from literal child controls.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent2))
    End Sub

    ''' <summary>
    ''' Writes the content placeholder by interleaving table markup, slices of the string resource
    ''' and the child controls, fetched by fixed index. For example, index 21 is rbIsEnable because
    ''' three groups of three come after the title group (indices 12 to 20) before it.
    ''' </summary>
    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' Copies a slice of the bound string resource, given by offset and length, to the output.
        ' Shifting these numbers without matching the resource would output the wrong markup.
        MyBase.WriteUTF8ResourceString(__w, 250828, 306, False)
        ' Indices 0, 1 and 2 are the title box, its tip span and its validator container, in the
        ' order __BuildControlContent2 added them.
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    开始日期" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    结束日期" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "             <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                   调查模板" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(9).RenderControl(__w)
        ' Writes a clickable image after the template box that calls selectTemplateFile(). The
        ' other path rows use selectTempleFile3, 1 and 2.
        __w.Write(vbCrLf & "                    <img alt=""选择模板路径"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTemplateFile()"" />" & vbCrLf & "                    ")
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(11).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "             <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100"">" & vbCrLf & "                    调查结果模板" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbCrLf & "                    <img alt=""选择模板路径"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTempleFile3()"" />" & vbCrLf & "                    ")
        parameterContainer.Controls(13).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(14).RenderControl(__w)
        ' A resource slice follows the result template validator, and then the box's ClientID is
        ' written into the page text. The ID is read at render time because it depends on the
        ' naming container.
        MyBase.WriteUTF8ResourceString(__w, 251134, 324, False)
        __w.Write(txtResultTemplate.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 251458, 300, False)
        parameterContainer.Controls(15).RenderControl(__w)
        __w.Write(vbCrLf & "                    <img alt=""选择模板路径"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTempleFile1()"" />" & vbCrLf & "                    ")
        parameterContainer.Controls(16).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(17).RenderControl(__w)
        ' Same pattern for the success template: a resource slice, its ClientID, then another
        ' slice leading into control 18.
        MyBase.WriteUTF8ResourceString(__w, 251758, 326, False)
        __w.Write(txtFormSucessSchema.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 252084, 304, False)
        parameterContainer.Controls(18).RenderControl(__w)
        __w.Write(vbCrLf & "                    <img alt=""选择模板路径"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTempleFile2()"" />" & vbCrLf & "                    ")
        parameterContainer.Controls(19).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(20).RenderControl(__w)
        ' Same pattern for the failure template, with its ClientID placed between two resource
        ' slices.
        MyBase.WriteUTF8ResourceString(__w, 252388, 326, False)
        __w.Write(txtFormFaultSchema.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 252714, 300, False)
        parameterContainer.Controls(21).RenderControl(__w)
        ' Index 21, written just before this row, is the enable radio list. This literal starts
        ' the repeat-count row that holds indices 22 to 24.
        __w.Write(vbCrLf & "                     " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    同一IP重复投票次数" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(22).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(23).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(24).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    同一IP重复投票时间限制(分钟)" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                  ")
        parameterContainer.Controls(25).RenderControl(__w)
        __w.Write(vbCrLf & "                  ")
        parameterContainer.Controls(26).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(27).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    锁定IP                 </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Index 28 is the locked-IP box. Controls 29 (require-login list) and 30 (role list)
        ' follow, each after a resource slice.
        parameterContainer.Controls(28).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 253014, 392, False)
        parameterContainer.Controls(29).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 253406, 272, False)
        parameterContainer.Controls(30).RenderControl(__w)
        __w.Write(vbCrLf & "                      " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    是否开启验证码             </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Index 31 is the verification-code list and index 32 below is the view-results list, each
        ' in its own table row.
        parameterContainer.Controls(31).RenderControl(__w)
        __w.Write(vbCrLf & "                     " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    是否允许查看投票结果" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(32).RenderControl(__w)
        __w.Write(vbCrLf & "                   " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    说明                 </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(33).RenderControl(__w)
        __w.Write(vbCrLf & "                 " & vbCrLf & "                 " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        ' Indices 34 and 35 are the submit and back buttons, separated by a non-breaking space
        ' inside the submitWrap div.
        parameterContainer.Controls(34).RenderControl(__w)
        __w.Write(vbCrLf & "            &nbsp;" & vbCrLf & "            ")
        parameterContainer.Controls(35).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        ' Index 36, summary1, is written after the closing divs, so validation messages appear
        ' below the form.
        parameterContainer.Controls(36).RenderControl(__w)
        ' Last resource slice, then txtTemplate's ClientID. The closing literal continues that
        ' script text so that the value of the element with that client ID is set to values, and
        ' then closes the script block.
        MyBase.WriteUTF8ResourceString(__w, 253678, 270, False)
        __w.Write(txtTemplate.ClientID)
        __w.Write(""").value = values;" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf)
    End Sub

    ''' <summary>
    ''' Sets the master page and title on the page, then registers builders for the "navigator" and
    ''' "content" placeholders. Those names must match the placeholders in form.master.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_survey_surveyadd_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        ' Runs culture setup before the content templates are added.
        Me.InitializeCulture()
        ' The template builders only store the build methods here. The controls are created when
        ' the master page instantiates each template.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        ' The two line-break literals are the page's only direct children besides the content
        ' templates.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' Calls the base first, then binds the shared string resource at offset 0, builds the tree,
    ''' and finally adds the file dependencies. The resource must be bound before rendering, because
    ''' __RenderContent2 reads slices from it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    ''' <summary>
    ''' Returns a constant, so every instance of this page type reports the same value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 107465648
    End Function

    ''' <summary>
    ''' Passes the request straight to the base page, which runs the full page lifecycle, including
    ''' FrameworkInitialize and rendering.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
