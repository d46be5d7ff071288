' Builds and renders an admin form for a site's settings: its name, domain, virtual and physical
' paths, index and template files, and where column and special pages are saved.
' FrameworkInitialize points the page at its shared string resource and then calls
' __BuildControlTree. That method attaches the master page and registers two content templates.
' The "content" builder creates thirty controls in a fixed order, stores each one in a named
' field, and hands rendering to __RenderContent2, which places them into table markup by position.
' Six ValidatorContainers each watch one text box and report into the single ValidatorSummary, and
' the two buttons' clicks go to the inherited btnSave_Click and btnBack_Click handlers.
Imports Tordevik.Web
Imports Tordevik.Web.Manage.Site

Namespace Global.ASP
    ''' <summary>
    ''' Page class for ~/admin/Site/sitenow.aspx. It takes the form's behaviour, including the click
    ''' handlers, from sitenow and here only builds and renders the control tree. Implementing the
    ''' IRequiresSessionState marker interface makes ASP.NET provide read/write session state to
    ''' this page's requests.
    ''' </summary>
    Public Class admin_site_sitenow_aspx
        Inherits sitenow
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Shared by all instances and set by the first constructor run. It guards the one-time
        ''' fill of the two fields below, so later instances skip reading the resource and wrapping
        ''' the dependency list again.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' The page's string resource, read once. FrameworkInitialize passes it to
        ''' SetStringResourcePointer so that WriteUTF8ResourceString in __RenderContent2 can copy
        ''' slices of it into the output.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the four dependency paths. It is built once, shared, and attached to
        ''' every instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, not only the first. Relative paths used later, such as
            ' ../form.master and ../service/physicalPath.asmx, resolve from the ~/admin/Site/
            ' folder this value names.
            MyBase.AppRelativeVirtualPath = "~/admin/Site/sitenow.aspx"
            ' Only the first instance to be constructed runs this block. Every later one finds the
            ' shared fields already filled and only sets its own virtual path above.
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' VB declares arrays by upper bound, so (3) gives four slots, indexes 0 to 3, one
                ' for each path below. Adding a fifth file means raising the bound to 4.
                Dim dependencies(3) As String
                ' The page itself, two master files and a user control. They are listed so that a
                ' change to any of these files is tracked against this page.
                dependencies(0) = "~/admin/Site/sitenow.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                ' Set last, after both shared fields hold values, so a later instance that skips
                ' the block never finds the flag true while the fields are still empty.
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Typed view of the request's profile. CType throws InvalidCastException if
        ''' Context.Profile holds a type other than DefaultProfile.
        ''' </summary>
        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Shortcut to the HttpApplication instance serving the current request.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            ' Children are added through IParserAccessor.AddParsedSubObject, the same entry point
            ' the page parser uses, rather than through Controls.Add.
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt;<a href=""sitelist.aspx"">站点管理</a> &gt; 设置站点信息" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.ServiceReference
            Dim reference As New System.Web.UI.ServiceReference()
            reference.Path = "../service/physicalPath.asmx"
            Return reference
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.ServiceReferenceCollection)
            Dim reference As System.Web.UI.ServiceReference = __BuildControl__control3()
            __ctrl.Add(reference)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlScriptManagerProxy1() As System.Web.UI.ScriptManagerProxy
            Dim ctrl As New System.Web.UI.ScriptManagerProxy()
            ScriptManagerProxy1 = ctrl
            ' TemplateControl ties the control to this page so that relative URLs inside it
            ' resolve against the page. Most builders in this class set it right after creating
            ' the control.
            ctrl.TemplateControl = Me
            ctrl.ID = "ScriptManagerProxy1"
            __BuildControl__control2(ctrl.Services)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHiddenFieldSiteId() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            HiddenFieldSiteId = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "HiddenFieldSiteId"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSiteName() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtSiteName = ctrl
            ctrl.TemplateControl = Me
            ' ApplyStyleSheetSkin applies the stylesheet theme first, so the ID, MaxLength and
            ' Width set afterward override any value the skin supplies. The same order is used in
            ' every builder that calls it.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSiteName"
            ' MaxLength 50 equals the UpperBound of the rule in __BuildControl__control5, so
            ' typing stops at the same length the validator allows.
            ctrl.MaxLength = 50
            ' 300.0R is a Double literal; Unit(300, Pixel) renders as a width of 300px. Most text
            ' boxes on this page share this width.
            ctrl.Width = New System.Web.UI.WebControls.Unit(300.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSiteNameTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            ' An empty span placed beside the name box, with a fixed ID. Nothing in this class
            ' writes into it.
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtSiteNameTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtSiteNameTip"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "站点名称不能为空，长度在1-50个字符，中英文字符均可。"
            validator.LowerBound = 1
            validator.UpperBound = 50
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            ' Each ValidatorContainer gets its rules through a small helper like this one, which
            ' fills its Validators collection. Here the collection ends up holding one rule.
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control5()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
            ' Ties the name box, matched by the ID string txtSiteName, to one rule and to the
            ' shared summary. Because the match is by ID text, renaming the text box's ID requires
            ' the same change in ControlToValidate.
            Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Nullable = False
            ctrl.ID = "ValidatorContainer1"
            ctrl.Description = "请填写您的站点名称。"
            ctrl.ControlToValidate = "txtSiteName"
            ' Must equal the ID of the ValidatorSummary built in __BuildControlsumSiteSetting. All
            ' six ValidatorContainers on this page report into that one summary.
            ctrl.ContainerId = "sumSiteSetting"
            __BuildControl__control4(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSiteDomain() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtSiteDomain = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSiteDomain"
            ' MaxLength 100 equals the domain rule's UpperBound. The rule's LowerBound is 4, so
            ' entries of one to three characters fit in the box but fail validation.
            ctrl.MaxLength = 100
            ctrl.Width = New System.Web.UI.WebControls.Unit(300.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSiteDomainTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtSiteDomainTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtSiteDomainTip"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "站点域名不能为空，长度在4-100字符。"
            validator.LowerBound = 4
            validator.UpperBound = 100
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control7()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Nullable = False
            ctrl.ID = "ValidatorContainer2"
            ' VB treats the curly quotation marks as quote characters. Each doubled pair therefore
            ' stands for one quote inside the string, and a single curly quote would end the
            ' literal.
            ctrl.Description = "站点的完整路径，例如：““http://www.mysite.example””。"
            ctrl.ControlToValidate = "txtSiteDomain"
            ctrl.ContainerId = "sumSiteSetting"
            __BuildControl__control6(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtVirtualPath() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtVirtualPath = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtVirtualPath"
            ' Allows up to 500 characters and, unlike the name and domain boxes, has no
            ' ValidatorContainer watching it.
            ctrl.MaxLength = 500
            ' Starts at "/", the default that its tip text mentions. The page script sends this
            ' box's current value to the physical-path service.
            ctrl.Text = "/"
            ctrl.Width = New System.Web.UI.WebControls.Unit(300.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtVirtualPathTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtVirtualPathTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtVirtualPathTip"
            ' Written through IAttributeAccessor so that class is emitted as a plain HTML
            ' attribute on the span.
            DirectCast(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "msgNone")
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' Static help text. This span and Span2 are the only tip spans that start with content
            ' and the msgNone class; the other tip spans are built empty.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("站点相对路径，默认为""/""。 "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "0"
            item.Selected = True
            item.Text = "使用相对路径"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "1"
            item.Selected = False
            item.Text = "使用绝对路径"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            ' Order matters here: index 0 must hold value "0" and index 1 value "1" for the index
            ' and the value to agree.
            Dim firstItem As System.Web.UI.WebControls.ListItem = __BuildControl__control9()
            __ctrl.Add(firstItem)
            Dim secondItem As System.Web.UI.WebControls.ListItem = __BuildControl__control10()
            __ctrl.Add(secondItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadioButtonListAbsoluteUrl() As System.Web.UI.WebControls.RadioButtonList
            Dim ctrl As New System.Web.UI.WebControls.RadioButtonList()
            RadioButtonListAbsoluteUrl = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadioButtonListAbsoluteUrl"
            ' Horizontal direction with Flow layout renders the two radio buttons side by side
            ' inside spans instead of a table.
            ctrl.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
            ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            __BuildControl__control8(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As System.Web.UI.HtmlControls.HtmlTableCell
            ' Label cell of the physical-path row. This row is a server control rather than
            ' literal markup, so its cells and their text are built as child controls.
            Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            DirectCast(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "textright")
            DirectCast(cell, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100px")
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    站点物理路径：" & vbCrLf & "                "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPhysicalPath() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtPhysicalPath = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPhysicalPath"
            ' Same 300-pixel width as the other path and name boxes. No MaxLength is set on this
            ' box.
            ctrl.Width = New System.Web.UI.WebControls.Unit(300.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPhysicalPathTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtPhysicalPathTip = ctrl
            ctrl.ID = "txtPhysicalPathTip"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As Tordevik.Control.Validator.InputStringClientValidator
            ' Physical path rule: 3 to 1000 characters. The box has no MaxLength, so 1000 is the
            ' only upper limit on this field.
            Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "站点物理路径必须填写。"
            validator.LowerBound = 3
            validator.UpperBound = 1000
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control15()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer4() As Tordevik.Control.Validator.ValidatorContainer
            ' Wired like the other five containers, but it lives inside the physical-path row's
            ' value cell. It is therefore reached through that row, not as a direct child of the
            ' content template.
            Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer4 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Nullable = False
            ctrl.ID = "ValidatorContainer4"
            ctrl.Description = "填写站点物理路径。"
            ctrl.ControlToValidate = "txtPhysicalPath"
            ctrl.ContainerId = "sumSiteSetting"
            __BuildControl__control14(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            ' The order is box, then tip, then validator, the same order the other fields use in
            ' __BuildControlContent2.
            Dim pathBox As Tordevik.Control.TextBox = __BuildControltxtPhysicalPath()
            parser.AddParsedSubObject(pathBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim pathTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtPhysicalPathTip()
            parser.AddParsedSubObject(pathTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim pathValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer4()
            parser.AddParsedSubObject(pathValidator)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim labelCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control12()
            __ctrl.Add(labelCell)
            Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control13()
            __ctrl.Add(valueCell)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltrPhysicalPath() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim row As New System.Web.UI.HtmlControls.HtmlTableRow()
            trPhysicalPath = row
            row.TemplateControl = Me
            row.ID = "trPhysicalPath"
            __BuildControl__control11(row.Cells)
            Return row
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtIndexFileName() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtIndexFileName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtIndexFileName"
            ' Defaults to default.html, which is 12 characters and inside the 1-20 range of
            ' __BuildControl__control17. No MaxLength is set, so a longer name can be typed and
            ' only that rule catches it.
            ctrl.Text = "default.html"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtIndexFileNameTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtIndexFileNameTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtIndexFileNameTip"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "首页文件名长度在1-20个字符。"
            validator.LowerBound = 1
            validator.UpperBound = 20
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control17()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer5() As Tordevik.Control.Validator.ValidatorContainer
            ' Watches txtIndexFileName and, like the other five containers, reports into
            ' sumSiteSetting.
            Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer5 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Nullable = False
            ctrl.ID = "ValidatorContainer5"
            ctrl.Description = "请填写您希望生成的首页文件名,如：default.html"
            ctrl.ControlToValidate = "txtIndexFileName"
            ctrl.ContainerId = "sumSiteSetting"
            __BuildControl__control16(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "动态"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            ' Preselected. With no explicit Value, renaming this text also changes the value that
            ' code reading the list receives.
            item.Selected = True
            item.Text = "静态"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control18(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim firstItem As System.Web.UI.WebControls.ListItem = __BuildControl__control19()
            __ctrl.Add(firstItem)
            Dim secondItem As System.Web.UI.WebControls.ListItem = __BuildControl__control20()
            __ctrl.Add(secondItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradLstViewState() As System.Web.UI.WebControls.RadioButtonList
            Dim ctrl As New System.Web.UI.WebControls.RadioButtonList()
            radLstViewState = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radLstViewState"
            ' RepeatColumns 2 with two items puts both options on one line. A third item would
            ' start a new line.
            ctrl.RepeatColumns = 2
            ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            __BuildControl__control18(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTemplatePath() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtTemplatePath = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtTemplatePath"
            ' 250 pixels, narrower than the 300-pixel boxes above.
            ctrl.Width = New System.Web.UI.WebControls.Unit(250.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSpan2() As System.Web.UI.HtmlControls.HtmlGenericControl
            ' Help span for the template path box. Its text says that every template page path is
            ' based on this virtual path.
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            Span2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Span2"
            DirectCast(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "msgNone")
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("模板基路径(虚拟路径)，所有的模板页路径都基于此路径。"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtIndexTempatePage() As Tordevik.Control.TextBox
            ' Index template box. It has no tip span and no ValidatorContainer, so no rule in this
            ' class checks its value.
            Dim ctrl As New Tordevik.Control.TextBox()
            txtIndexTempatePage = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtIndexTempatePage"
            ctrl.Width = New System.Web.UI.WebControls.Unit(250.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As System.Web.UI.WebControls.ListItem
            ' Text only, so the value falls back to this text. The special-page list's first item
            ' has identical text, so both lists return the same string for their first choice.
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "站点根目录"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            ' Preselected: the parent column directory is the default choice for column pages.
            item.Selected = True
            item.Text = "上级栏目目录"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control21(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim firstItem As System.Web.UI.WebControls.ListItem = __BuildControl__control22()
            __ctrl.Add(firstItem)
            Dim secondItem As System.Web.UI.WebControls.ListItem = __BuildControl__control23()
            __ctrl.Add(secondItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradlstColumnPathType() As System.Web.UI.WebControls.RadioButtonList
            ' Same two-column flow layout as radLstViewState, putting both options on one line.
            Dim ctrl As New System.Web.UI.WebControls.RadioButtonList()
            radlstColumnPathType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radlstColumnPathType"
            ctrl.RepeatColumns = 2
            ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            __BuildControl__control21(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtColumnDefaultName() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtColumnDefaultName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtColumnDefaultName"
            ' Starts at default.html, the same default used by the index file name box.
            ctrl.Text = "default.html"
            ctrl.MaxLength = 20
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtColumnDefaultNameTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtColumnDefaultNameTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtColumnDefaultNameTip"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "文件名不能为空。"
            validator.LowerBound = 1
            validator.UpperBound = 256
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control25()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer23() As Tordevik.Control.Validator.ValidatorContainer
            ' Watches txtColumnDefaultName and reports into sumSiteSetting like the other
            ' containers.
            Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer23 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Nullable = False
            ctrl.ID = "ValidatorContainer23"
            ctrl.Description = "设置默认的栏目静态页文件名,如：default.html"
            ctrl.ControlToValidate = "txtColumnDefaultName"
            ctrl.ContainerId = "sumSiteSetting"
            __BuildControl__control24(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "站点根目录"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            ' Preselected. Its text notes that for a root column the parent special directory
            ' falls back to the site root.
            item.Selected = True
            item.Text = "上级专题目录(根栏目默认值站点根目录)"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control26(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim firstItem As System.Web.UI.WebControls.ListItem = __BuildControl__control27()
            __ctrl.Add(firstItem)
            Dim secondItem As System.Web.UI.WebControls.ListItem = __BuildControl__control28()
            __ctrl.Add(secondItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradlstSpecialPathType() As System.Web.UI.WebControls.RadioButtonList
            Dim ctrl As New System.Web.UI.WebControls.RadioButtonList()
            radlstSpecialPathType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radlstSpecialPathType"
            ctrl.RepeatColumns = 2
            ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            __BuildControl__control26(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSpecialDefaultName() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtSpecialDefaultName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSpecialDefaultName"
            ' Defaults to index.html, unlike the default.html used by the index and column name
            ' boxes.
            ctrl.Text = "index.html"
            ctrl.MaxLength = 20
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSpecialDefaultNameTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtSpecialDefaultNameTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtSpecialDefaultNameTip"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "文件名不能为空。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control29(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control30()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer7() As Tordevik.Control.Validator.ValidatorContainer
            ' Watches txtSpecialDefaultName and reports into the shared summary.
            Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer7 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Nullable = False
            ctrl.ID = "ValidatorContainer7"
            ctrl.Description = "填写您希望生成的专题页文件名,如：default.html"
            ctrl.ControlToValidate = "txtSpecialDefaultName"
            ctrl.ContainerId = "sumSiteSetting"
            __BuildControl__control29(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Tordevik.Control.Button
            Dim ctrl As New Tordevik.Control.Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ' Save has EnableClientValidate on, while btnBack sets it off; these are the only two
            ' buttons on the form.
            ctrl.EnableClientValidate = True
            ctrl.Text = "提 交"
            ' Removing the handler before adding it leaves exactly one subscription to the
            ' inherited btnSave_Click. The click therefore cannot run twice even if this wiring
            ' executes again on the same control.
            RemoveHandler ctrl.Click, AddressOf MyBase.btnSave_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnSave_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As Tordevik.Control.Button
            Dim ctrl As New Tordevik.Control.Button()
            btnBack = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnBack"
            ctrl.EnableClientValidate = False
            ctrl.Text = "返 回"
            ' Same remove-then-add pattern, here wiring the inherited btnBack_Click exactly once.
            RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlsumSiteSetting() As Tordevik.Control.Validator.ValidatorSummary
            ' Target for all six ValidatorContainers, found by the ID set below. It is added last,
            ' after the buttons, and rendered at index 29.
            Dim ctrl As New Tordevik.Control.Validator.ValidatorSummary()
            sumSiteSetting = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' Every ValidatorContainer's ContainerId refers to this ID, so renaming it means
            ' changing all six of them.
            ctrl.ID = "sumSiteSetting"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            ' No LiteralControls are added between these children. All surrounding markup lives in
            ' __RenderContent2, which keeps the indexes dense, from 0 for this proxy to 29 for the
            ' summary.
            Dim proxy As System.Web.UI.ScriptManagerProxy = __BuildControlScriptManagerProxy1()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(proxy)
            Dim siteIdField As System.Web.UI.WebControls.HiddenField = __BuildControlHiddenFieldSiteId()
            parser.AddParsedSubObject(siteIdField)
            Dim siteNameBox As Tordevik.Control.TextBox = __BuildControltxtSiteName()
            parser.AddParsedSubObject(siteNameBox)
            Dim siteNameTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtSiteNameTip()
            parser.AddParsedSubObject(siteNameTip)
            Dim siteNameValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
            parser.AddParsedSubObject(siteNameValidator)
            Dim siteDomainBox As Tordevik.Control.TextBox = __BuildControltxtSiteDomain()
            parser.AddParsedSubObject(siteDomainBox)
            Dim siteDomainTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtSiteDomainTip()
            parser.AddParsedSubObject(siteDomainTip)
            Dim siteDomainValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
            parser.AddParsedSubObject(siteDomainValidator)
            Dim virtualPathBox As Tordevik.Control.TextBox = __BuildControltxtVirtualPath()
            parser.AddParsedSubObject(virtualPathBox)
            Dim virtualPathTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtVirtualPathTip()
            parser.AddParsedSubObject(virtualPathTip)
            Dim absoluteUrlList As System.Web.UI.WebControls.RadioButtonList = __BuildControlRadioButtonListAbsoluteUrl()
            parser.AddParsedSubObject(absoluteUrlList)
            ' Index 11: the whole physical-path row, including its two cells and their three inner
            ' controls, counts as a single child.
            Dim physicalPathRow As System.Web.UI.HtmlControls.HtmlTableRow = __BuildControltrPhysicalPath()
            parser.AddParsedSubObject(physicalPathRow)
            Dim indexFileNameBox As Tordevik.Control.TextBox = __BuildControltxtIndexFileName()
            parser.AddParsedSubObject(indexFileNameBox)
            Dim indexFileNameTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtIndexFileNameTip()
            parser.AddParsedSubObject(indexFileNameTip)
            Dim indexFileNameValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer5()
            parser.AddParsedSubObject(indexFileNameValidator)
            Dim viewStateList As System.Web.UI.WebControls.RadioButtonList = __BuildControlradLstViewState()
            parser.AddParsedSubObject(viewStateList)
            Dim templatePathBox As Tordevik.Control.TextBox = __BuildControltxtTemplatePath()
            parser.AddParsedSubObject(templatePathBox)
            Dim templatePathTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControlSpan2()
            parser.AddParsedSubObject(templatePathTip)
            Dim indexTemplateBox As Tordevik.Control.TextBox = __BuildControltxtIndexTempatePage()
            parser.AddParsedSubObject(indexTemplateBox)
            Dim columnPathTypeList As System.Web.UI.WebControls.RadioButtonList = __BuildControlradlstColumnPathType()
            parser.AddParsedSubObject(columnPathTypeList)
            Dim columnDefaultNameBox As Tordevik.Control.TextBox = __BuildControltxtColumnDefaultName()
            parser.AddParsedSubObject(columnDefaultNameBox)
            Dim columnDefaultNameTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtColumnDefaultNameTip()
            parser.AddParsedSubObject(columnDefaultNameTip)
            Dim columnDefaultNameValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer23()
            parser.AddParsedSubObject(columnDefaultNameValidator)
            Dim specialPathTypeList As System.Web.UI.WebControls.RadioButtonList = __BuildControlradlstSpecialPathType()
            parser.AddParsedSubObject(specialPathTypeList)
            Dim specialDefaultNameBox As Tordevik.Control.TextBox = __BuildControltxtSpecialDefaultName()
            parser.AddParsedSubObject(specialDefaultNameBox)
            Dim specialDefaultNameTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtSpecialDefaultNameTip()
            parser.AddParsedSubObject(specialDefaultNameTip)
            Dim specialDefaultNameValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer7()
            parser.AddParsedSubObject(specialDefaultNameValidator)
            Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
            parser.AddParsedSubObject(summary)
            ' Once a render delegate is set, the container no longer renders its children by
            ' itself. __RenderContent2 must render each child, or that child will not appear.
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderContent2))
        End Sub

        ''' <summary>
        ''' Writes the content template's HTML from string literals and slices of the shared string
        ''' resource, rendering each child control by its index in parameterContainer.Controls.
        ''' Index 0 is the script manager proxy and index 29 is the summary; the full order is set
        ''' in __BuildControlContent2.
        ''' </summary>
        Private Sub __RenderContent2(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            __w.Write(vbCrLf & "    ")
            parameterContainer.Controls(0).RenderControl(__w)
            ' The script calls the client proxy generated for the service registered in
            ' __BuildControl__control3. The namespace path Tordevik.Web.Manage.service.physicalPath
            ' has to match that service. The value sent is whatever the virtual path box holds,
            ' which is "/" by default.
            __w.Write(vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        function getPhtysicalPath() {" & vbCrLf & "            Tordevik.Web.Manage.service.physicalPath.GetPhysicalPath($get(""")
            ' Client IDs are written at render time because they include the naming container's
            ' prefix, which the static text cannot know. The script needs the exact ID for $get.
            __w.Write(txtVirtualPath.ClientID)
            __w.Write(""").value, complate, error);" & vbCrLf & "        }" & vbCrLf & "        function complate(result) {" & vbCrLf & "            $get(""")
            __w.Write(txtPhysicalPath.ClientID)
            ' Copies a slice of the string resource, at offset 32466 with length 805, into the
            ' output. The slice sits between two writes of the physical-path box's client ID, so
            ' the markup on both sides has to stay in step with it.
            MyBase.WriteUTF8ResourceString(__w, 32466, 805, True)
            __w.Write(txtPhysicalPath.ClientID)
            ' Closes the complate function and the script element that were opened earlier in this
            ' method.
            __w.Write(""").value = """";" & vbCrLf & "            }" & vbCrLf & "        }" & vbCrLf & "      " & vbCrLf & "    </script>" & vbCrLf & vbCrLf & "    ")
            ' Index 1, the site-id hidden field, is rendered directly after the script block.
            parameterContainer.Controls(1).RenderControl(__w)
            ' Next slice: offset 33271, length 446. It starts where the previous slice ended,
            ' since 32466 + 805 = 33271, so the resource is read in order.
            MyBase.WriteUTF8ResourceString(__w, 33271, 446, False)
            ' Indexes 2 to 4 are the name box, its tip span and its validator, separated by
            ' whitespace.
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(4).RenderControl(__w)
            ' Closes the name row and opens the next row. Controls 5 to 7 (the domain box, its tip
            ' and its validator) render under the label written here.
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    站点绝对路径：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(6).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(7).RenderControl(__w)
            ' The next row holds controls 8 and 9: the virtual path box and its tip span.
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    站点相对路径：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(8).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(9).RenderControl(__w)
            ' The next row holds control 10, the absolute-URL radio list.
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    是否使用绝对路径：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(10).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            ")
            ' Index 11 renders the entire physical-path row, tr tags included, so no row markup is
            ' written around it.
            parameterContainer.Controls(11).RenderControl(__w)
            ' Third slice: offset 33717 = 33271 + 446, length 343, continuing through the resource
            ' in order.
            MyBase.WriteUTF8ResourceString(__w, 33717, 343, False)
            ' Indexes 12 to 14 are the index file name box, its tip and its validator.
            parameterContainer.Controls(12).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(13).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(14).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    首页浏览方式：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            ' Index 15, the view-mode radio list.
            parameterContainer.Controls(15).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    模板路径：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            ' Indexes 16 and 17 are the template path box and its help span, Span2.
            parameterContainer.Controls(16).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(17).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    首页模板：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            ' Index 18, the index template box, which has no tip or validator beside it.
            parameterContainer.Controls(18).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    栏目页保存目录：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            ' Index 19, the column directory radio list.
            parameterContainer.Controls(19).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    栏目页文件名：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            ' Indexes 20 to 22 are the column file name box, its tip and its validator.
            parameterContainer.Controls(20).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(21).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(22).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    专题页保存目录：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            ' Index 23, the special-page directory radio list.
            parameterContainer.Controls(23).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    专题页文件名：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            ' Indexes 24 to 26 are the special-page file name box, its tip and its validator.
            parameterContainer.Controls(24).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(25).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(26).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
            ' Indexes 27 and 28, the save and back buttons, render inside the submitWrap div that
            ' the preceding write opens.
            parameterContainer.Controls(27).RenderControl(__w)
            __w.Write(vbCrLf & "            ")
            parameterContainer.Controls(28).RenderControl(__w)
            __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
            ' The summary is written last, after the closing div tags and outside the buttons'
            ' div.
            parameterContainer.Controls(29).RenderControl(__w)
            __w.Write(vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_site_sitenow_aspx)
            ' Resolved against ~/admin/Site/, this path means ~/admin/form.master, the second
            ' entry in the dependency list. Moving the page to another folder changes what it
            ' resolves to.
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            ' The keys "navigator" and "content" must equal ContentPlaceHolder IDs in the master.
            ' The builder methods run later, when the master instantiates each placeholder's
            ' template.
            MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Set before __BuildControlTree and before any rendering, because __RenderContent2
            ' reads resource slices through this pointer.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Attaches the shared dependency list, built once in the constructor, to this
            ' instance.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' The value is a fixed literal, so it is identical for every instance and every
            ' request.
            Return -1150046564
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes straight to the base Page, which runs the full page lifecycle, including
            ' FrameworkInitialize above.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
