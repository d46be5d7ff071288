' Builds and renders the administration page that edits one field of a custom form, filling the
' master page's breadcrumb region and its edit form region. FrameworkInitialize points the page at
' the shared string resource, then __BuildControlTree registers two content templates. When the
' master page instantiates them, __BuildControlContent1 and __BuildControlContent2 create each
' control through its own __BuildControl function, store most of them in inherited fields and add
' them to the container in a set order. Each container then hands rendering to __RenderContent1 or
' __RenderContent2, which interleave static markup, given as inline strings or resource slices,
' with children fetched by index. Validator containers all report to the summary control sumMenu,
' and client script written during rendering reacts to the data type and control type dropdowns.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Tordevik.Web.Manage

Namespace Global.ASP
''' <summary>
''' Page for editing one field of a custom form. The control fields, such as txtFieldLabel, and the
''' click handlers come from the base class. This class builds the control tree, writes the markup
''' around it and serves the request with session state available.
''' </summary>
Public Class admin_personalizedform_itemedit_aspx
    Inherits PersonalizedForm.itemedit
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' These fields are filled by a constructor that finds __initialized False, then reused by
    ''' every later instance of the page.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the page's string resource as ReadStringResource returned it. Every instance passes it
    ''' to SetStringResourcePointer, and every offset and length pair used in rendering indexes into
    ''' it, so those pairs hold only for this exact resource.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' The wrapped form of the four dependency paths. GetWrappedFileDependencies builds it once in
    ''' the constructor, and FrameworkInitialize attaches it to each new instance.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        ' The app-relative path is set on every instance, not only the first, because it is
        ' per-object state. Relative paths such as the master page file "../form.master" resolve
        ' against this page's folder.
        Me.AppRelativeVirtualPath = "~/admin/PersonalizedForm/itemedit.aspx"
        ' Shared fields live once per application domain, so the resource read and the path
        ' wrapping happen on the first construction rather than on every request.
        If Not __initialized Then
            ' The resource has to be loaded here before any rendering. FrameworkInitialize hands
            ' __stringResource to SetStringResourcePointer on every request, and both render
            ' methods read slices out of it.
            __stringResource = Me.ReadStringResource()
            ' Dim dependencies(3) declares upper bound 3, so there are four slots, 0 to 3. Adding
            ' a file means raising the bound as well.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/PersonalizedForm/itemedit.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' The list holds this page, its two master pages and the footer user control. All four
            ' are registered as file dependencies of the page.
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            ' The flag is raised after both shared fields are assigned. If reading the resource
            ' throws, the flag stays False.
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' A typed shortcut to the profile of the current request. It reads Context on every access, so
    ''' it only has a value while a request is being served.
    ''' </summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            ' This cast assumes the context profile is a DefaultProfile. Any other profile type
            ' throws InvalidCastException here.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returns the HttpApplication that is handling the current request. Like Profile, it goes
    ''' through Context on each access instead of caching the object.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlshowSchemaName() As HtmlGenericControl
        ' A plain HTML span. HTML controls take no skin, so unlike the web controls further down
        ' there is no ApplyStyleSheetSkin call.
        Dim ctrl As New HtmlGenericControl("span")
        ' The inherited field and the control tree refer to the same object. Code elsewhere in the
        ' class hierarchy reaches the span through the field, and rendering reaches it as a child
        ' of the breadcrumb container.
        Me.showSchemaName = ctrl
        ' The control is built inside a content template rather than directly under the page, so
        ' TemplateControl is pointed back at this page explicitly.
        ctrl.TemplateControl = Me
        ctrl.ID = "showSchemaName"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        ' This runs when the master page instantiates the "navigator" template, and __ctrl is the
        ' container for that placeholder's content.
        Dim schemaName As HtmlGenericControl = Me.__BuildControlshowSchemaName()
        ' AddParsedSubObject on the IParserAccessor interface is the framework's route for adding
        ' a parsed child. For an ordinary container it appends to Controls.
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(schemaName)
        ' Once a render delegate is set, the container's markup comes from __RenderContent1. Child
        ' controls appear only where that method renders them.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
    End Sub

    ''' <summary>
    ''' Writes the breadcrumb in one pass: home, a link to schemalist.aspx, a link back to
    ''' itemlist.aspx for the current schema, the schema name span, then the last crumb. Because
    ''' text and child are interleaved here, the span appears exactly between the arrows.
    ''' </summary>
    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' "&gt;" is written already escaped. HtmlTextWriter.Write does no encoding, so every
        ' literal here goes out to the browser exactly as written.
        __w.Write(vbCrLf & "    首页 &gt; <a href=""schemalist.aspx"">" & vbCrLf & "        自定义表单管理</a> &gt; <a href=""itemlist.aspx?schemaId=")
        ' The schemaId value goes into the link back to the field list, with 0 passed as the
        ' fallback argument.
        __w.Write(Me.GetInt("schemaId", 0))
        ' The href's closing quote follows straight after the number. For a schemaId of 7 the link
        ' becomes itemlist.aspx?schemaId=7.
        __w.Write(""">字段管理</a>" & vbCrLf & "    &gt; ")
        ' Controls(0) is showSchemaName, the only child added in __BuildControlContent1.
        parameterContainer.Controls(0).RenderControl(__w)
        ' The final crumb comes after the schema name, and a line break ends the region.
        __w.Write("&gt; 修改字段" & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFieldLabel() As TextBox
        Dim ctrl As New TextBox()
        Me.txtFieldLabel = ctrl
        ctrl.TemplateControl = Me
        ' ApplyStyleSheetSkin runs before ID and Width are assigned. Values set after it therefore
        ' override anything a skin supplies for this control, and every skinned control on the
        ' page follows the same order.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtFieldLabel"
        ' 300 pixels is shared by the label, size, sequence, default value, format and tooltip
        ' boxes and the multi-line box. The URL box, the date-time box and the control dropdown
        ' are narrower.
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFieldLabelTip() As HtmlGenericControl
        ' An empty tip span with a fixed ID. Nothing in this class sets its text or class, and it
        ' is rendered right after the label box.
        Dim ctrl As New HtmlGenericControl("span")
        Me.txtFieldLabelTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtFieldLabelTip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Global.Tordevik.Control.Validator.InputStringClientValidator()
        ' The label check sets bounds 0 and 100 and no pattern. Unlike the size and sequence
        ' checks, it assigns no Regex.
        validator.LowerBound = 0
        validator.UpperBound = 100
        validator.ErrorMessage = "显示名称不能为空。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        ' The label container's Validators collection receives exactly one entry, the string check
        ' built just above. __BuildControlValidatorContainer1 passes the collection in.
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer1"
        ' Every container that sets a width uses 150 pixels. The control-type and option-count
        ' containers set none.
        ctrl.Width = New Unit(150.0R, UnitType.Pixel)
        ' ContainerId must match the ID given in __BuildControlsumMenu. Every validator container
        ' on this page reports to "sumMenu".
        ctrl.ContainerId = "sumMenu"
        ' Nullable = False makes the label required. The size, sequence, width and height
        ' containers leave Nullable unset, and the control and option-count containers set it to
        ' True.
        ctrl.Nullable = False
        ' Description holds the hint text for the label field. Each container carries its own
        ' Description next to its ControlToValidate.
        ctrl.Description = "字段显示名称可以为中文或者英文、数字"
        ' ControlToValidate is matched by ID string. Renaming the text box's ID means changing
        ' this value as well.
        ctrl.ControlToValidate = "txtFieldLabel"
        ' The validators are added last, after ControlToValidate and ContainerId are already set
        ' on the container.
        Me.__BuildControl__control2(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabFieldName() As Label
        Dim ctrl As New Label()
        ' The field name is shown in a Label, not an input box. It has no tip span and no
        ' container, so nothing on this page lets it be edited.
        Me.labFieldName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "labFieldName"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSize() As TextBox
        Dim ctrl As New TextBox()
        Me.txtSize = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSize"
        ' The size box takes no default text, while sequence, option count, width and height all
        ' start with a value.
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSizeTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        Me.txtSizeTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtSizeTip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Global.Tordevik.Control.Validator.InputStringClientValidator()
        validator.LowerBound = 0
        validator.UpperBound = 100
        validator.ErrorMessage = "请输入正确的字段宽度"
        ' Size and sequence use the same pattern, "[0-9]+". Input such as "120" contains digits
        ' and matches, while "abc" has no digit and finds no match.
        validator.Regex = "[0-9]+"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control5()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer3() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer3"
        ctrl.Width = New Unit(150.0R, UnitType.Pixel)
        ' This container has no Nullable line, so the size field keeps whatever default the
        ' container type gives.
        ctrl.ContainerId = "sumMenu"
        ctrl.Description = "数据库中字段所能容纳数据的大小,只能输入数字"
        ctrl.ControlToValidate = "txtSize"
        ' The size check is attached through its own helper, just as the label check is for the
        ' first container.
        Me.__BuildControl__control4(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSequence() As TextBox
        Dim ctrl As New TextBox()
        Me.txtSequence = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSequence"
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ' A new entry starts at sequence 1. Per the container description, a larger number sorts
        ' later.
        ctrl.Text = "1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSequenceTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        Me.txtSequenceTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtSequenceTip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Global.Tordevik.Control.Validator.InputStringClientValidator()
        validator.LowerBound = 0
        validator.UpperBound = 100
        validator.ErrorMessage = "请输入正确的排序序号"
        ' These are the same bounds and digit pattern as the size check, with a message of their
        ' own.
        validator.Regex = "[0-9]+"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control7()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer4() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer4 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer4"
        ctrl.Width = New Unit(150.0R, UnitType.Pixel)
        ctrl.ContainerId = "sumMenu"
        ctrl.Description = "排序字段的标识，数字越大，排序越后,只能输入数字"
        ctrl.ControlToValidate = "txtSequence"
        ' The sequence container is the third and last of the label, size and sequence group. All
        ' three carry a 150-pixel width and the "sumMenu" target.
        Me.__BuildControl__control6(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControloldDataType() As HiddenField
        Dim ctrl As New HiddenField()
        Me.oldDataType = ctrl
        ctrl.TemplateControl = Me
        ' oldDataType is rendered next to the type dropdown as Controls(10), so the previous data
        ' type posts back along with the new choice.
        ctrl.ID = "oldDataType"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As ListItem
        Dim item As New ListItem()
        item.Text = "字符型"
        ' Values 0 to 3 are what the selectDataType script switches on: "1" date, "2" number, "3"
        ' decimal, and everything else takes the default branch. Changing a value here means
        ' changing that switch too.
        item.Value = "0"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As ListItem
        Dim item As New ListItem()
        item.Text = "日期型"
        item.Value = "1"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As ListItem
        Dim item As New ListItem()
        item.Text = "数字型"
        item.Value = "2"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As New ListItem()
        item.Text = "小数型"
        item.Value = "3"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As ListItemCollection)
        Dim textItem As ListItem = Me.__BuildControl__control9()
        __ctrl.Add(textItem)
        Dim dateItem As ListItem = Me.__BuildControl__control10()
        __ctrl.Add(dateItem)
        Dim numberItem As ListItem = Me.__BuildControl__control11()
        __ctrl.Add(numberItem)
        Dim decimalItem As ListItem = Me.__BuildControl__control12()
        __ctrl.Add(decimalItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldropDataType() As DropDownList
        Dim ctrl As New DropDownList()
        ' The type dropdown sits at Controls(11), directly after the hidden oldDataType. Both are
        ' posted together, so the old and new type arrive in the same request.
        Me.dropDataType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dropDataType"
        ' selectDataType is defined in the script written at the start of __RenderContent2. The
        ' list passes itself so the script reads its value.
        CType(ctrl, IAttributeAccessor).SetAttribute("onchange", "selectDataType(this)")
        Me.__BuildControl__control8(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtDefaultValue() As TextBox
        Dim ctrl As New TextBox()
        ' selectDataType writes into this box through its ClientID whenever the data type changes.
        ' For example, picking the number type sets it to "0" and picking decimal sets it to
        ' "0.0".
        Me.txtDefaultValue = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtDefaultValue"
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFormat() As TextBox
        Dim ctrl As New TextBox()
        ' The format box sits inside the formatTR row. selectDataType sets it to "yyyy-MM-dd" for
        ' dates and empties it for every other type.
        Me.txtFormat = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtFormat"
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTooltip() As TextBox
        Dim ctrl As New TextBox()
        ' The tooltip box has no validator container and renders between two resource slices as
        ' Controls(14).
        Me.txtTooltip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTooltip"
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As ListItem
        Dim item As New ListItem()
        item.Text = "是否允许修改"
        item.Value = "0"
        ' All three flags start checked, so an untouched field is editable, required and shown in
        ' the list.
        item.Selected = True
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As ListItem
        Dim item As New ListItem()
        item.Text = "是否必填项"
        item.Value = "1"
        item.Selected = True
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As ListItem
        Dim item As New ListItem()
        item.Text = "是否在列表显示"
        item.Value = "2"
        item.Selected = True
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As ListItemCollection)
        Dim editableItem As ListItem = Me.__BuildControl__control14()
        __ctrl.Add(editableItem)
        Dim requiredItem As ListItem = Me.__BuildControl__control15()
        __ctrl.Add(requiredItem)
        Dim listedItem As ListItem = Me.__BuildControl__control16()
        __ctrl.Add(listedItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlcheckFieldProperty() As CheckBoxList
        Dim ctrl As New CheckBoxList()
        Me.checkFieldProperty = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' With Flow layout and three columns, the three flags sit on one line.
        ctrl.RepeatColumns = 3
        ctrl.RepeatLayout = RepeatLayout.Flow
        ctrl.ID = "checkFieldProperty"
        Me.__BuildControl__control13(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As ListItem
        Dim item As New ListItem()
        ' The empty value with Selected = True is the placeholder. No control type is chosen until
        ' the administrator picks one.
        item.Value = ""
        item.Selected = True
        item.Text = "请选择控件"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As ListItem
        Dim item As New ListItem()
        ' Each control item pairs an identifier value with display text. The value, not the text,
        ' is what posts back as the selection and what validateControls sees.
        item.Value = "SingleLineText"
        item.Text = "文本输入框(单行)"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As ListItem
        Dim item As New ListItem()
        item.Value = "MultiLineText"
        item.Text = "文本输入框(多行)"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As ListItem
        Dim item As New ListItem()
        item.Value = "PassWordText"
        item.Text = "密码框"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As ListItem
        Dim item As New ListItem()
        item.Value = "CheckBox"
        item.Text = "复选框"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As ListItem
        Dim item As New ListItem()
        item.Value = "CheckBoxList"
        item.Text = "复选框列表"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As ListItem
        Dim item As New ListItem()
        item.Value = "RadioBoxList"
        item.Text = "单选列表"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As ListItem
        Dim item As New ListItem()
        item.Value = "DropDownList"
        item.Text = "下拉列表"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As ListItem
        Dim item As New ListItem()
        item.Value = "ListBox"
        item.Text = "下拉列表(多选)"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As ListItem
        Dim item As New ListItem()
        item.Value = "DateSelectBox"
        item.Text = "日期控件"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As ListItem
        Dim item As New ListItem()
        item.Value = "TimeSelectBox"
        item.Text = "日期时间控件"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As ListItem
        Dim item As New ListItem()
        item.Value = "EditorControl"
        item.Text = "文本编辑器"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As ListItem
        Dim item As New ListItem()
        item.Value = "UploadFile"
        item.Text = "文件上传控件"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As ListItem
        Dim item As New ListItem()
        item.Value = "UploadSelectFile"
        item.Text = "文件上传选择控件"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As ListItemCollection)
        ' Fourteen items are added in all: the empty placeholder first, then thirteen control
        ' types. With the placeholder marked Selected, it stays chosen on first load.
        Dim emptyItem As ListItem = Me.__BuildControl__control18()
        __ctrl.Add(emptyItem)
        Dim singleLineItem As ListItem = Me.__BuildControl__control19()
        __ctrl.Add(singleLineItem)
        Dim multiLineItem As ListItem = Me.__BuildControl__control20()
        __ctrl.Add(multiLineItem)
        Dim passwordItem As ListItem = Me.__BuildControl__control21()
        __ctrl.Add(passwordItem)
        Dim checkItem As ListItem = Me.__BuildControl__control22()
        __ctrl.Add(checkItem)
        Dim checkListItem As ListItem = Me.__BuildControl__control23()
        __ctrl.Add(checkListItem)
        Dim radioListItem As ListItem = Me.__BuildControl__control24()
        __ctrl.Add(radioListItem)
        Dim dropDownItem As ListItem = Me.__BuildControl__control25()
        __ctrl.Add(dropDownItem)
        Dim listBoxItem As ListItem = Me.__BuildControl__control26()
        __ctrl.Add(listBoxItem)
        Dim dateItem As ListItem = Me.__BuildControl__control27()
        __ctrl.Add(dateItem)
        Dim timeItem As ListItem = Me.__BuildControl__control28()
        __ctrl.Add(timeItem)
        Dim editorItem As ListItem = Me.__BuildControl__control29()
        __ctrl.Add(editorItem)
        Dim uploadItem As ListItem = Me.__BuildControl__control30()
        __ctrl.Add(uploadItem)
        Dim uploadSelectItem As ListItem = Me.__BuildControl__control31()
        __ctrl.Add(uploadSelectItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldplControl() As DropDownList
        Dim ctrl As New DropDownList()
        Me.dplControl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dplControl"
        ' 135 pixels, narrower than the 300-pixel text boxes in the same table.
        ctrl.Width = New Unit(135.0R, UnitType.Pixel)
        ' Changing the control type calls the page script selectControl with no argument.
        ' selectDataType, by contrast, is passed the list itself.
        CType(ctrl, IAttributeAccessor).SetAttribute("onchange", "selectControl()")
        Me.__BuildControl__control17(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldplControlTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        Me.dplControlTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "dplControlTip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As Global.Tordevik.Control.Validator.CustomClientValidator
        Dim validator As New Global.Tordevik.Control.Validator.CustomClientValidator()
        ' ClientFunction names the validateControls script that __RenderContent2 writes right
        ' after the control dropdown. dplControl's ClientID is spliced into that script.
        validator.ClientFunction = "validateControls"
        validator.ErrorMessage = "请选择正确的控件"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control32(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.CustomClientValidator = Me.__BuildControl__control33()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer5ss() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer5ss = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' Set to True here, and likewise on the option-count container. Acceptance of the
        ' dropdown's choice is then left to the custom client function.
        ctrl.Nullable = True
        ctrl.ID = "ValidatorContainer5ss"
        ctrl.Description = "与字段对应的控件"
        ' ControlToValidate finds the dropdown by its server ID, while validateControls finds it
        ' by ClientID. A rename has to be carried to both.
        ctrl.ControlToValidate = "dplControl"
        ctrl.ContainerId = "sumMenu"
        Me.__BuildControl__control32(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBox2() As TextBox
        Dim ctrl As New TextBox()
        ' A plain text box with no width, text or validator. It renders as Controls(19), between
        ' two resource slices after the control-type section.
        Me.TextBox2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBox2"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As ListItem
        Dim item As New ListItem()
        ' Value "0" is the first item and so the default direction, because neither item is marked
        ' Selected.
        item.Value = "0"
        item.Text = "水平"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "垂直"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control34(ByVal __ctrl As ListItemCollection)
        Dim horizontalItem As ListItem = Me.__BuildControl__control35()
        __ctrl.Add(horizontalItem)
        Dim verticalItem As ListItem = Me.__BuildControl__control36()
        __ctrl.Add(verticalItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldplDirectory() As DropDownList
        Dim ctrl As New DropDownList()
        Me.dplDirectory = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dplDirectory"
        ' The direction list has no onchange script, unlike the data type and control type
        ' dropdowns.
        Me.__BuildControl__control34(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtNum() As TextBox
        Dim ctrl As New TextBox()
        Me.txtNum = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtNum"
        ' The option count starts at "0". Its number check lives in ValidatorContainer7, and the
        ' box renders just before btnSet.
        ctrl.Text = "0"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSet() As Button
        ' This is a standard Button, not the custom type used for submit and return, so it carries
        ' no EnableClientValidate setting.
        Dim ctrl As New Button()
        Me.btnSet = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSet"
        ctrl.Text = "设 置"
        ' Removing before adding keeps exactly one subscription of btnSet_Click on this button.
        RemoveHandler ctrl.Click, AddressOf Me.btnSet_Click
        AddHandler ctrl.Click, AddressOf Me.btnSet_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtNumTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        Me.txtNumTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtNumTip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Global.Tordevik.Control.Validator.InputNumberClientValidator()
        ' The number checks for option count, width and height set only an ErrorMessage, with no
        ' bounds or pattern.
        validator.ErrorMessage = "请填写正确的选项数目"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control37(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control38()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer7() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorContainer()
        ' The option-count container is the only one besides the control-type container that sets
        ' Nullable = True, and it has no width.
        Me.ValidatorContainer7 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Nullable = True
        ctrl.ID = "ValidatorContainer7"
        ctrl.Description = "选项数目,只能是数字"
        ctrl.ControlToValidate = "txtNum"
        ctrl.ContainerId = "sumMenu"
        Me.__BuildControl__control37(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control39(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' The header opens the table that the footer closes, and each item adds its rows inside
        ' it. The three templates must change together or the table markup breaks.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <table cellpadding=""0"" cellspacing=""0"" width=""99%"" border=""0"" align=""center"" class=""tab1"">" & vbCrLf & "                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As TextBox
        Dim ctrl As New TextBox()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' Every repeater item gets its own txtValue and txtTitle. Each RepeaterItem is a naming
        ' container, so the rendered ids differ per row. These boxes are not stored in page
        ' fields.
        ctrl.ID = "txtValue"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As TextBox
        ' The second per-row box. Like txtValue, it is created fresh for every repeater item and
        ' held only in that item's Controls, so any lookup by "txtTitle" has to go through the
        ' RepeaterItem.
        Dim ctrl As New TextBox()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTitle"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control40(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' Static markup comes from the page string resource as slices given by offset and length.
        ' The slices are consecutive: 268903 + 273 = 269176, which is where the next slice starts.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(268903, 273, False))
        Dim valueBox As TextBox = Me.__BuildControl__control41()
        parser.AddParsedSubObject(valueBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(269176, 337, False))
        Dim titleBox As TextBox = Me.__BuildControl__control42()
        parser.AddParsedSubObject(titleBox)
        ' Each row ends with an inline literal rather than a slice: a hint span for the title,
        ' then the closing cell and row tags.
        parser.AddParsedSubObject(New LiteralControl("<span id=""txtTitleTip"" class=""msgNone"">选项显示名称</span>" & vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control43(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' Closes the table that the header template opens, after the last item block.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </table>" & vbCrLf & "                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrowsList() As Repeater
        Dim ctrl As New Repeater()
        Me.rowsList = ctrl
        ctrl.TemplateControl = Me
        ' Each template wraps one build method in a CompiledTemplateBuilder. The Repeater builds
        ' the header once, the item once per data item and the footer once, so three data items
        ' give the header, three row blocks and the footer.
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control39))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control40))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control43))
        ' The repeater has no ApplyStyleSheetSkin call and no DataSource here. Its items exist
        ' only once it is bound or restored from view state.
        ctrl.ID = "rowsList"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtWidth() As TextBox
        Dim ctrl As New TextBox()
        Me.txtWidth = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtWidth"
        ' Width and height both start at "0". Each renders followed by the text "px", so the box
        ' itself holds a bare number such as 150.
        ctrl.Text = "0"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtWidthTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        Me.txtWidthTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtWidthTip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Global.Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "请填写正确的宽度"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control44(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control45()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer8() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer8 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer8"
        ctrl.Description = "宽度,只能是数字"
        ctrl.ControlToValidate = "txtWidth"
        ctrl.ContainerId = "sumMenu"
        Me.__BuildControl__control44(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtHeight() As TextBox
        Dim ctrl As New TextBox()
        Me.txtHeight = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtHeight"
        ctrl.Text = "0"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtHeightTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        Me.txtHeightTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtHeightTip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Global.Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "请填写正确的高度"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control46(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control47()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer9() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer9 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer9"
        ctrl.Description = "高度,只能是数字"
        ctrl.ControlToValidate = "txtHeight"
        ctrl.ContainerId = "sumMenu"
        Me.__BuildControl__control46(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtUrl() As TextBox
        Dim ctrl As New TextBox()
        Me.txtUrl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtUrl"
        ' The URL box is 200 pixels wide and renders as Controls(32) inside the fileUrl row, which
        ' starts hidden.
        ctrl.Width = New Unit(200.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtMultiLine() As TextBox
        Dim ctrl As New TextBox()
        Me.txtMultiLine = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtMultiLine"
        ' MultiLine renders the box as a textarea, here sized 300 by 70 pixels.
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Height = New Unit(70.0R, UnitType.Pixel)
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtDateDefaultValue() As TextBox
        Dim ctrl As New TextBox()
        Me.txtDateDefaultValue = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtDateDefaultValue"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Wdate")
        ' The Wdate class and the onFocus call hand this box to the WdatePicker script, which the
        ' page must load. No dateFmt is passed here, unlike the date-time box, whose call adds
        ' one.
        CType(ctrl, IAttributeAccessor).SetAttribute("onFocus", "WdatePicker({isShowClear:false,readOnly:true})")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTimeDefautValue() As TextBox
        Dim ctrl As New TextBox()
        Me.txtTimeDefautValue = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTimeDefautValue"
        ctrl.Width = New Unit(170.0R, UnitType.Pixel)
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Wdate")
        ' dateFmt adds hours, minutes and seconds to the date. readOnly keeps the value coming
        ' from the picker rather than from typing.
        CType(ctrl, IAttributeAccessor).SetAttribute("onFocus", "WdatePicker({isShowClear:false,readOnly:true,dateFmt:'yyyy-MM-dd HH:mm:ss'})")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPwd() As TextBox
        Dim ctrl As New TextBox()
        Me.txtPwd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPwd"
        ' In Password mode the TextBox does not write its Text back into the rendered input. A
        ' value set on the server is therefore not shown again after a round trip.
        ctrl.TextMode = TextBoxMode.Password
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtChkTitle() As TextBox
        Dim ctrl As New TextBox()
        Me.txtChkTitle = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtChkTitle"
        ' The check title, check value and single checkbox render in order as Controls(37) to
        ' (39), each followed by a resource slice except the checkbox, which is followed by inline
        ' text.
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtChkValue() As TextBox
        Dim ctrl As New TextBox()
        Me.txtChkValue = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtChkValue"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlcheckBox() As CheckBox
        Dim ctrl As New CheckBox()
        Me.checkBox = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "checkBox"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Global.Tordevik.Control.Button
        ' Built from the custom Button type, which has the EnableClientValidate switch the
        ' standard Button lacks.
        Dim ctrl As New Global.Tordevik.Control.Button()
        Me.btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ' Submit runs client validation across the containers. The return button has it off, so
        ' invalid input does not block leaving the page.
        ctrl.EnableClientValidate = True
        ctrl.Text = "提 交"
        RemoveHandler ctrl.Click, AddressOf Me.btnSave_Click1
        AddHandler ctrl.Click, AddressOf Me.btnSave_Click1
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnReturn() As Global.Tordevik.Control.Button
        Dim ctrl As New Global.Tordevik.Control.Button()
        Me.btnReturn = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnReturn"
        ' With client validation off, pressing return still posts back even when the form's
        ' containers report errors.
        ctrl.EnableClientValidate = False
        ctrl.Text = "返 回"
        RemoveHandler ctrl.Click, AddressOf Me.btnReturn_Click
        AddHandler ctrl.Click, AddressOf Me.btnReturn_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsumMenu() As Global.Tordevik.Control.Validator.ValidatorSummary
        Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorSummary()
        ' sumMenu is the last child built. The containers can name it before it exists because
        ' they refer to it only by the string "sumMenu".
        Me.sumMenu = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "sumMenu"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        ' The order of these AddParsedSubObject calls fixes the child indexes that
        ' __RenderContent2 reads. Inserting, removing or moving one shifts every later
        ' Controls(n). For example, txtDefaultValue is Controls(12), dplControl is Controls(16)
        ' and sumMenu is Controls(42).
        Dim fieldLabel As TextBox = Me.__BuildControltxtFieldLabel()
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(fieldLabel)
        Dim fieldLabelTip As HtmlGenericControl = Me.__BuildControltxtFieldLabelTip()
        parser.AddParsedSubObject(fieldLabelTip)
        Dim labelValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer1()
        parser.AddParsedSubObject(labelValidator)
        Dim fieldName As Label = Me.__BuildControllabFieldName()
        parser.AddParsedSubObject(fieldName)
        Dim fieldSize As TextBox = Me.__BuildControltxtSize()
        parser.AddParsedSubObject(fieldSize)
        Dim sizeTip As HtmlGenericControl = Me.__BuildControltxtSizeTip()
        parser.AddParsedSubObject(sizeTip)
        Dim sizeValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer3()
        parser.AddParsedSubObject(sizeValidator)
        Dim sequence As TextBox = Me.__BuildControltxtSequence()
        parser.AddParsedSubObject(sequence)
        Dim sequenceTip As HtmlGenericControl = Me.__BuildControltxtSequenceTip()
        parser.AddParsedSubObject(sequenceTip)
        Dim sequenceValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer4()
        parser.AddParsedSubObject(sequenceValidator)
        ' The hidden field goes in just ahead of the type dropdown, so they land at indexes 10 and
        ' 11 and render in that order.
        Dim previousType As HiddenField = Me.__BuildControloldDataType()
        parser.AddParsedSubObject(previousType)
        Dim dataTypeList As DropDownList = Me.__BuildControldropDataType()
        parser.AddParsedSubObject(dataTypeList)
        Dim defaultValue As TextBox = Me.__BuildControltxtDefaultValue()
        parser.AddParsedSubObject(defaultValue)
        Dim formatBox As TextBox = Me.__BuildControltxtFormat()
        parser.AddParsedSubObject(formatBox)
        Dim tooltipBox As TextBox = Me.__BuildControltxtTooltip()
        parser.AddParsedSubObject(tooltipBox)
        Dim fieldProperties As CheckBoxList = Me.__BuildControlcheckFieldProperty()
        parser.AddParsedSubObject(fieldProperties)
        Dim controlList As DropDownList = Me.__BuildControldplControl()
        parser.AddParsedSubObject(controlList)
        Dim controlTip As HtmlGenericControl = Me.__BuildControldplControlTip()
        parser.AddParsedSubObject(controlTip)
        Dim controlValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer5ss()
        parser.AddParsedSubObject(controlValidator)
        Dim extraText As TextBox = Me.__BuildControlTextBox2()
        parser.AddParsedSubObject(extraText)
        Dim directionList As DropDownList = Me.__BuildControldplDirectory()
        parser.AddParsedSubObject(directionList)
        Dim optionCount As TextBox = Me.__BuildControltxtNum()
        parser.AddParsedSubObject(optionCount)
        Dim setButton As Button = Me.__BuildControlbtnSet()
        parser.AddParsedSubObject(setButton)
        Dim optionCountTip As HtmlGenericControl = Me.__BuildControltxtNumTip()
        parser.AddParsedSubObject(optionCountTip)
        Dim optionCountValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer7()
        parser.AddParsedSubObject(optionCountValidator)
        ' rowsList lands at index 25 and is rendered inside the hidden dataRows row, between the
        ' option-count group and the width row.
        Dim optionRows As Repeater = Me.__BuildControlrowsList()
        parser.AddParsedSubObject(optionRows)
        Dim widthBox As TextBox = Me.__BuildControltxtWidth()
        parser.AddParsedSubObject(widthBox)
        Dim widthTip As HtmlGenericControl = Me.__BuildControltxtWidthTip()
        parser.AddParsedSubObject(widthTip)
        Dim widthValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer8()
        parser.AddParsedSubObject(widthValidator)
        Dim heightBox As TextBox = Me.__BuildControltxtHeight()
        parser.AddParsedSubObject(heightBox)
        Dim heightTip As HtmlGenericControl = Me.__BuildControltxtHeightTip()
        parser.AddParsedSubObject(heightTip)
        Dim heightValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer9()
        parser.AddParsedSubObject(heightValidator)
        Dim urlBox As TextBox = Me.__BuildControltxtUrl()
        parser.AddParsedSubObject(urlBox)
        Dim multiLineBox As TextBox = Me.__BuildControltxtMultiLine()
        parser.AddParsedSubObject(multiLineBox)
        Dim dateDefault As TextBox = Me.__BuildControltxtDateDefaultValue()
        parser.AddParsedSubObject(dateDefault)
        Dim timeDefault As TextBox = Me.__BuildControltxtTimeDefautValue()
        parser.AddParsedSubObject(timeDefault)
        Dim passwordBox As TextBox = Me.__BuildControltxtPwd()
        parser.AddParsedSubObject(passwordBox)
        Dim checkTitle As TextBox = Me.__BuildControltxtChkTitle()
        parser.AddParsedSubObject(checkTitle)
        Dim checkValue As TextBox = Me.__BuildControltxtChkValue()
        parser.AddParsedSubObject(checkValue)
        Dim singleCheck As CheckBox = Me.__BuildControlcheckBox()
        parser.AddParsedSubObject(singleCheck)
        ' The two buttons land at indexes 40 and 41 and render together inside the submitWrap div.
        Dim saveButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        Dim returnButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnReturn()
        parser.AddParsedSubObject(returnButton)
        Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsumMenu()
        parser.AddParsedSubObject(summary)
        ' From here on, __RenderContent2 decides where each child appears, by index.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent2))
    End Sub

    ''' <summary>
    ''' Writes the whole edit form: the selectDataType script, the field table with each child
    ''' fetched by index, the submit area and the summary, then the trailing slices. Static text
    ''' comes either inline or as resource slices, and the slices form one unbroken run from 269513
    ''' onward.
    ''' </summary>
    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' The script uses the ClientID of txtDefaultValue and txtFormat because inside the master
        ' page's content region the rendered id differs from the server ID.
        __w.Write(vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        function selectDataType(obj) {" & vbCrLf & "            switch (obj.value) {" & vbCrLf & "                case ""1"":" & vbCrLf & "                    $get(""formatTR"").style.display = """";" & vbCrLf & "                    $get(""")
        ' $get is the ASP.NET AJAX lookup by element id, so the page must load that client library
        ' before the dropdown's onchange can run.
        __w.Write(Me.txtDefaultValue.ClientID)
        __w.Write(""").value = """";" & vbCrLf & "                    $get(""")
        __w.Write(Me.txtFormat.ClientID)
        ' Choosing date clears the default, shows formatTR and fills the format with yyyy-MM-dd.
        ' Number sets the default to 0 and hides the format row. Decimal sets 0.0 and shows the
        ' row. Any other value hides it and clears the default.
        __w.Write(""").value = ""yyyy-MM-dd"";" & vbCrLf & "                    break;" & vbCrLf & "                case ""2"":" & vbCrLf & "                    $get(""formatTR"").style.display = ""none"";" & vbCrLf & "                    $get(""")
        __w.Write(Me.txtDefaultValue.ClientID)
        __w.Write(""").value = ""0"";" & vbCrLf & "                    $get(""")
        __w.Write(Me.txtFormat.ClientID)
        __w.Write(""").value = """";" & vbCrLf & "                    break;" & vbCrLf & "                case ""3"":" & vbCrLf & "                    $get(""formatTR"").style.display = """";" & vbCrLf & "                    $get(""")
        __w.Write(Me.txtDefaultValue.ClientID)
        __w.Write(""").value = ""0.0"";" & vbCrLf & "                    $get(""")
        __w.Write(Me.txtFormat.ClientID)
        __w.Write(""").value = """";" & vbCrLf & "                    break;" & vbCrLf & "                default:" & vbCrLf & "                    $get(""formatTR"").style.display = ""none"";" & vbCrLf & "                    $get(""")
        __w.Write(Me.txtDefaultValue.ClientID)
        __w.Write(""").value = """";" & vbCrLf & "                    $get(""")
        __w.Write(Me.txtFormat.ClientID)
        ' This slice starts at 269513, exactly where the item template's last slice ended (269176
        ' + 337). 269513 + 390 = 269903 is the start of the next one.
        Me.WriteUTF8ResourceString(__w, 269513, 390, False)
        ' Controls(0) to (2) are the label box, its tip span and its validator container.
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        ' Every row after the label row has the same shape: a right-aligned caption cell, then a
        ' cell holding the input, its tip span and its container, where these exist.
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100"">" & vbCrLf & "                    字段名称" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Controls(3) is the field-name label. It sits alone in its row, with no tip or container.
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100"">" & vbCrLf & "                    字段大小" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Controls(4) to (6) are the size box, its tip and its container.
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100"">" & vbCrLf & "                    字段排序" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Controls(7) to (9) are the sequence box, its tip and its container.
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(9).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100"">" & vbCrLf & "                    数据类型" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Controls(10) is the hidden previous type and Controls(11) the type dropdown whose
        ' onchange calls selectDataType.
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(11).RenderControl(__w)
        __w.Write(vbCrLf & "                  " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100"">" & vbCrLf & "                    默认值" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Controls(12) is the default value box that selectDataType writes into.
        parameterContainer.Controls(12).RenderControl(__w)
        ' 269903 = 269513 + 390, so this slice follows straight on from the previous one.
        ' Controls(13) to (15) are the format box, the tooltip box and the property checkboxes.
        Me.WriteUTF8ResourceString(__w, 269903, 407, False)
        parameterContainer.Controls(13).RenderControl(__w)
        ' 270310 = 269903 + 407 and 270663 = 270310 + 353, so each slice picks up exactly where
        ' the last one ended.
        Me.WriteUTF8ResourceString(__w, 270310, 353, False)
        parameterContainer.Controls(14).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 270663, 304, False)
        parameterContainer.Controls(15).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    字段控件" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Controls(16) to (18) are the control dropdown, its tip and its container.
        ' validateControls is written just after them.
        parameterContainer.Controls(16).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(17).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(18).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "                    <script type=""text/javascript"">" & vbCrLf & "                        function validateControls() {" & vbCrLf & "                            var control = $get(""")
        ' The dropdown's rendered id is inserted here so validateControls reads the live control
        ' list rather than a guessed id.
        __w.Write(Me.dplControl.ClientID)
        ' This slice starts at 270967 = 270663 + 304 and continues the script after the spliced
        ' dropdown id. The run goes on through 271540 and 271900, around Controls(19) and (20).
        Me.WriteUTF8ResourceString(__w, 270967, 573, False)
        parameterContainer.Controls(19).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 271540, 360, False)
        parameterContainer.Controls(20).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 271900, 347, False)
        ' Controls(21) to (24) are the option-count box, btnSet, its tip and its container,
        ' separated only by line breaks.
        parameterContainer.Controls(21).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(22).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(23).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(24).RenderControl(__w)
        ' dataRows holds the option repeater and starts hidden with display: none.
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""dataRows"" style=""display: none"">" & vbCrLf & "                <td colspan=""3"">" & vbCrLf & "                    ")
        parameterContainer.Controls(25).RenderControl(__w)
        ' The width and height rows start hidden, as do fileUrl and dataRows. Controls(26) to (31)
        ' are the width and height boxes with their tips and containers.
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""widthTD"" style=""display: none"">" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    宽度" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(26).RenderControl(__w)
        ' The unit is written as text after the box, so the width renders as, say, "150" followed
        ' by "px".
        __w.Write("px ")
        parameterContainer.Controls(27).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(28).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""heightTD"" style=""display: none"">" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    高度" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(29).RenderControl(__w)
        __w.Write("px ")
        parameterContainer.Controls(30).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(31).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""fileUrl"" style=""display: none"">" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    默认值" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Controls(32) is the URL box. From here, slices of length 348, 345, 336, 336, 332, 335
        ' and 342 alternate with Controls(33) to (39): the multi-line, date, date-time, password,
        ' check title, check value and checkbox controls.
        parameterContainer.Controls(32).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 272247, 348, False)
        parameterContainer.Controls(33).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 272595, 345, False)
        parameterContainer.Controls(34).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 272940, 336, False)
        parameterContainer.Controls(35).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 273276, 336, False)
        parameterContainer.Controls(36).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 273612, 332, False)
        parameterContainer.Controls(37).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 273944, 335, False)
        parameterContainer.Controls(38).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 274279, 342, False)
        parameterContainer.Controls(39).RenderControl(__w)
        ' The field table closes after Controls(39), and the submit area begins.
        __w.Write("<span id=""Span14"" class=""msgNone""> 选项默认值</span>" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        ' Controls(40) is submit and Controls(41) is return, in the order they were added.
        parameterContainer.Controls(40).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(41).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        ' Controls(42) is sumMenu, the summary that every ValidatorContainer points to through
        ' ContainerId.
        parameterContainer.Controls(42).RenderControl(__w)
        ' 274621 = 274279 + 342, continuing the run. The dropdown's ClientID is spliced between
        ' this slice and the final one.
        Me.WriteUTF8ResourceString(__w, 274621, 1192, False)
        __w.Write(Me.dplControl.ClientID)
        ' The final slice runs from 275813 = 274621 + 1192 to 279211. Its last argument is True
        ' where every other slice passes False; that argument is the framework's flag marking the
        ' text as ASCII only.
        Me.WriteUTF8ResourceString(__w, 275813, 3398, True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_personalizedform_itemedit_aspx)
        ' This path is relative to the page's folder and resolves to ~/admin/form.master, which
        ' appears in the file dependency list.
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        ' The culture hook runs while the tree is being set up, before the content templates are
        ' registered. Any culture it sets is already in force when the master page later
        ' instantiates them.
        Me.InitializeCulture()
        ' The names "navigator" and "content" must match ContentPlaceHolder IDs in the master
        ' page. The first holds the breadcrumb, the second the edit form.
        Me.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        ' The edit form template is registered second. Where each region appears comes from the
        ' master page's placeholders, not from the order of registration.
        Me.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        ' The page itself receives only the two line-break literals. All real content arrives
        ' through the templates that the master page instantiates.
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' At top level a content page may hold only Content regions and whitespace, so only line
        ' breaks are added here.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base initialization runs first. The resource pointer, the control tree and the
        ' dependencies follow in that order.
        MyBase.FrameworkInitialize()
        ' The resource pointer must be set before the tree is built. The item template and both
        ' render methods read their static markup from it by offset and length.
        Me.SetStringResourcePointer(__stringResource, 0)
        ' __BuildControlTree receives Me, the same page whose template methods it registers.
        Me.__BuildControlTree(Me)
        ' The four paths gathered once in the constructor are attached to this instance only after
        ' its tree exists.
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' A constant, so every instance reports the same type hash. The framework uses it to tie
        ' posted view state to this page type.
        Return 188812271
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Only forwards to the base. Page.ProcessRequest runs the whole page life cycle, and
        ' FrameworkInitialize is where the control tree gets built.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
