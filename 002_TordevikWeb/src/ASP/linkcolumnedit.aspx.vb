' Builds the admin page for editing a link-type column. The page sits inside a master page and
' fills two content slots. The "navigator" slot gets a breadcrumb. The "content" slot gets a form
' table of inputs and validators, a validation summary, submit and back buttons, and a hidden
' parent-id field. Every control is stored in a field of the base class, where the submit and back
' handlers are also bound. The render delegate then writes the table markup around the child
' controls by their position. So the order in which controls are added must match the indexes the
' renderer reads.
Imports Tordevik.Web
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
    ''' <summary>
    ''' Adds no logic of its own: it wires markup and controls onto the inherited edit-page class,
    ''' whose fields it fills and whose click handlers it binds.
    ''' </summary>
    Public Class admin_column_linkcolumnedit_aspx
        Inherits Tordevik.Web.Manage.Column.linkcolumnedit
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' These are shared across all instances, so the string resource and dependency list are
        ''' built by the first page constructed and reused by every later one.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode>
        Public Sub New()
            ' The app-relative path must be set before the resource and dependency calls below,
            ' which are resolved for this page.
            MyBase.AppRelativeVirtualPath = "~/admin/Column/linkcolumnedit.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' An upper bound of 3 gives four slots: the page itself, both master pages in its
                ' chain, and the footer user control it includes.
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/Column/linkcolumnedit.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                ' The wrapped list is kept in a shared field and attached to each request's page
                ' in FrameworkInitialize.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Casts the context profile to the default profile type; any profile object of another
        ''' type would make this cast throw.
        ''' </summary>
        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <DebuggerNonUserCode>
        Private Sub __BuildControlContent1(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Breadcrumb text reading "Home > Column management > Edit column", with the middle
            ' entry linking back to columnlist.aspx.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt; <a href=""columnlist.aspx"">栏目管理</a> &gt; 编辑栏目" & vbCrLf))
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControltxtColumnCode() As Label
            Dim label As New Label()
            ' Assigning the new control to the inherited field is what lets the base page's
            ' handlers read or set the column code.
            txtColumnCode = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "txtColumnCode"
            Return label
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtColumnCName() As TextBox
            Dim textBox As New TextBox()
            txtColumnCName = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtColumnCName"
            textBox.Width = New Unit(200.0R, UnitType.Pixel)
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
            ' The message reads "Column name cannot be empty".
            validator.ErrorMessage = "栏目名称不能为空"
            Return validator
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control2(__ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            ' The validator is added to the container's collection, so it runs only through that
            ' container.
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
            __ctrl.Add(validator)
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer1 = container
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer1"
            ' ContainerId names the ValidatorSummary whose ID is "summary1". All three containers
            ' on this page report to that same summary.
            container.ContainerId = "summary1"
            ' Nullable False makes the field required, alongside the non-empty string validator.
            container.Nullable = False
            container.Description = "栏目名称"
            ' Validation targets the control by its ID string, so renaming the textbox ID on the
            ' name textbox requires changing this value too.
            container.ControlToValidate = "txtColumnCName"
            __BuildControl__control2(container.Validators)
            Return container
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtColumnCNameTip() As HtmlGenericControl
            ' The tip span wraps the validator container between whitespace literals, so
            ' validation output appears beside the name box.
            Dim span As New HtmlGenericControl("span")
            txtColumnCNameTip = span
            span.TemplateControl = Me
            span.ID = "txtColumnCNameTip"
            Dim parser As IParserAccessor = span
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim container As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
            parser.AddParsedSubObject(container)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return span
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtColumnAlias() As TextBox
            Dim textBox As New TextBox()
            txtColumnAlias = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtColumnAlias"
            textBox.Width = New Unit(200.0R, UnitType.Pixel)
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtShowOrder() As TextBox
            Dim textBox As New TextBox()
            txtShowOrder = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtShowOrder"
            ' Starts at "0" so the numeric validator passes on a fresh form unless the user types
            ' a non-number.
            textBox.Text = "0"
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control5() As Tordevik.Control.Validator.InputNumberClientValidator
            Dim validator As New Tordevik.Control.Validator.InputNumberClientValidator()
            ' The message reads "Weight should be a number".
            validator.ErrorMessage = "权重应为数字。"
            Return validator
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control4(__ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control5()
            __ctrl.Add(validator)
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControlValidatorContainer7() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer7 = container
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer7"
            container.ContainerId = "summary1"
            container.Nullable = False
            container.Description = "栏目权重"
            ' Targets the show-order textbox, which is labelled "栏目权重" (column weight) in the
            ' rendered table.
            container.ControlToValidate = "txtShowOrder"
            __BuildControl__control4(container.Validators)
            Return container
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtShowOrderTip() As HtmlGenericControl
            Dim span As New HtmlGenericControl("span")
            txtShowOrderTip = span
            span.TemplateControl = Me
            span.ID = "txtShowOrderTip"
            Dim parser As IParserAccessor = span
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim container As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer7()
            parser.AddParsedSubObject(container)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return span
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControllblParent() As Literal
            Dim literal As New Literal()
            lblParent = literal
            literal.TemplateControl = Me
            literal.ID = "lblParent"
            Return literal
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtUrlAddress() As TextBox
            Dim textBox As New TextBox()
            txtUrlAddress = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtUrlAddress"
            textBox.Width = New Unit(400.0R, UnitType.Pixel)
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtUrlAddressTip() As HtmlGenericControl
            Dim span As New HtmlGenericControl("span")
            txtUrlAddressTip = span
            span.TemplateControl = Me
            span.ID = "txtUrlAddressTip"
            Dim parser As IParserAccessor = span
            ' The plain tip reads "The column's URL address". The URL's validator container is not
            ' inside this span; it is added as a separate sibling control.
            parser.AddParsedSubObject(New LiteralControl("栏目的URL地址 "))
            Return span
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control7() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
            ' The message reads "Link address cannot be empty."
            validator.ErrorMessage = "链接地址不能为空。"
            Return validator
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control6(__ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control7()
            __ctrl.Add(validator)
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControlValidatorContainer4() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer4 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer4"
            container.ContainerId = "summary1"
            container.Nullable = False
            container.Description = "栏目的URL地址"
            ' Ties the required-URL check to the textbox by its ID. The container itself is
            ' rendered right after the tip span.
            container.ControlToValidate = "txtUrlAddress"
            __BuildControl__control6(container.Validators)
            Return container
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtNaviPicture() As TextBox
            Dim textBox As New TextBox()
            txtNaviPicture = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtNaviPicture"
            textBox.Width = New Unit(300.0R, UnitType.Pixel)
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtIntroduction() As TextBox
            Dim textBox As New TextBox()
            txtIntroduction = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtIntroduction"
            ' Multi-line mode with the "ckeditor" CSS class, full container width and a fixed
            ' 300-pixel height.
            textBox.TextMode = TextBoxMode.MultiLine
            textBox.CssClass = "ckeditor"
            textBox.Width = New Unit(100.0R, UnitType.Percentage)
            textBox.Height = New Unit(300.0R, UnitType.Pixel)
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control9() As ListItem
            Dim item As New ListItem()
            ' Value "1" ("yes") starts selected, so a new form defaults to enabled unless the base
            ' page changes the selection.
            item.Value = "1"
            item.Selected = True
            item.Text = "是"
            Return item
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control10() As ListItem
            Dim item As New ListItem()
            ' Value "0" is the "no" option.
            item.Value = "0"
            item.Text = "否"
            Return item
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control8(__ctrl As ListItemCollection)
            Dim yesItem As ListItem = __BuildControl__control9()
            __ctrl.Add(yesItem)
            Dim noItem As ListItem = __BuildControl__control10()
            __ctrl.Add(noItem)
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControlrblIsEnable() As RadioButtonList
            Dim list As New RadioButtonList()
            rblIsEnable = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "rblIsEnable"
            list.Width = New Unit(150.0R, UnitType.Pixel)
            ' Flow layout with horizontal direction renders the yes/no pair inline rather than in
            ' a table.
            list.RepeatLayout = RepeatLayout.Flow
            list.RepeatDirection = RepeatDirection.Horizontal
            __BuildControl__control8(list.Items)
            Return list
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control12() As ListItem
            Dim item As New ListItem()
            item.Value = "1"
            item.Selected = True
            item.Text = "是"
            Return item
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control13() As ListItem
            Dim item As New ListItem()
            item.Value = "0"
            item.Text = "否"
            Return item
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control11(__ctrl As ListItemCollection)
            Dim yesItem As ListItem = __BuildControl__control12()
            __ctrl.Add(yesItem)
            Dim noItem As ListItem = __BuildControl__control13()
            __ctrl.Add(noItem)
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControlrblShowInNavigator() As RadioButtonList
            Dim list As New RadioButtonList()
            rblShowInNavigator = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "rblShowInNavigator"
            list.Width = New Unit(150.0R, UnitType.Pixel)
            ' Same yes/no items as the enable list, with "1" preselected; only the property order
            ' differs.
            list.RepeatDirection = RepeatDirection.Horizontal
            list.RepeatLayout = RepeatLayout.Flow
            __BuildControl__control11(list.Items)
            Return list
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
            Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
            ' Its ID "summary1" is the target named by each container's ContainerId.
            summary1 = summary
            summary.TemplateControl = Me
            summary.ApplyStyleSheetSkin(Me)
            summary.ID = "summary1"
            Return summary
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlButton7() As Tordevik.Control.Button
            Dim button As New Tordevik.Control.Button()
            Button7 = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "Button7"
            button.Text = "提 交"
            ' Client validation is enabled only on the submit button, so the back button posts
            ' without triggering the field checks.
            button.EnableClientValidate = True
            ' Removing before adding keeps exactly one subscription of btnOk_Click, even if this
            ' builder ran again for the same button.
            RemoveHandler button.Click, AddressOf MyBase.btnOk_Click
            AddHandler button.Click, AddressOf MyBase.btnOk_Click
            Return button
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlButton8() As Tordevik.Control.Button
            Dim button As New Tordevik.Control.Button()
            Button8 = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "Button8"
            button.Text = "返 回"
            ' The back button gets the same one-subscription pattern for btnBack_Click.
            RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
            AddHandler button.Click, AddressOf MyBase.btnBack_Click
            Return button
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlhidParentId() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidParentId = hidden
            hidden.TemplateControl = Me
            hidden.ID = "hidParentId"
            ' Forces the type attribute to "hidden" so the element posts its value without being
            ' shown.
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            Return hidden
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControlContent2(__ctrl As Control)
            ' The order of AddParsedSubObject calls defines the child indexes used by
            ' __RenderContent2. For example, the column label is index 0, the URL box 7, its tip
            ' 8, its validator 9 and the hidden field 17. Inserting or moving a control shifts
            ' every later index and misplaces the markup.
            Dim columnCodeLabel As Label = __BuildControltxtColumnCode()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(columnCodeLabel)
            Dim columnCNameBox As TextBox = __BuildControltxtColumnCName()
            parser.AddParsedSubObject(columnCNameBox)
            Dim columnCNameTip As HtmlGenericControl = __BuildControltxtColumnCNameTip()
            parser.AddParsedSubObject(columnCNameTip)
            Dim columnAliasBox As TextBox = __BuildControltxtColumnAlias()
            parser.AddParsedSubObject(columnAliasBox)
            Dim showOrderBox As TextBox = __BuildControltxtShowOrder()
            parser.AddParsedSubObject(showOrderBox)
            Dim showOrderTip As HtmlGenericControl = __BuildControltxtShowOrderTip()
            parser.AddParsedSubObject(showOrderTip)
            Dim parentLiteral As Literal = __BuildControllblParent()
            parser.AddParsedSubObject(parentLiteral)
            Dim urlAddressBox As TextBox = __BuildControltxtUrlAddress()
            parser.AddParsedSubObject(urlAddressBox)
            Dim urlAddressTip As HtmlGenericControl = __BuildControltxtUrlAddressTip()
            parser.AddParsedSubObject(urlAddressTip)
            Dim urlContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer4()
            parser.AddParsedSubObject(urlContainer)
            Dim naviPictureBox As TextBox = __BuildControltxtNaviPicture()
            parser.AddParsedSubObject(naviPictureBox)
            Dim introductionBox As TextBox = __BuildControltxtIntroduction()
            parser.AddParsedSubObject(introductionBox)
            Dim isEnableList As RadioButtonList = __BuildControlrblIsEnable()
            parser.AddParsedSubObject(isEnableList)
            Dim showInNavigatorList As RadioButtonList = __BuildControlrblShowInNavigator()
            parser.AddParsedSubObject(showInNavigatorList)
            Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsummary1()
            parser.AddParsedSubObject(summary)
            Dim okButton As Tordevik.Control.Button = __BuildControlButton7()
            parser.AddParsedSubObject(okButton)
            Dim backButton As Tordevik.Control.Button = __BuildControlButton8()
            parser.AddParsedSubObject(backButton)
            Dim parentIdHidden As HtmlInputHidden = __BuildControlhidParentId()
            parser.AddParsedSubObject(parentIdHidden)
            ' Replaces the container's default child rendering with __RenderContent2, which
            ' interleaves literal markup with the children by index.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
        End Sub

        Private Sub __RenderContent2(__w As HtmlTextWriter, parameterContainer As Control)
            ' Writes a slice of the page's string resource, given by offset and byte length, in
            ' front of the first control. This depends on SetStringResourcePointer having been
            ' called in FrameworkInitialize.
            MyBase.WriteUTF8ResourceString(__w, 221755, 339, False)
            ' Index 0 is the column-code label. Each following index must line up with the build
            ' order in __BuildControlContent2.
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    栏目名称" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    栏目别名" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    栏目权重" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    父栏目" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            ' Index 6 is the parent literal, shown under the "父栏目" (parent column) row heading.
            parameterContainer.Controls(6).RenderControl(__w)
            __w.Write(vbCrLf & "                   " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    链接地址" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(7).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(8).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            ' Index 9 is the URL validator container, rendered after the URL box and its tip in
            ' the same cell.
            parameterContainer.Controls(9).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    栏目图片" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(10).RenderControl(__w)
            ' More resource markup sits between the picture textbox (index 10) and the
            ' introduction textbox (index 11), and again before the enable list (index 12).
            MyBase.WriteUTF8ResourceString(__w, 222094, 368, False)
            parameterContainer.Controls(11).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 222462, 266, False)
            parameterContainer.Controls(12).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    是否在导航中显示" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(13).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        ")
            parameterContainer.Controls(14).RenderControl(__w)
            __w.Write(vbCrLf & "    </div>" & vbCrLf & "    <div class=""submitWrap"">" & vbCrLf & "        ")
            parameterContainer.Controls(15).RenderControl(__w)
            __w.Write(vbCrLf & "        &nbsp;" & vbCrLf & "        ")
            parameterContainer.Controls(16).RenderControl(__w)
            ' The last argument is True here, unlike the other resource writes; in
            ' WriteUTF8ResourceString that flag marks the slice as ASCII-only.
            MyBase.WriteUTF8ResourceString(__w, 222728, 294, True)
            ' The picture textbox's runtime client ID is written into the page's script. The
            ' literal that follows begins with a closing quote, so the ID lands inside a script
            ' string.
            __w.Write(txtNaviPicture.ClientID)
            ' The script calls finder.Popup() and defines successImgFile. That callback sets the
            ' value of the element whose ID arrives in data["selectFunctionData"] to the chosen
            ' URL.
            __w.Write(""";" & vbCrLf & "            finder.Popup();" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function successImgFile(url, data) {" & vbCrLf & "            //成功选择文件后要调用的函数" & vbCrLf & "            document.getElementById(data[""selectFunctionData""]).value = url;" & vbCrLf & "        }" & vbCrLf & "   " & vbCrLf & "    </script>" & vbCrLf & vbCrLf & "    ")
            ' Index 17, the hidden parent-id field, is rendered after the script block.
            parameterContainer.Controls(17).RenderControl(__w)
            __w.Write(vbCrLf & "    " & vbCrLf)
        End Sub

        <DebuggerNonUserCode>
        Private Sub __BuildControlTree(__ctrl As admin_column_linkcolumnedit_aspx)
            ' The master path is relative to this page's folder, so moving the page changes which
            ' master it resolves to.
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            ' Culture is set up before the content templates are registered, so it is in effect
            ' when they are later instantiated.
            Me.InitializeCulture()
            ' The names "navigator" and "content" must match content placeholder IDs in the master
            ' page, or the templates have nowhere to go.
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            ' These two literals are whitespace only; the visible page comes from the content
            ' templates.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode>
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs first, then the resource pointer is set, and only after
            ' that is the tree built. Rendering reads resource slices, so it needs the pointer in
            ' place.
            MyBase.FrameworkInitialize()
            ' Points this instance at the shared resource read by the first constructor, starting
            ' at offset zero.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Registers the master pages and user control as file dependencies, using the list
            ' prepared once in the constructor.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed value, so every instance of this page type reports the same type
            ' hash.
            Return -2074432169
        End Function

        <DebuggerNonUserCode>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            ' Delegates unchanged to the base page; the request lifecycle is driven there.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
