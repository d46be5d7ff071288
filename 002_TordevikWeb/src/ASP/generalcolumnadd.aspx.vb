' Builds the admin form for adding a column. The constructor reads the markup string resource and
' the list of files the page depends on, once per process, and keeps both in shared fields.
' FrameworkInitialize points the page at that resource and builds the control tree. The tree fills
' the master page's "navigator" and "content" placeholders through two builder methods. Each
' builder adds its child controls in a fixed order and hands rendering to a matching render
' method. That render method writes resource chunks, inline script that embeds client IDs, and
' each child by its index. The validator containers report to one summary, and the two buttons
' call handlers on the base class.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Tordevik.Control.Validator

Namespace Global.ASP
''' <summary>
''' Page class for admin/Column/generalcolumnadd.aspx. It builds the form's control tree over
''' generalcolumnadd, whose btnOk_Click and btnBack_Click handle the two buttons.
''' IRequiresSessionState makes ASP.NET load session state before the request runs.
''' </summary>
Public Class admin_column_generalcolumnadd_aspx
    Inherits Global.Tordevik.Web.Manage.Column.generalcolumnadd
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    ''' <summary>
    ''' Shared across all instances. The first construction reads the string resource and the
    ''' dependency list, and later page instances reuse them.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the object returned by ReadStringResource. FrameworkInitialize passes it to
    ''' SetStringResourcePointer, and every WriteUTF8ResourceString call in the render methods reads
    ''' an offset and length from it. Nothing here releases or replaces it after the first
    ''' construction.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Holds the wrapped dependency list built in the constructor. FrameworkInitialize hands the
    ''' same object to AddWrappedFileDependencies for each new page instance, so the list is built
    ''' once rather than per request.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' The base page constructor runs before anything here, so the base class's own setup is
        ' finished before this class sets its path and reads shared resources.
        MyBase.New()
        ' Relative URLs in this class are resolved against the folder of this path,
        ' ~/admin/Column/. "../form.master" and "../service/column.asmx" therefore point one level
        ' up, into ~/admin/. Moving the page to another folder changes what every relative URL
        ' here resolves to.
        Me.AppRelativeVirtualPath = "~/admin/Column/generalcolumnadd.aspx"
        ' Only the first instance in the process finds the flag False and fills the two shared
        ' fields. Every later instance skips the block and reuses what that first run stored.
        If Not __initialized Then
            ' The resource returned here holds the markup pieces that the render methods write by
            ' offset and length, so the page markup does not have to be rebuilt as literal strings
            ' on each request.
            __stringResource = Me.ReadStringResource()
            ' dependencies(3) declares four slots, indexes 0 to 3. The page is tied to its own
            ' markup, both master pages and the footer control, so editing any of them makes
            ' ASP.NET rebuild this page.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Column/generalcolumnadd.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' GetWrappedFileDependencies turns the plain path array into the form that
            ' AddWrappedFileDependencies expects later in FrameworkInitialize. The wrapped object
            ' is kept rather than the raw array.
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            ' The flag is set only after both shared fields have been assigned. An instance that
            ' reads True on the same thread therefore finds both the resource and the dependency
            ' list already stored.
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' CType casts the context's profile to DefaultProfile. If Context.Profile is some other type,
    ''' the cast throws InvalidCastException when this property is read, not when the page is built.
    ''' </summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returns the HttpApplication that is handling the current request, read from the same context
    ''' the page runs under.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ServiceReference
        ' Relative path values like this one are resolved against the page's folder. Changing
        ' AppRelativeVirtualPath would redirect the service lookup as well.
        Dim reference As New ServiceReference()
        ' The path is relative to the page, so it resolves to ~/admin/service/column.asmx. The
        ' same relative base is used by the AJAX validator URL.
        reference.Path = "../service/column.asmx"
        Return reference
    End Function

    ''' <summary>
    ''' Adds the single service reference to the collection passed in, which is the proxy's Services
    ''' collection. A second service would need a second Add in this method.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ServiceReferenceCollection)
        Dim reference As ServiceReference = Me.__BuildControl__control3()
        __ctrl.Add(reference)
    End Sub

    ''' <summary>
    ''' The proxy adds column.asmx to the ScriptManager of the master page, so client script on this
    ''' page can call the service. ASP.NET requires a ScriptManager on the page for a proxy to work.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManagerProxy1() As ScriptManagerProxy
        Dim proxy As New ScriptManagerProxy()
        ' The field is assigned before the proxy is configured. Code that reads
        ' ScriptManagerProxy1 afterwards therefore sees the same instance that is placed in the
        ' "navigator" placeholder.
        ScriptManagerProxy1 = proxy
        ' Setting TemplateControl ties the control to this page, so relative paths it holds are
        ' resolved against the page's folder.
        proxy.TemplateControl = Me
        proxy.ID = "ScriptManagerProxy1"
        ' The services are attached after the ID is set, so the proxy already carries its ID when
        ' the reference is registered.
        Me.__BuildControl__control2(proxy.Services)
        Return proxy
    End Function

    ''' <summary>
    ''' Template method for the "navigator" placeholder. It receives the placeholder's container,
    ''' adds the proxy as its one child, and then has the container render through __RenderContent1.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim proxy As ScriptManagerProxy = Me.__BuildControlScriptManagerProxy1()
        Dim parser As IParserAccessor = __ctrl
        ' AddParsedSubObject appends the proxy to the container's Controls collection. That makes
        ' it Controls(0), the index __RenderContent1 renders by.
        parser.AddParsedSubObject(proxy)
        ' Once a render delegate is set, the container draws itself only by calling
        ' __RenderContent1. Any child that method does not render explicitly never reaches the
        ' output, so the proxy has to be rendered by index there.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
    End Sub

    ''' <summary>
    ''' Writes the head script and the breadcrumb for the "navigator" placeholder. Client IDs are
    ''' written at render time because, under a master page, server IDs get naming-container
    ''' prefixes, so the script cannot use "txtNaviPicture" and the other bare IDs.
    ''' </summary>
    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' The last argument tells the writer whether the chunk is ASCII only. It has to match the
        ' chunk's actual content.
        Me.WriteUTF8ResourceString(__w, 200425, 662, True)
        ' This client ID lands inside a script string that the preceding ASCII chunk opens. The
        ' literal that follows it starts with the closing quote and parenthesis, so the chunk and
        ' the literal must keep matching quotes around the splice.
        __w.Write(txtContentHtmlPagePathRule.ClientID)
        ' The callback name passed to showPathRuleDialog must match the function defined right
        ' after it, which writes the chosen rule into txtContentHtmlPagePathRule.
        __w.Write(""");" & vbCrLf & "            showPathRuleDialog('设置内容页命名规则', 'setContentHtmlPagePathRule', aa, 500, 270);" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function setContentHtmlPagePathRule(result) {" & vbCrLf & "            $get(""")
        ' The same client ID is written a second time. This time it is the $get target inside
        ' setContentHtmlPagePathRule, which stores the chosen rule in the box.
        __w.Write(txtContentHtmlPagePathRule.ClientID)
        ' The chunk starts at 201087, which is 200425 + 662, and runs 266 bytes. Its True flag
        ' marks it as ASCII only.
        Me.WriteUTF8ResourceString(__w, 201087, 266, True)
        ' txtNaviPicture's client ID is spliced between two resource chunks. The surrounding
        ' script reaches the navigation picture box under that ID.
        __w.Write(txtNaviPicture.ClientID)
        ' This 1173-byte chunk carries the False flag because it holds non-ASCII text. It ends
        ' where the list-template script needs txtListHtmlTempletPage's ID.
        Me.WriteUTF8ResourceString(__w, 201353, 1173, False)
        __w.Write(txtListHtmlTempletPage.ClientID)
        ' Each temple_ function receives a chosen template path and copies it into the matching
        ' text box. Renaming a function or its target box breaks any script that calls it by that
        ' name.
        __w.Write(""").value = path;" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function temple_txtListDynamicTempletPage(path) {" & vbCrLf & "            $get(""")
        ' Each temple_ function has the same shape: a literal that closes the previous function
        ' and opens the next one, and then the target box's client ID.
        __w.Write(txtListDynamicTempletPage.ClientID)
        __w.Write(""").value = path;" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function temple_txtContentHtmlTempletPage(path) {" & vbCrLf & "            $get(""")
        __w.Write(txtContentHtmlTempletPage.ClientID)
        __w.Write(""").value = path;" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function temple_txtContentDynamicTempletPagee(path) {" & vbCrLf & "            $get(""")
        __w.Write(txtContentDynamicTempletPage.ClientID)
        ' Closes the last temple_ function and the script element, then writes the breadcrumb. The
        ' breadcrumb links back to columnlist.aspx, which resolves relative to this page's own
        ' folder.
        __w.Write(""").value = path;" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf & "    首页 &gt; <a href=""columnlist.aspx"">栏目管理</a> &gt; 新增栏目" & vbCrLf & "    ")
        ' Controls(0) is ScriptManagerProxy1, the only child added in __BuildControlContent1. It
        ' is rendered after the script block.
        parameterContainer.Controls(0).RenderControl(__w)
        ' A trailing line break after the proxy. The proxy is the last output of the "navigator"
        ' placeholder.
        __w.Write(vbCrLf)
    End Sub

    ''' <summary>
    ''' Every control builder in this class repeats one sequence. It creates the control and stores
    ''' it in the base class's field so the handlers can read the posted value. Then it attaches the
    ''' control to this page, applies the theme skin, sets the ID and finally sets the explicit
    ''' properties. Because the skin is applied first, the explicit values below override whatever
    ''' the skin sets.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnCode() As TextBox
        Dim ctrl As New TextBox()
        txtColumnCode = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtColumnCode"
        ' A fixed 200-pixel width. It is set after ApplyStyleSheetSkin, so a skin width cannot
        ' replace it.
        ctrl.Width = New Unit(200.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnCodeTip() As HtmlGenericControl
        ' The tip is a bare span with no content. It renders right after the input so that
        ' messages can appear beside it.
        Dim ctrl As New HtmlGenericControl("span")
        txtColumnCodeTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtColumnCodeTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' The uniqueness check calls CheckColumnCodeIsExists on the same column.asmx that
    ''' ScriptManagerProxy1 registers. checkbeforeAjaxCall runs before the call and checkfun handles
    ''' the reply, so both functions must exist in the page script under these names.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As AjaxClientValidator
        Dim validator As New AjaxClientValidator()
        ' The URL is the service path registered by ScriptManagerProxy1 followed by the web method
        ' name. Both the path and the method name must change together if the service moves or the
        ' method is renamed.
        validator.Url = "../service/column.asmx/CheckColumnCodeIsExists"
        validator.BeforeAjaxCall = "checkbeforeAjaxCall"
        validator.Callback = "checkfun"
        ' This message is shown when the code is already taken. The client reply is handled by
        ' checkfun, named on the line above.
        validator.ErrorMessage = "栏目编号已被占用"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As AjaxClientValidator = Me.__BuildControl__control5()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Wraps txtColumnCode with the AJAX uniqueness check. It is added as Controls(2), right after
    ''' the code box and its tip span, so its output appears beside the code field.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer3() As ValidatorContainer
        Dim container As New ValidatorContainer()
        ValidatorContainer3 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer3"
        ' The description tells the user that a blank code is filled in automatically. The "自动生成"
        ' checkbox rendered beside the box starts checked and calls systemCode() when clicked.
        container.Description = "如果不填，则系统自动生成专题编号"
        ' ControlToValidate is resolved by ID string, so renaming txtColumnCode means changing
        ' this value too.
        container.ControlToValidate = "txtColumnCode"
        ' Every container posts its errors into the ValidatorSummary whose ID is "summary1".
        ' Renaming that control breaks every container that names it.
        container.ContainerId = "summary1"
        ' The validator collection is filled only after ControlToValidate and ContainerId are set,
        ' so the validators are added to a container that already knows its target and its
        ' summary.
        Me.__BuildControl__control4(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnCName() As TextBox
        Dim ctrl As New TextBox()
        txtColumnCName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtColumnCName"
        ctrl.Width = New Unit(200.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnCNameTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtColumnCNameTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtColumnCNameTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As InputStringClientValidator
        Dim validator As New InputStringClientValidator()
        ' No message is set on this string validator, so it shows no text of its own when it
        ' fails.
        validator.ErrorMessage = ""
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = Me.__BuildControl__control7()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Attaches the string check to txtColumnCName. The same ContainerId, "summary1", sends its
    ''' result to the shared summary.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As ValidatorContainer
        Dim container As New ValidatorContainer()
        ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer1"
        ' Resolved by ID string, like the other containers. Renaming txtColumnCName means changing
        ' this value too.
        container.ControlToValidate = "txtColumnCName"
        container.ContainerId = "summary1"
        Me.__BuildControl__control6(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnAlias() As TextBox
        Dim ctrl As New TextBox()
        txtColumnAlias = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtColumnAlias"
        ctrl.Width = New Unit(200.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblParent() As Literal
        Dim ctrl As New Literal()
        ' A Literal writes only its Text, with no wrapping tag. The parent column name therefore
        ' appears inline inside the row markup around Controls(7).
        lblParent = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblParent"
        Return ctrl
    End Function

    ''' <summary>
    ''' The placeholder keeps an empty value so that "no model chosen" can be told apart from any
    ''' real model value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As ListItem
        Dim item As New ListItem()
        item.Value = ""
        item.Text = "选择栏目模型"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As ListItemCollection)
        Dim item As ListItem = Me.__BuildControl__control9()
        __ctrl.Add(item)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldplModel() As DropDownList
        Dim ctrl As New DropDownList()
        dplModel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dplModel"
        ctrl.Width = New Unit(150.0, UnitType.Pixel)
        ' This builder adds only the placeholder item. Until a model item with a non-empty value
        ' is selected, validateColumnModule sees the empty value.
        Me.__BuildControl__control8(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldplModelTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        dplModelTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "dplModelTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' validateColumnModule is the client function that decides whether a model was chosen. It must
    ''' stay defined under this name in the page script.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As CustomClientValidator
        Dim validator As New CustomClientValidator()
        ' The custom validator runs the named client function. That function is written inline by
        ' __RenderContent2 right after the model list.
        validator.ClientFunction = "validateColumnModule"
        validator.ErrorMessage = "请选择栏目模型"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As CustomClientValidator = Me.__BuildControl__control11()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' The properties here are set in a different order from the other containers, but each is a
    ''' separate assignment. The order of these lines does not change the result.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer4() As ValidatorContainer
        Dim container As New ValidatorContainer()
        ValidatorContainer4 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer4"
        container.ContainerId = "summary1"
        container.Nullable = False
        container.ControlToValidate = "dplModel"
        Me.__BuildControl__control10(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtNaviPicture() As TextBox
        Dim ctrl As New TextBox()
        txtNaviPicture = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtNaviPicture"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtNaviPosition() As TextBox
        Dim ctrl As New TextBox()
        txtNaviPosition = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtNaviPosition"
        ' MultiLine makes the box render as a textarea. The percentage width fills the containing
        ' cell, and the height stays at 50 pixels.
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Width = New Unit(100.0, UnitType.Percentage)
        ctrl.Height = New Unit(50.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtContentPosition() As TextBox
        Dim ctrl As New TextBox()
        txtContentPosition = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtContentPosition"
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Width = New Unit(100.0, UnitType.Percentage)
        ctrl.Height = New Unit(50.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtIntroduction() As TextBox
        Dim ctrl As New TextBox()
        txtIntroduction = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtIntroduction"
        ctrl.TextMode = TextBoxMode.MultiLine
        ' Only this textarea carries the "ckeditor" CSS class and the 300-pixel height. Page
        ' script or styles that look for that class find this one field.
        ctrl.CssClass = "ckeditor"
        ctrl.Width = New Unit(100.0, UnitType.Percentage)
        ctrl.Height = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMetaKeywords() As TextBox
        Dim ctrl As New TextBox()
        txtMetaKeywords = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtMetaKeywords"
        ' Keywords stay on one line, unlike the description box below, which is multi-line.
        ctrl.Width = New Unit(100.0, UnitType.Percentage)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMetaDescription() As TextBox
        Dim ctrl As New TextBox()
        txtMetaDescription = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtMetaDescription"
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Width = New Unit(100.0, UnitType.Percentage)
        ctrl.Height = New Unit(50.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrder() As TextBox
        Dim ctrl As New TextBox()
        txtShowOrder = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtShowOrder"
        ' Starting at "0" lets an untouched form pass the number check on a container that does
        ' not accept a blank value.
        ctrl.Text = "0"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As InputNumberClientValidator
        ' Only a non-number is rejected here, with the message "栏目权重应为数字". The default of "0" on
        ' txtShowOrder passes.
        Dim validator As New InputNumberClientValidator()
        validator.ErrorMessage = "栏目权重应为数字"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputNumberClientValidator = Me.__BuildControl__control13()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' This container sets no TemplateControl, unlike the containers for the code, name and model
    ''' fields. It is placed inside txtShowOrderTip rather than directly in the placeholder.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer7() As ValidatorContainer
        Dim container As New ValidatorContainer()
        ValidatorContainer7 = container
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer7"
        container.ContainerId = "summary1"
        container.Nullable = False
        container.Description = "栏目权重"
        container.ControlToValidate = "txtShowOrder"
        Me.__BuildControl__control12(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrderTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtShowOrderTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtShowOrderTip"
        ' The children are added in order: a whitespace literal, the validator container, then
        ' another literal. The span therefore renders the container between line breaks and holds
        ' three children.
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim container As ValidatorContainer = Me.__BuildControlValidatorContainer7()
        parser.AddParsedSubObject(container)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        ' "是" with value 1 is the default, so an untouched form posts 1 for this list.
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "否"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = Me.__BuildControl__control15()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = Me.__BuildControl__control16()
        __ctrl.Add(noItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrblIsEnable() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        rblIsEnable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rblIsEnable"
        ctrl.Width = New Unit(150.0, UnitType.Pixel)
        ' Flow layout renders the options inside spans instead of a table. Horizontal direction
        ' keeps "是" and "否" on one line, within the 150-pixel width.
        ctrl.RepeatLayout = RepeatLayout.Flow
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        Me.__BuildControl__control14(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "否"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = Me.__BuildControl__control18()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = Me.__BuildControl__control19()
        __ctrl.Add(noItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrblShowInNavigator() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        rblShowInNavigator = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rblShowInNavigator"
        ctrl.Width = New Unit(150.0, UnitType.Pixel)
        ' The same yes/no setup as rblIsEnable. Only the order of the two layout assignments
        ' differs, and that has no effect on the result.
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        Me.__BuildControl__control17(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "否"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control20(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = Me.__BuildControl__control21()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = Me.__BuildControl__control22()
        __ctrl.Add(noItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrblAllowContribute() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        rblAllowContribute = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rblAllowContribute"
        ctrl.Width = New Unit(150.0, UnitType.Pixel)
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        Me.__BuildControl__control20(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As ListItem
        Dim item As New ListItem()
        ' "是" posts "0" here, unlike the other yes/no lists.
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

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control23(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = Me.__BuildControl__control24()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = Me.__BuildControl__control25()
        __ctrl.Add(noItem)
    End Sub

    ''' <summary>
    ''' This is the only yes/no list on the page whose values are swapped: "是" posts "0" and is the
    ''' default, "否" posts "1". Code reading it must not assume the 1 = yes convention used by
    ''' rblIsEnable, rblShowInNavigator, rblAllowContribute and rblAllowContent.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrblAllowComment() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        rblAllowComment = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rblAllowComment"
        ctrl.Width = New Unit(150.0, UnitType.Pixel)
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        Me.__BuildControl__control23(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListVoteGroup() As DropDownList
        Dim ctrl As New DropDownList()
        DropDownListVoteGroup = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' No items are added here, and no width is set. The list renders empty unless items are
        ' added elsewhere before render.
        ctrl.ID = "DropDownListVoteGroup"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "否"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control26(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = Me.__BuildControl__control27()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = Me.__BuildControl__control28()
        __ctrl.Add(noItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrblAllowContent() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        rblAllowContent = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rblAllowContent"
        ctrl.Width = New Unit(150.0, UnitType.Pixel)
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        Me.__BuildControl__control26(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldplFieldClass() As DropDownList
        Dim ctrl As New DropDownList()
        dplFieldClass = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dplFieldClass"
        ' No items are added here either. The posted value is empty when the list has no items.
        ctrl.Width = New Unit(150.0, UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' List pages default to dynamic browsing (value 1).
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        ' The value 1 stands for dynamic browsing, and 0 stands for generated static files. The
        ' same pair of values is used by rblIsContentDynamicView.
        item.Selected = True
        item.Text = "动态浏览"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "生成静态文件"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control29(ByVal __ctrl As ListItemCollection)
        Dim dynamicItem As ListItem = Me.__BuildControl__control30()
        __ctrl.Add(dynamicItem)
        Dim staticItem As ListItem = Me.__BuildControl__control31()
        __ctrl.Add(staticItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrblIsListDynamicView() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        rblIsListDynamicView = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rblIsListDynamicView"
        ctrl.Width = New Unit(150.0, UnitType.Pixel)
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        Me.__BuildControl__control29(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtListDynamicTempletPage() As TextBox
        Dim ctrl As New TextBox()
        txtListDynamicTempletPage = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtListDynamicTempletPage"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtListHtmlTempletPage() As TextBox
        Dim ctrl As New TextBox()
        txtListHtmlTempletPage = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtListHtmlTempletPage"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnHtmlPageName() As TextBox
        Dim ctrl As New TextBox()
        txtColumnHtmlPageName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtColumnHtmlPageName"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "动态浏览"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        ' Content pages default to generated static files (value 0), the opposite of the list
        ' default above.
        item.Selected = True
        item.Text = "生成静态文件"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control32(ByVal __ctrl As ListItemCollection)
        Dim dynamicItem As ListItem = Me.__BuildControl__control33()
        __ctrl.Add(dynamicItem)
        Dim staticItem As ListItem = Me.__BuildControl__control34()
        __ctrl.Add(staticItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrblIsContentDynamicView() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        rblIsContentDynamicView = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rblIsContentDynamicView"
        ctrl.Width = New Unit(150.0, UnitType.Pixel)
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        Me.__BuildControl__control32(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtContentHtmlTempletPage() As TextBox
        Dim ctrl As New TextBox()
        txtContentHtmlTempletPage = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtContentHtmlTempletPage"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtContentDynamicTempletPage() As TextBox
        Dim ctrl As New TextBox()
        txtContentDynamicTempletPage = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtContentDynamicTempletPage"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtContentHtmlPagePathRule() As TextBox
        Dim ctrl As New TextBox()
        txtContentHtmlPagePathRule = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtContentHtmlPagePathRule"
        ' The widest box on the form, at 500 pixels, to fit a naming rule. The rule is written
        ' here by setContentHtmlPagePathRule and by generateTemplate.
        ctrl.Width = New Unit(500.0, UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' Purview values are 1 for open, 2 for login required and 3 for chosen user groups. The
    ''' onclick handler is set on each item separately, so a new option needs it too.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As ListItem
        Dim item As New ListItem()
        item.Text = "开放浏览"
        item.Value = "1"
        item.Selected = True
        ' ListItem exposes attributes only through IAttributeAccessor, hence the cast. The
        ' attribute is rendered on the item's input, so clicking the option calls
        ' changePurviewType with that input.
        CType(item, IAttributeAccessor).SetAttribute("onclick", "changePurviewType(this)")
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As ListItem
        Dim item As New ListItem()
        item.Text = "要求登录"
        item.Value = "2"
        CType(item, IAttributeAccessor).SetAttribute("onclick", "changePurviewType(this)")
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As ListItem
        Dim item As New ListItem()
        item.Text = "指定用户组"
        item.Value = "3"
        CType(item, IAttributeAccessor).SetAttribute("onclick", "changePurviewType(this)")
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control35(ByVal __ctrl As ListItemCollection)
        Dim openItem As ListItem = Me.__BuildControl__control36()
        __ctrl.Add(openItem)
        Dim loginItem As ListItem = Me.__BuildControl__control37()
        __ctrl.Add(loginItem)
        Dim groupItem As ListItem = Me.__BuildControl__control38()
        __ctrl.Add(groupItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrdpurView() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        rdpurView = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rdpurView"
        ' Three columns in flow layout place all three purview options on one row.
        ctrl.RepeatColumns = 3
        ctrl.RepeatLayout = RepeatLayout.Flow
        Me.__BuildControl__control35(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' RepeatColumns 10 places the user groups ten to a row in flow layout.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldropUserGroup() As CheckBoxList
        Dim ctrl As New CheckBoxList()
        dropUserGroup = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dropUserGroup"
        ctrl.RepeatLayout = RepeatLayout.Flow
        ' In flow layout, items are placed in rows of RepeatColumns. For example, 23 groups would
        ' fill two rows of ten and a third row of three.
        ctrl.RepeatColumns = 10
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAwardScord() As TextBox
        Dim ctrl As New TextBox()
        txtAwardScord = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtAwardScord"
        ' Starts at "0", like the other point boxes. An untouched form therefore passes the number
        ' check below.
        ctrl.Text = "0"
        ctrl.Width = New Unit(30.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As InputNumberClientValidator
        Dim validator As New InputNumberClientValidator()
        validator.ErrorMessage = "积分应为数字"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control39(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputNumberClientValidator = Me.__BuildControl__control40()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' The container for txtAwardScord does not set Nullable, unlike the containers for the code,
    ''' name, model and order fields. It is rendered inside txtAwardScordTip.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer12() As ValidatorContainer
        Dim container As New ValidatorContainer()
        ValidatorContainer12 = container
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer12"
        container.ContainerId = "summary1"
        ' The description says these are the points a member earns for posting in this column.
        container.Description = "会员在此栏目发表信息时可以得到的积分"
        container.ControlToValidate = "txtAwardScord"
        Me.__BuildControl__control39(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAwardScordTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtAwardScordTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtAwardScordTip"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim container As ValidatorContainer = Me.__BuildControlValidatorContainer12()
        parser.AddParsedSubObject(container)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Return ctrl
    End Function

    ''' <summary>
    ''' The placeholder for score type posts "0" rather than "", so "no type chosen" arrives as 0.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As ListItem
        Dim item As New ListItem()
        item.Text = "选择积分类型"
        item.Value = "0"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control41(ByVal __ctrl As ListItemCollection)
        Dim item As ListItem = Me.__BuildControl__control42()
        __ctrl.Add(item)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldropScordType() As DropDownList
        Dim ctrl As New DropDownList()
        dropScordType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dropScordType"
        Me.__BuildControl__control41(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSpendScore() As TextBox
        Dim ctrl As New TextBox()
        txtSpendScore = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSpendScore"
        ctrl.Width = New Unit(30.0, UnitType.Pixel)
        ctrl.Text = "0"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As InputNumberClientValidator
        Dim validator As New InputNumberClientValidator()
        validator.ErrorMessage = "积分应为数字"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control43(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputNumberClientValidator = Me.__BuildControl__control44()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer13() As ValidatorContainer
        Dim container As New ValidatorContainer()
        ValidatorContainer13 = container
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer13"
        container.ContainerId = "summary1"
        ' The description says this is the default number of points charged when a member reads
        ' content in this column.
        container.Description = "会员在此栏目下阅读内容时，该内容默认的收费积分数"
        container.ControlToValidate = "txtSpendScore"
        Me.__BuildControl__control43(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSpendScoreTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtSpendScoreTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtSpendScoreTip"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim container As ValidatorContainer = Me.__BuildControlValidatorContainer13()
        parser.AddParsedSubObject(container)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Return ctrl
    End Function

    ''' <summary>
    ''' RadioButton1 is the default charge option. The browser lets only one radio in the "charge"
    ''' group be checked, so only the checked one posts as selected.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButton1() As RadioButton
        Dim ctrl As New RadioButton()
        RadioButton1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadioButton1"
        ctrl.GroupName = "charge"
        ctrl.Checked = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButton4() As RadioButton
        Dim ctrl As New RadioButton()
        RadioButton4 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadioButton4"
        ' RadioButton4 selects the hours rule. ValidateTxtHours checks txtHours only while this
        ' radio is checked.
        ctrl.GroupName = "charge"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtHours() As TextBox
        Dim ctrl As New TextBox()
        txtHours = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtHours"
        ' Starts at "0", so the hours branch of ValidateTxtHours passes on an untouched form.
        ctrl.Text = "0"
        ctrl.Width = New Unit(30.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButton2() As RadioButton
        Dim ctrl As New RadioButton()
        RadioButton2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadioButton2"
        ' RadioButton2 selects the repeat-read count rule. It is paired with txtTimes in the
        ' validation script.
        ctrl.GroupName = "charge"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTimes() As TextBox
        Dim ctrl As New TextBox()
        txtTimes = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTimes"
        ctrl.Text = "0"
        ctrl.Width = New Unit(30.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButton3() As RadioButton
        Dim ctrl As New RadioButton()
        RadioButton3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadioButton3"
        ' RadioButton3 selects the rule where both conditions must hold, so both txtHours and
        ' txtTimes must be numeric.
        ctrl.GroupName = "charge"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButton5() As RadioButton
        Dim ctrl As New RadioButton()
        RadioButton5 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadioButton5"
        ' RadioButton5 selects the rule where either condition is enough. Validation fails only
        ' when both boxes are non-numeric.
        ctrl.GroupName = "charge"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButton6() As RadioButton
        Dim ctrl As New RadioButton()
        RadioButton6 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadioButton6"
        ' RadioButton6 charges on every read. It has no input box, so ValidateTxtHours never
        ' checks anything for it.
        ctrl.GroupName = "charge"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButton7() As RadioButton
        Dim ctrl As New RadioButton()
        RadioButton7 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadioButton7"
        ' RadioButton7 requires a minimum score before reading. Only txtMinScore is validated
        ' under it.
        ctrl.GroupName = "charge"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMinScore() As TextBox
        Dim ctrl As New TextBox()
        txtMinScore = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtMinScore"
        ctrl.Width = New Unit(30.0, UnitType.Pixel)
        ctrl.Text = "0"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As CustomClientValidator
        Dim validator As New CustomClientValidator()
        validator.ClientFunction = "ValidateTxtHours"
        ' Left empty because ValidateTxtHours writes its own messages into txtHoursDiv, setting
        ' the msgError or msgOK class itself.
        validator.ErrorMessage = ""
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control45(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As CustomClientValidator = Me.__BuildControl__control46()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' This container has no number validator, only ValidateTxtHours. Whether txtHours must be
    ''' numeric therefore depends on which charge radio is checked.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer15() As ValidatorContainer
        Dim container As New ValidatorContainer()
        ValidatorContainer15 = container
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer15"
        container.ContainerId = "summary1"
        container.Description = "距离上次收费时间"
        container.ControlToValidate = "txtHours"
        Me.__BuildControl__control45(container.Validators)
        Return container
    End Function

    ''' <summary>
    ''' This is a div, not a span like the other tips, so it holds the charge-rule messages on a
    ''' line of its own beneath the radio options.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtHoursDiv() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        txtHoursDiv = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtHoursDiv"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim container As ValidatorContainer = Me.__BuildControlValidatorContainer15()
        parser.AddParsedSubObject(container)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPercentage() As TextBox
        Dim ctrl As New TextBox()
        txtPercentage = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPercentage"
        ' Starts at "0", which the decimal validator accepts.
        ctrl.Text = "0"
        ctrl.Width = New Unit(30.0, UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' The share percentage uses the decimal validator, so a fractional value such as 12.5 passes.
    ''' The point fields use the number validator instead.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As InputDecimalClientValidator
        Dim validator As New InputDecimalClientValidator()
        validator.ErrorMessage = "分成比例应为数字"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control47(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputDecimalClientValidator = Me.__BuildControl__control48()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer14() As ValidatorContainer
        Dim container As New ValidatorContainer()
        ValidatorContainer14 = container
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer14"
        container.ContainerId = "summary1"
        ' The description says this is the default share percentage applied when a member adds
        ' content in this column.
        container.Description = "会员在此栏目下添加内容时，该内容默认的分成比例"
        container.ControlToValidate = "txtPercentage"
        Me.__BuildControl__control47(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPercentageTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtPercentageTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtPercentageTip"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim container As ValidatorContainer = Me.__BuildControlValidatorContainer14()
        parser.AddParsedSubObject(container)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Return ctrl
    End Function

    ''' <summary>
    ''' The submit button. It is added as Controls(54) and rendered inside the submitWrap div.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlButton5() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        Button5 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Button5"
        ctrl.Text = "提 交"
        ' Client validation is switched on for this button, so the validator containers must pass
        ' in the browser before the form posts.
        ctrl.EnableClientValidate = True
        ' Removing the handler before adding it keeps btnOk_Click attached only once, even if this
        ' builder runs again on the same control.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnOk_Click
        ' The handler lives on the base class, so a click posts back and runs btnOk_Click with the
        ' fields that these builders assigned.
        AddHandler ctrl.Click, AddressOf MyBase.btnOk_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButton6() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        Button6 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Button6"
        ctrl.Text = "返 回"
        ' Same remove-then-add pairing for btnBack_Click. This button does not set
        ' EnableClientValidate here.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsummary1() As ValidatorSummary
        ' summary1 is the ID that every container's ContainerId names. It is rendered as
        ' Controls(56), after the submitWrap div closes.
        Dim ctrl As New ValidatorSummary()
        summary1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "summary1"
        Return ctrl
    End Function

    ''' <summary>
    ''' hidParentId is rendered last (index 57), after the summary. Its value posts with the form.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidParentId() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidParentId = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidParentId"
        ' The type attribute is also set explicitly. This adds it through the attribute collection
        ' on top of what the hidden input already renders.
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the "content" placeholder with 58 children, indexes 0 to 57. The order of the
    ''' AddParsedSubObject calls is the index contract that __RenderContent2 relies on.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        ' Each child is built first and then appended, so its field is already assigned when it
        ' joins the tree. The appended order sets the Controls indexes.
        Dim columnCode As TextBox = Me.__BuildControltxtColumnCode()
        ' The placeholder container is reached through IParserAccessor, where each
        ' AddParsedSubObject call appends one child.
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(columnCode)
        Dim columnCodeTip As HtmlGenericControl = Me.__BuildControltxtColumnCodeTip()
        parser.AddParsedSubObject(columnCodeTip)
        Dim columnCodeValidator As ValidatorContainer = Me.__BuildControlValidatorContainer3()
        parser.AddParsedSubObject(columnCodeValidator)
        Dim columnCName As TextBox = Me.__BuildControltxtColumnCName()
        parser.AddParsedSubObject(columnCName)
        Dim columnCNameTip As HtmlGenericControl = Me.__BuildControltxtColumnCNameTip()
        parser.AddParsedSubObject(columnCNameTip)
        Dim columnCNameValidator As ValidatorContainer = Me.__BuildControlValidatorContainer1()
        parser.AddParsedSubObject(columnCNameValidator)
        Dim columnAlias As TextBox = Me.__BuildControltxtColumnAlias()
        parser.AddParsedSubObject(columnAlias)
        Dim parentLabel As Literal = Me.__BuildControllblParent()
        parser.AddParsedSubObject(parentLabel)
        Dim modelList As DropDownList = Me.__BuildControldplModel()
        parser.AddParsedSubObject(modelList)
        Dim modelTip As HtmlGenericControl = Me.__BuildControldplModelTip()
        parser.AddParsedSubObject(modelTip)
        Dim modelValidator As ValidatorContainer = Me.__BuildControlValidatorContainer4()
        parser.AddParsedSubObject(modelValidator)
        Dim naviPicture As TextBox = Me.__BuildControltxtNaviPicture()
        parser.AddParsedSubObject(naviPicture)
        Dim naviPosition As TextBox = Me.__BuildControltxtNaviPosition()
        parser.AddParsedSubObject(naviPosition)
        Dim contentPosition As TextBox = Me.__BuildControltxtContentPosition()
        parser.AddParsedSubObject(contentPosition)
        Dim introduction As TextBox = Me.__BuildControltxtIntroduction()
        parser.AddParsedSubObject(introduction)
        Dim metaKeywords As TextBox = Me.__BuildControltxtMetaKeywords()
        parser.AddParsedSubObject(metaKeywords)
        Dim metaDescription As TextBox = Me.__BuildControltxtMetaDescription()
        parser.AddParsedSubObject(metaDescription)
        Dim showOrder As TextBox = Me.__BuildControltxtShowOrder()
        parser.AddParsedSubObject(showOrder)
        Dim showOrderTip As HtmlGenericControl = Me.__BuildControltxtShowOrderTip()
        parser.AddParsedSubObject(showOrderTip)
        Dim isEnableList As RadioButtonList = Me.__BuildControlrblIsEnable()
        parser.AddParsedSubObject(isEnableList)
        Dim showInNavigatorList As RadioButtonList = Me.__BuildControlrblShowInNavigator()
        parser.AddParsedSubObject(showInNavigatorList)
        Dim allowContributeList As RadioButtonList = Me.__BuildControlrblAllowContribute()
        parser.AddParsedSubObject(allowContributeList)
        Dim allowCommentList As RadioButtonList = Me.__BuildControlrblAllowComment()
        parser.AddParsedSubObject(allowCommentList)
        Dim voteGroupList As DropDownList = Me.__BuildControlDropDownListVoteGroup()
        parser.AddParsedSubObject(voteGroupList)
        Dim allowContentList As RadioButtonList = Me.__BuildControlrblAllowContent()
        parser.AddParsedSubObject(allowContentList)
        Dim fieldClassList As DropDownList = Me.__BuildControldplFieldClass()
        parser.AddParsedSubObject(fieldClassList)
        Dim isListDynamicViewList As RadioButtonList = Me.__BuildControlrblIsListDynamicView()
        parser.AddParsedSubObject(isListDynamicViewList)
        Dim listDynamicTemplet As TextBox = Me.__BuildControltxtListDynamicTempletPage()
        parser.AddParsedSubObject(listDynamicTemplet)
        Dim listHtmlTemplet As TextBox = Me.__BuildControltxtListHtmlTempletPage()
        parser.AddParsedSubObject(listHtmlTemplet)
        Dim columnHtmlPageName As TextBox = Me.__BuildControltxtColumnHtmlPageName()
        parser.AddParsedSubObject(columnHtmlPageName)
        Dim isContentDynamicViewList As RadioButtonList = Me.__BuildControlrblIsContentDynamicView()
        parser.AddParsedSubObject(isContentDynamicViewList)
        Dim contentHtmlTemplet As TextBox = Me.__BuildControltxtContentHtmlTempletPage()
        parser.AddParsedSubObject(contentHtmlTemplet)
        Dim contentDynamicTemplet As TextBox = Me.__BuildControltxtContentDynamicTempletPage()
        parser.AddParsedSubObject(contentDynamicTemplet)
        Dim contentHtmlPagePathRule As TextBox = Me.__BuildControltxtContentHtmlPagePathRule()
        parser.AddParsedSubObject(contentHtmlPagePathRule)
        Dim purviewList As RadioButtonList = Me.__BuildControlrdpurView()
        parser.AddParsedSubObject(purviewList)
        Dim userGroupList As CheckBoxList = Me.__BuildControldropUserGroup()
        parser.AddParsedSubObject(userGroupList)
        Dim awardScord As TextBox = Me.__BuildControltxtAwardScord()
        parser.AddParsedSubObject(awardScord)
        Dim awardScordTip As HtmlGenericControl = Me.__BuildControltxtAwardScordTip()
        parser.AddParsedSubObject(awardScordTip)
        Dim scordTypeList As DropDownList = Me.__BuildControldropScordType()
        parser.AddParsedSubObject(scordTypeList)
        Dim spendScore As TextBox = Me.__BuildControltxtSpendScore()
        parser.AddParsedSubObject(spendScore)
        Dim spendScoreTip As HtmlGenericControl = Me.__BuildControltxtSpendScoreTip()
        parser.AddParsedSubObject(spendScoreTip)
        Dim radio1 As RadioButton = Me.__BuildControlRadioButton1()
        parser.AddParsedSubObject(radio1)
        Dim radio4 As RadioButton = Me.__BuildControlRadioButton4()
        parser.AddParsedSubObject(radio4)
        Dim hours As TextBox = Me.__BuildControltxtHours()
        parser.AddParsedSubObject(hours)
        Dim radio2 As RadioButton = Me.__BuildControlRadioButton2()
        parser.AddParsedSubObject(radio2)
        Dim times As TextBox = Me.__BuildControltxtTimes()
        parser.AddParsedSubObject(times)
        Dim radio3 As RadioButton = Me.__BuildControlRadioButton3()
        parser.AddParsedSubObject(radio3)
        Dim radio5 As RadioButton = Me.__BuildControlRadioButton5()
        parser.AddParsedSubObject(radio5)
        Dim radio6 As RadioButton = Me.__BuildControlRadioButton6()
        parser.AddParsedSubObject(radio6)
        Dim radio7 As RadioButton = Me.__BuildControlRadioButton7()
        parser.AddParsedSubObject(radio7)
        Dim minScore As TextBox = Me.__BuildControltxtMinScore()
        parser.AddParsedSubObject(minScore)
        Dim hoursDiv As HtmlGenericControl = Me.__BuildControltxtHoursDiv()
        parser.AddParsedSubObject(hoursDiv)
        Dim percentage As TextBox = Me.__BuildControltxtPercentage()
        parser.AddParsedSubObject(percentage)
        Dim percentageTip As HtmlGenericControl = Me.__BuildControltxtPercentageTip()
        parser.AddParsedSubObject(percentageTip)
        Dim okButton As Tordevik.Control.Button = Me.__BuildControlButton5()
        parser.AddParsedSubObject(okButton)
        Dim backButton As Tordevik.Control.Button = Me.__BuildControlButton6()
        parser.AddParsedSubObject(backButton)
        Dim summary As ValidatorSummary = Me.__BuildControlsummary1()
        parser.AddParsedSubObject(summary)
        Dim parentIdField As HtmlInputHidden = Me.__BuildControlhidParentId()
        parser.AddParsedSubObject(parentIdField)
        ' From here on, the "content" container renders only through __RenderContent2. A child
        ' added above but never rendered by index there would not appear.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent2))
    End Sub

    ''' <summary>
    ''' Every Controls(n) index here is the position at which __BuildControlContent2 added that
    ''' child, counting from 0. For example, 0 is txtColumnCode, 8 is dplModel, 41 to 49 are the
    ''' charge radio buttons with the hours and times boxes among them (43 and 45), and 57 is
    ''' hidParentId. Adding, removing or reordering a child there shifts every later index, and
    ''' markup would then be written around the wrong control. Both methods have to change together.
    ''' </summary>
    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' Resource chunks are read back to back from one string resource, and each offset equals
        ' the previous offset plus its length. Here 202526 + 797 = 203323, which is the next
        ' offset used. The chain starts in __RenderContent1 (200425 + 662 = 201087, 201087 + 266 =
        ' 201353, 201353 + 1173 = 202526) and ends at 218820 + 305 = 219125. Changing one length
        ' without moving every later offset cuts the markup in the middle of a tag.
        Me.WriteUTF8ResourceString(__w, 202526, 797, False)
        ' The first 797-byte chunk opens the form layout, and the code box follows it directly.
        parameterContainer.Controls(0).RenderControl(__w)
        ' cheSystemCode is plain HTML with no name attribute. Its state is never posted, and it
        ' does not count toward the Controls indexes.
        __w.Write(vbCrLf & "                            <input type=""checkbox"" id=""cheSystemCode"" onclick=""systemCode()"" checked=""checked"" />自动生成" & vbCrLf & "                            ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        ' The tip span and the uniqueness validator follow the code box. The non-server checkbox
        ' sits between the box and these two.
        parameterContainer.Controls(2).RenderControl(__w)
        ' An ASCII chunk of 342 bytes, from 203323 to 203665, ends in a script string that needs
        ' txtColumnCode's client ID.
        Me.WriteUTF8ResourceString(__w, 203323, 342, True)
        __w.Write(txtColumnCode.ClientID)
        ' Continues at 203665 + 676 = 204341, which is the next offset. This chunk leads into the
        ' name field.
        Me.WriteUTF8ResourceString(__w, 203665, 676, False)
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(5).RenderControl(__w)
        ' Three chunks of 286 bytes each come in a row: 204341 + 286 = 204627, + 286 = 204913, +
        ' 286 = 205199. They frame the alias box, the parent literal and the model list.
        Me.WriteUTF8ResourceString(__w, 204341, 286, False)
        parameterContainer.Controls(6).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 204627, 286, False)
        parameterContainer.Controls(7).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 204913, 286, False)
        parameterContainer.Controls(8).RenderControl(__w)
        ' checkboxAutoTemplate is plain HTML that starts checked. It has no runat and no name, so
        ' it is not a server control. It does not post, and it does not count toward the Controls
        ' indexes.
        __w.Write(vbCrLf & "                            <input type=""checkbox"" id=""checkboxAutoTemplate"" checked=""checked"" /><label for=""checkboxAutoTemplate"">自动设置模板</label>" & vbCrLf & "                            ")
        parameterContainer.Controls(9).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(10).RenderControl(__w)
        ' validateColumnModule is written inline, right after the model list, so it can embed
        ' dplModel's client ID.
        __w.Write(vbCrLf & vbCrLf & "                            <script type=""text/javascript"">" & vbCrLf & "                                function validateColumnModule() {" & vbCrLf & "                                    var modelOpt = $get(""")
        __w.Write(dplModel.ClientID)
        Me.WriteUTF8ResourceString(__w, 205199, 362, True)
        ' dplModel's ID is written twice, with a 362-byte ASCII chunk (205199 to 205561) between
        ' the two uses. Both uses sit inside validateColumnModule.
        __w.Write(dplModel.ClientID)
        ' 205561 + 795 = 206356. This chunk closes the model script and leads into the navigation
        ' picture box, Controls(11).
        Me.WriteUTF8ResourceString(__w, 205561, 795, False)
        parameterContainer.Controls(11).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 206356, 515, False)
        parameterContainer.Controls(12).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 206871, 286, False)
        parameterContainer.Controls(13).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 207157, 286, False)
        parameterContainer.Controls(14).RenderControl(__w)
        ' Most fields sit between chunks of similar size. Their lengths differ only where a row
        ' holds longer text, such as 320 bytes here and 527 bytes two calls later.
        Me.WriteUTF8ResourceString(__w, 207443, 320, False)
        parameterContainer.Controls(15).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 207763, 284, False)
        parameterContainer.Controls(16).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 208047, 527, False)
        parameterContainer.Controls(17).RenderControl(__w)
        ' The order box and its tip span are separated by a short literal, so the tip holding
        ' ValidatorContainer7 sits right after the box.
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(18).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 208574, 286, False)
        parameterContainer.Controls(19).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 208860, 298, False)
        parameterContainer.Controls(20).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 209158, 292, False)
        parameterContainer.Controls(21).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 209450, 292, False)
        parameterContainer.Controls(22).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 209742, 384, False)
        parameterContainer.Controls(23).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 210126, 298, False)
        parameterContainer.Controls(24).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 210424, 295, False)
        parameterContainer.Controls(25).RenderControl(__w)
        ' A 635-byte chunk, 210719 to 211354, precedes the list-browsing mode radios. These are
        ' Controls(26).
        Me.WriteUTF8ResourceString(__w, 210719, 635, False)
        parameterContainer.Controls(26).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 211354, 295, False)
        parameterContainer.Controls(27).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 211649, 445, False)
        parameterContainer.Controls(28).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 212094, 436, False)
        parameterContainer.Controls(29).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 212530, 295, False)
        parameterContainer.Controls(30).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 212825, 295, False)
        parameterContainer.Controls(31).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 213120, 445, False)
        parameterContainer.Controls(32).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 213565, 448, False)
        parameterContainer.Controls(33).RenderControl(__w)
        ' 214013 + 656 = 214669. This chunk leads into the purview radios, Controls(34).
        Me.WriteUTF8ResourceString(__w, 214013, 656, False)
        parameterContainer.Controls(34).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 214669, 329, False)
        parameterContainer.Controls(35).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 214998, 286, False)
        parameterContainer.Controls(36).RenderControl(__w)
        ' "分" is the unit shown after txtAwardScord, Controls(36). Its tip span, Controls(37),
        ' follows on the next line.
        __w.Write("分" & vbCrLf & "                            ")
        parameterContainer.Controls(37).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 215284, 292, False)
        parameterContainer.Controls(38).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 215576, 295, False)
        parameterContainer.Controls(39).RenderControl(__w)
        ' "点" is the unit shown after txtSpendScore, Controls(39). Its tip span, Controls(40),
        ' follows.
        __w.Write("点" & vbCrLf & "                            ")
        parameterContainer.Controls(40).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 215871, 298, False)
        parameterContainer.Controls(41).RenderControl(__w)
        ' Controls(41) is RadioButton1, labelled "不重复收费". Each charge radio is followed directly
        ' by its label text and any input box that belongs to it.
        __w.Write("不重复收费<br />" & vbCrLf & "                            ")
        parameterContainer.Controls(42).RenderControl(__w)
        __w.Write("距离上次收费时间" & vbCrLf & "                            ")
        parameterContainer.Controls(43).RenderControl(__w)
        ' Controls(43) is txtHours, set between the label text and "小时后重新收费". A line break then
        ' starts the next option.
        __w.Write("小时后重新收费" & vbCrLf & "                            <br />" & vbCrLf & "                            ")
        parameterContainer.Controls(44).RenderControl(__w)
        __w.Write("会员重复阅读此文章")
        parameterContainer.Controls(45).RenderControl(__w)
        ' Controls(45) is txtTimes, placed in the sentence about repeated reads before "次后重新收费".
        __w.Write("次后重新收费" & vbCrLf & "                            <br />" & vbCrLf & "                            ")
        parameterContainer.Controls(46).RenderControl(__w)
        __w.Write("上述两者都满足时重新收费<br />" & vbCrLf & "                            ")
        parameterContainer.Controls(47).RenderControl(__w)
        __w.Write("上述两者任一个满足时就重新收费<br />" & vbCrLf & "                            ")
        parameterContainer.Controls(48).RenderControl(__w)
        __w.Write("每阅读一次就重复收费一次<br />" & vbCrLf & "                            ")
        parameterContainer.Controls(49).RenderControl(__w)
        ' Controls(49) is RadioButton7. The minimum-score box, Controls(50), is embedded in its
        ' sentence.
        __w.Write("需要达到")
        parameterContainer.Controls(50).RenderControl(__w)
        __w.Write("积分才能阅读" & vbCrLf & "                            <br />" & vbCrLf & "                            ")
        ' Controls(51) is txtHoursDiv, the div that holds ValidatorContainer15. The script that
        ' follows writes its messages into this div.
        parameterContainer.Controls(51).RenderControl(__w)
        ' ValidateTxtHours runs as the custom validator attached to txtHours, but it reads the
        ' charge radio group and other boxes directly by client ID. All seven radios share
        ' GroupName "charge", so at most one branch applies. Each branch returns at once.
        __w.Write(vbCrLf & vbCrLf & "                            <script type=""text/javascript"">" & vbCrLf & "                                function ValidateTxtHours() {" & vbCrLf & vbCrLf & "                                    if ($get(""")
        ' The first branch checks RadioButton4. Each branch is a separate if, but only one radio
        ' in the group can be checked, so at most one branch returns.
        __w.Write(RadioButton4.ClientID)
        __w.Write(""").checked == true) {" & vbCrLf & "                                        var value = $get(""")
        __w.Write(txtHours.ClientID)
        ' isNaN converts the string to a number first. An empty box becomes 0 and passes, "12abc"
        ' fails, and "1e3" passes as 1000.
        __w.Write(""").value;" & vbCrLf & "                                        if (isNaN(value)) {" & vbCrLf & "                                            $get(""")
        ' On failure, the div gets the msgError class and a message, and the function returns
        ' false, which blocks the submit.
        __w.Write(txtHoursDiv.ClientID)
        __w.Write(""").className = ""msgError"";" & vbCrLf & "                                            $get(""")
        __w.Write(txtHoursDiv.ClientID)
        __w.Write(""").innerText = ""收费时间 只能填写数字"";" & vbCrLf & "                                            return false;" & vbCrLf & "                                        }" & vbCrLf & "                                        else {" & vbCrLf & "                                            $get(""")
        __w.Write(txtHoursDiv.ClientID)
        __w.Write(""").className = ""msgOK"";" & vbCrLf & "                                            $get(""")
        __w.Write(txtHoursDiv.ClientID)
        ' Clearing innerText on success removes an earlier error message, and switching the class
        ' to msgOK resets its style.
        __w.Write(""").innerText = """";  //""距离上次收费时间填写正确"";" & vbCrLf & "                                            return true;" & vbCrLf & "                                        }" & vbCrLf & "                                    }" & vbCrLf & "                                    if ($get(""")
        __w.Write(RadioButton2.ClientID)
        __w.Write(""").checked == true) {" & vbCrLf & "                                        var value = $get(""")
        __w.Write(txtTimes.ClientID)
        __w.Write(""").value;" & vbCrLf & "                                        if (isNaN(value)) {" & vbCrLf & "                                            $get(""")
        ' Messages for txtTimes also go into txtHoursDiv. That div is the only message area for
        ' the whole charge block, so every branch writes there.
        __w.Write(txtHoursDiv.ClientID)
        __w.Write(""").className = ""msgError"";" & vbCrLf & "                                            $get(""")
        __w.Write(txtHoursDiv.ClientID)
        __w.Write(""").innerText = ""时间应为数字"";" & vbCrLf & "                                            return false;" & vbCrLf & "                                        }" & vbCrLf & "                                        else {" & vbCrLf & "                                            $get(""")
        __w.Write(txtHoursDiv.ClientID)
        __w.Write(""").className = ""msgOK"";" & vbCrLf & "                                            $get(""")
        __w.Write(txtHoursDiv.ClientID)
        __w.Write(""").innerText = """"; //时间填写正确" & vbCrLf & "                                            return true;" & vbCrLf & "                                        }" & vbCrLf & "                                    }" & vbCrLf & "                                    if ($get(""")
        __w.Write(RadioButton5.ClientID)
        __w.Write(""").checked == true) {" & vbCrLf & "                                        var valueHours = $get(""")
        __w.Write(txtHours.ClientID)
        __w.Write(""").value;" & vbCrLf & "                                        var valueTimes = $get(""")
        __w.Write(txtTimes.ClientID)
        ' RadioButton5 is labelled "either condition triggers a new charge". It fails only when
        ' both hours and times are non-numeric, so one usable number is enough.
        __w.Write(""").value;" & vbCrLf & "                                        if (isNaN(valueHours) && isNaN(valueTimes)) {" & vbCrLf & "                                            $get(""")
        __w.Write(txtHoursDiv.ClientID)
        __w.Write(""").className = ""msgError"";" & vbCrLf & "                                            $get(""")
        __w.Write(txtHoursDiv.ClientID)
        __w.Write(""").innerText = ""距离上次收费时间或阅读总次数应为数字"";" & vbCrLf & "                                            return false;" & vbCrLf & "                                        }" & vbCrLf & "                                        else {" & vbCrLf & "                                            $get(""")
        __w.Write(txtHoursDiv.ClientID)
        __w.Write(""").className = ""msgOK"";" & vbCrLf & "                                            $get(""")
        __w.Write(txtHoursDiv.ClientID)
        __w.Write(""").innerText = """"; //填写正确" & vbCrLf & "                                            return true;" & vbCrLf & "                                        }" & vbCrLf & "                                    }" & vbCrLf & "                                    if ($get(""")
        __w.Write(RadioButton3.ClientID)
        __w.Write(""").checked == true) {" & vbCrLf & "                                        var valueHours = $get(""")
        __w.Write(txtHours.ClientID)
        __w.Write(""").value;" & vbCrLf & "                                        var valueTimes = $get(""")
        __w.Write(txtTimes.ClientID)
        ' RadioButton3 is labelled "both conditions are met". Both values must be numeric, so a
        ' bad value in either box fails.
        __w.Write(""").value;" & vbCrLf & "                                        if (isNaN(valueHours) || isNaN(valueTimes)) {" & vbCrLf & "                                            $get(""")
        __w.Write(txtHoursDiv.ClientID)
        __w.Write(""").className = ""msgError"";" & vbCrLf & "                                            $get(""")
        __w.Write(txtHoursDiv.ClientID)
        __w.Write(""").innerText = ""距离上次收费时间和阅读总次数应为数字"";" & vbCrLf & "                                            return false;" & vbCrLf & "                                        }" & vbCrLf & "                                        else {" & vbCrLf & "                                            $get(""")
        __w.Write(txtHoursDiv.ClientID)
        __w.Write(""").className = ""msgOK"";" & vbCrLf & "                                            $get(""")
        __w.Write(txtHoursDiv.ClientID)
        __w.Write(""").innerText = """"; //距离上次收费时间填写正确" & vbCrLf & "                                            return true;" & vbCrLf & "                                        }" & vbCrLf & "                                    }" & vbCrLf & vbCrLf & "                                    if ($get(""")
        ' RadioButton7 makes reading depend on a minimum score, so only txtMinScore is tested.
        ' RadioButton1 (no repeat charge) and RadioButton6 (charge on every read) have no box of
        ' their own and no branch here.
        __w.Write(RadioButton7.ClientID)
        __w.Write(""").checked == true) {" & vbCrLf & "                                        var valuescore = $get(""")
        ' The score box's value is checked with the same isNaN rule, so an empty box counts as 0
        ' and passes.
        __w.Write(txtMinScore.ClientID)
        __w.Write(""").value;" & vbCrLf & "                                        if (isNaN(valuescore)) {" & vbCrLf & "                                            $get(""")
        __w.Write(txtHoursDiv.ClientID)
        __w.Write(""").className = ""msgError"";" & vbCrLf & "                                            $get(""")
        __w.Write(txtHoursDiv.ClientID)
        __w.Write(""").innerText = ""积分应为数字"";" & vbCrLf & "                                            return false;" & vbCrLf & "                                        }" & vbCrLf & "                                        else {" & vbCrLf & "                                            $get(""")
        __w.Write(txtHoursDiv.ClientID)
        __w.Write(""").className = ""msgOK"";" & vbCrLf & "                                            $get(""")
        __w.Write(txtHoursDiv.ClientID)
        ' Written right after the last txtHoursDiv client ID, so this chunk must open with the
        ' rest of that statement. 216169 + 784 = 216953 is where the next chunk starts.
        Me.WriteUTF8ResourceString(__w, 216169, 784, False)
        parameterContainer.Controls(52).RenderControl(__w)
        ' The "%" written after txtPercentage shows the value as a percentage, so 12.5 means 12.5
        ' percent.
        __w.Write("%" & vbCrLf & "                            ")
        parameterContainer.Controls(53).RenderControl(__w)
        ' Closes the form table and its wrapping divs, then opens submitWrap. That div holds the
        ' submit and back buttons, Controls(54) and (55).
        __w.Write(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        parameterContainer.Controls(54).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(55).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        ' The summary renders after submitWrap closes. Every ValidatorContainer reports into it by
        ' the ID "summary1".
        parameterContainer.Controls(56).RenderControl(__w)
        ' A 1867-byte ASCII chunk, 216953 to 218820, holds a long script section. It ends where
        ' txtColumnCode's client ID is needed.
        Me.WriteUTF8ResourceString(__w, 216953, 1867, True)
        __w.Write(txtColumnCode.ClientID)
        ' The client ID is spliced into the middle of a script statement that stores a code in
        ' txtColumnCode. The quotes on both sides of the splice must stay balanced.
        __w.Write(""").value = number;" & vbCrLf & "        }" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "        function generateTemplate() {" & vbCrLf & "            var modelId = $get(""")
        __w.Write(dplModel.ClientID)
        ' generateTemplate reads the chosen model id and then fills the five template boxes from a
        ' single object. The property names ListHtmlPage, ListDynamicPage, ContentHtmlPage,
        ' ContentDynamicPage and ReleaseContentHtmlPathRule must match the object it receives.
        Me.WriteUTF8ResourceString(__w, 218820, 305, False)
        __w.Write(txtListHtmlTempletPage.ClientID)
        __w.Write(""").val(obj.ListHtmlPage);" & vbCrLf & "            $(""#")
        __w.Write(txtListDynamicTempletPage.ClientID)
        __w.Write(""").val(obj.ListDynamicPage);" & vbCrLf & "            $(""#")
        __w.Write(txtContentHtmlTempletPage.ClientID)
        __w.Write(""").val(obj.ContentHtmlPage);" & vbCrLf & "            $(""#")
        __w.Write(txtContentDynamicTempletPage.ClientID)
        __w.Write(""").val(obj.ContentDynamicPage);" & vbCrLf & "            $(""#")
        __w.Write(txtContentHtmlPagePathRule.ClientID)
        __w.Write(""").val(obj.ReleaseContentHtmlPathRule);" & vbCrLf & "        }" & vbCrLf & vbCrLf & " " & vbCrLf & "    </script>" & vbCrLf & vbCrLf & "    ")
        ' hidParentId, Controls(57), is the last child. It follows the closing script element.
        parameterContainer.Controls(57).RenderControl(__w)
        __w.Write(vbCrLf & "  " & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_column_generalcolumnadd_aspx)
        ' Resolved relative to admin/Column, so this is ~/admin/form.master, which is listed among
        ' the constructor's dependencies.
        __ctrl.MasterPageFile = "../form.master"
        ' The title set here is fixed text that means "untitled page". A master page or other code
        ' can still change it before render.
        __ctrl.Title = "无标题页"
        ' Culture is set before the content templates are registered, so culture-dependent
        ' formatting is in place when the placeholders build their controls.
        Me.InitializeCulture()
        ' These names must match ContentPlaceHolder IDs in the master page. A name with no
        ' matching placeholder makes ASP.NET throw when the page loads.
        Me.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        ' Only line-break literals are added directly to the page. With a master page set, the
        ' visible form comes from the two content templates.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base initialization runs first, and then the resource pointer and the control tree
        ' are set up for this instance.
        MyBase.FrameworkInitialize()
        ' The resource pointer must be set before any render method calls WriteUTF8ResourceString.
        ' Chunk offsets count from this start.
        Me.SetStringResourcePointer(__stringResource, 0)
        ' The tree is built after the resource pointer is set, so every render delegate registered
        ' during the build can read chunks by offset.
        Me.__BuildControlTree(Me)
        ' Dependencies are added to each instance from the shared wrapped list. Editing any listed
        ' file makes ASP.NET rebuild the page.
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' ASP.NET mixes this value into view-state validation, which ties posted state to this
        ' page type.
        Return 2050643952
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Passes the request straight to the base page. It is exposed so the class itself
        ' satisfies IHttpHandler.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
