Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP

    Public Class admin_column_generalcolumnedit_aspx
        Inherits Tordevik.Web.Manage.Column.generalcolumnedit
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Column/generalcolumnedit.aspx"
            If Not admin_column_generalcolumnedit_aspx.__initialized Then
                admin_column_generalcolumnedit_aspx.__stringResource = MyBase.ReadStringResource()
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/Column/generalcolumnedit.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                admin_column_generalcolumnedit_aspx.__fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                admin_column_generalcolumnedit_aspx.__initialized = True
            End If
        End Sub

        '''<summary>
        '''Profile 属性。
        '''</summary>
        Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        '''<summary>
        '''ApplicationInstance 属性。
        '''</summary>
        Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControlshowColumnName() As HtmlGenericControl
            Dim ctl As HtmlGenericControl = New HtmlGenericControl("span")
            Me.showColumnName = ctl
            ctl.TemplateControl = Me
            ctl.ID = "showColumnName"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ServiceReference
            Dim reference As ServiceReference = New ServiceReference()
            reference.Path = "../service/column.asmx"
            Return reference
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ServiceReferenceCollection)
            Dim reference As ServiceReference = Me.__BuildControl__control3()
            __ctrl.Add(reference)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManagerProxy1() As ScriptManagerProxy
            Dim ctl As ScriptManagerProxy = New ScriptManagerProxy()
            Me.ScriptManagerProxy1 = ctl
            ctl.TemplateControl = Me
            ctl.ID = "ScriptManagerProxy1"
            Me.__BuildControl__control2(ctl.Services)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim ctlShowColumnName As HtmlGenericControl = Me.__BuildControlshowColumnName()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(ctlShowColumnName)
            Dim ctlScriptManagerProxy1 As ScriptManagerProxy = Me.__BuildControlScriptManagerProxy1()
            parser.AddParsedSubObject(ctlScriptManagerProxy1)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
        End Sub

        Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            MyBase.WriteUTF8ResourceString(__w, 177652, 1488, False)
            __w.Write(Me.txtListHtmlTempletPage.ClientID)
            __w.Write(""").value = path;" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function temple_txtListDynamicTempletPage(path) {" & vbCrLf & "            $get(""")
            __w.Write(Me.txtListDynamicTempletPage.ClientID)
            __w.Write(""").value = path;" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function temple_txtContentHtmlTempletPage(path) {" & vbCrLf & "            $get(""")
            __w.Write(Me.txtContentHtmlTempletPage.ClientID)
            __w.Write(""").value = path;" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function temple_txtContentDynamicTempletPagee(path) {" & vbCrLf & "            $get(""")
            __w.Write(Me.txtContentDynamicTempletPage.ClientID)
            __w.Write(""").value = path;" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function showContentHtmlPagePathRule() {" & vbCrLf & "            var aa = String.format(""$('#{0}').val"", """)
            __w.Write(Me.txtContentHtmlPagePathRule.ClientID)
            __w.Write(""");" & vbCrLf & "            showPathRuleDialog('设置内容页命名规则', 'setContentHtmlPagePathRule', aa, 500, 270);" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function setContentHtmlPagePathRule(result) {" & vbCrLf & "            $get(""")
            __w.Write(Me.txtContentHtmlPagePathRule.ClientID)
            __w.Write(""").value = result;" & vbCrLf & "        }" & vbCrLf & vbCrLf & vbCrLf & "     " & vbCrLf & "    </script>" & vbCrLf & vbCrLf & "    首页 &gt;<a href=""columnlist.aspx"">栏目管理</a> &gt; 编辑栏目" & vbCrLf & "    &gt; ")
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "    ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtColumnCode() As Label
            Dim ctl As Label = New Label()
            Me.txtColumnCode = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtColumnCode"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtColumnCName() As TextBox
            Dim ctl As TextBox = New TextBox()
            Me.txtColumnCName = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtColumnCName"
            ctl.Width = New Unit(200.0R, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "栏目名称不能为空"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control5()
            __ctrl.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
            Me.ValidatorContainer1 = container
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer1"
            container.ContainerId = "summary1"
            container.Description = "栏目名称"
            container.ControlToValidate = "txtColumnCName"
            container.Nullable = False
            Me.__BuildControl__control4(container.Validators)
            Return container
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtColumnCNameTip() As HtmlGenericControl
            Dim ctl As HtmlGenericControl = New HtmlGenericControl("span")
            Me.txtColumnCNameTip = ctl
            ctl.TemplateControl = Me
            ctl.ID = "txtColumnCNameTip"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim container As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer1()
            parser.AddParsedSubObject(container)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtColumnAlias() As TextBox
            Dim ctl As TextBox = New TextBox()
            Me.txtColumnAlias = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtColumnAlias"
            ctl.Width = New Unit(200.0R, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblParent() As Literal
            Dim ctl As Literal = New Literal()
            Me.lblParent = ctl
            ctl.TemplateControl = Me
            ctl.ID = "lblParent"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblModel() As Label
            Dim ctl As Label = New Label()
            Me.lblModel = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lblModel"
            ctl.Text = ""
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtNaviPicture() As TextBox
            Dim ctl As TextBox = New TextBox()
            Me.txtNaviPicture = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtNaviPicture"
            ctl.Width = New Unit(300.0R, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtNaviPosition() As TextBox
            Dim ctl As TextBox = New TextBox()
            Me.txtNaviPosition = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtNaviPosition"
            ctl.TextMode = TextBoxMode.MultiLine
            ctl.Width = New Unit(100.0R, UnitType.Percentage)
            ctl.Height = New Unit(50.0R, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtContentPosition() As TextBox
            Dim ctl As TextBox = New TextBox()
            Me.txtContentPosition = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtContentPosition"
            ctl.TextMode = TextBoxMode.MultiLine
            ctl.Width = New Unit(100.0R, UnitType.Percentage)
            ctl.Height = New Unit(50.0R, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtIntroduction() As TextBox
            Dim ctl As TextBox = New TextBox()
            Me.txtIntroduction = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtIntroduction"
            ctl.TextMode = TextBoxMode.MultiLine
            ctl.CssClass = "ckeditor"
            ctl.Width = New Unit(100.0R, UnitType.Percentage)
            ctl.Height = New Unit(300.0R, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtMetaKeywords() As TextBox
            Dim ctl As TextBox = New TextBox()
            Me.txtMetaKeywords = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtMetaKeywords"
            ctl.Width = New Unit(100.0R, UnitType.Percentage)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtMetaDescription() As TextBox
            Dim ctl As TextBox = New TextBox()
            Me.txtMetaDescription = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtMetaDescription"
            ctl.TextMode = TextBoxMode.MultiLine
            ctl.Width = New Unit(100.0R, UnitType.Percentage)
            ctl.Height = New Unit(50.0R, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtShowOrder() As TextBox
            Dim ctl As TextBox = New TextBox()
            Me.txtShowOrder = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtShowOrder"
            ctl.Text = "0"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As Tordevik.Control.Validator.InputNumberClientValidator
            Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = New Tordevik.Control.Validator.InputNumberClientValidator()
            validator.ErrorMessage = "权重应为数字"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control7()
            __ctrl.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer7() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
            Me.ValidatorContainer7 = container
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer7"
            container.ContainerId = "summary1"
            container.Nullable = False
            container.ControlToValidate = "txtShowOrder"
            Me.__BuildControl__control6(container.Validators)
            Return container
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtShowOrderTip() As HtmlGenericControl
            Dim ctl As HtmlGenericControl = New HtmlGenericControl("span")
            Me.txtShowOrderTip = ctl
            ctl.TemplateControl = Me
            ctl.ID = "txtShowOrderTip"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim container As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer7()
            parser.AddParsedSubObject(container)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "1"
            item.Text = "是"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "0"
            item.Text = "否"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As ListItemCollection)
            Dim firstItem As ListItem = Me.__BuildControl__control9()
            __ctrl.Add(firstItem)
            Dim secondItem As ListItem = Me.__BuildControl__control10()
            __ctrl.Add(secondItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrblIsEnable() As RadioButtonList
            Dim ctl As RadioButtonList = New RadioButtonList()
            Me.rblIsEnable = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "rblIsEnable"
            ctl.Width = New Unit(150.0R, UnitType.Pixel)
            ctl.RepeatLayout = RepeatLayout.Flow
            ctl.RepeatDirection = RepeatDirection.Horizontal
            Me.__BuildControl__control8(ctl.Items)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "1"
            item.Text = "是"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "0"
            item.Text = "否"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As ListItemCollection)
            Dim firstItem As ListItem = Me.__BuildControl__control12()
            __ctrl.Add(firstItem)
            Dim secondItem As ListItem = Me.__BuildControl__control13()
            __ctrl.Add(secondItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrblShowInNavigator() As RadioButtonList
            Dim ctl As RadioButtonList = New RadioButtonList()
            Me.rblShowInNavigator = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "rblShowInNavigator"
            ctl.Width = New Unit(150.0R, UnitType.Pixel)
            ctl.RepeatDirection = RepeatDirection.Horizontal
            ctl.RepeatLayout = RepeatLayout.Flow
            Me.__BuildControl__control11(ctl.Items)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "1"
            item.Text = "是"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "0"
            item.Text = "否"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As ListItemCollection)
            Dim firstItem As ListItem = Me.__BuildControl__control15()
            __ctrl.Add(firstItem)
            Dim secondItem As ListItem = Me.__BuildControl__control16()
            __ctrl.Add(secondItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrblAllowContribute() As RadioButtonList
            Dim ctl As RadioButtonList = New RadioButtonList()
            Me.rblAllowContribute = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "rblAllowContribute"
            ctl.Width = New Unit(150.0R, UnitType.Pixel)
            ctl.RepeatDirection = RepeatDirection.Horizontal
            ctl.RepeatLayout = RepeatLayout.Flow
            Me.__BuildControl__control14(ctl.Items)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "1"
            item.Text = "是"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "0"
            item.Text = "否"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal __ctrl As ListItemCollection)
            Dim firstItem As ListItem = Me.__BuildControl__control18()
            __ctrl.Add(firstItem)
            Dim secondItem As ListItem = Me.__BuildControl__control19()
            __ctrl.Add(secondItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrblAllowComment() As RadioButtonList
            Dim ctl As RadioButtonList = New RadioButtonList()
            Me.rblAllowComment = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "rblAllowComment"
            ctl.Width = New Unit(150.0R, UnitType.Pixel)
            ctl.RepeatDirection = RepeatDirection.Horizontal
            ctl.RepeatLayout = RepeatLayout.Flow
            Me.__BuildControl__control17(ctl.Items)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListVoteGroup() As DropDownList
            Dim ctl As DropDownList = New DropDownList()
            Me.DropDownListVoteGroup = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "DropDownListVoteGroup"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "1"
            item.Text = "是"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "0"
            item.Text = "否"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control20(ByVal __ctrl As ListItemCollection)
            Dim firstItem As ListItem = Me.__BuildControl__control21()
            __ctrl.Add(firstItem)
            Dim secondItem As ListItem = Me.__BuildControl__control22()
            __ctrl.Add(secondItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrblAllowContent() As RadioButtonList
            Dim ctl As RadioButtonList = New RadioButtonList()
            Me.rblAllowContent = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "rblAllowContent"
            ctl.Width = New Unit(150.0R, UnitType.Pixel)
            ctl.RepeatDirection = RepeatDirection.Horizontal
            ctl.RepeatLayout = RepeatLayout.Flow
            Me.__BuildControl__control20(ctl.Items)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldplFieldClass() As DropDownList
            Dim ctl As DropDownList = New DropDownList()
            Me.dplFieldClass = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "dplFieldClass"
            ctl.Width = New Unit(150.0R, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "1"
            item.Selected = True
            item.Text = "动态浏览"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "0"
            item.Text = "生成静态文件"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control23(ByVal __ctrl As ListItemCollection)
            Dim firstItem As ListItem = Me.__BuildControl__control24()
            __ctrl.Add(firstItem)
            Dim secondItem As ListItem = Me.__BuildControl__control25()
            __ctrl.Add(secondItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrblIsListDynamicView() As RadioButtonList
            Dim ctl As RadioButtonList = New RadioButtonList()
            Me.rblIsListDynamicView = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "rblIsListDynamicView"
            ctl.Width = New Unit(150.0R, UnitType.Pixel)
            ctl.RepeatDirection = RepeatDirection.Horizontal
            ctl.RepeatLayout = RepeatLayout.Flow
            Me.__BuildControl__control23(ctl.Items)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtListDynamicTempletPage() As TextBox
            Dim ctl As TextBox = New TextBox()
            Me.txtListDynamicTempletPage = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtListDynamicTempletPage"
            ctl.Width = New Unit(300.0R, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtListHtmlTempletPage() As TextBox
            Dim ctl As TextBox = New TextBox()
            Me.txtListHtmlTempletPage = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtListHtmlTempletPage"
            ctl.Width = New Unit(300.0R, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtColumnHtmlPageName() As TextBox
            Dim ctl As TextBox = New TextBox()
            Me.txtColumnHtmlPageName = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtColumnHtmlPageName"
            ctl.Width = New Unit(300.0R, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "1"
            item.Text = "动态浏览"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "0"
            item.Selected = True
            item.Text = "生成静态文件"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control26(ByVal __ctrl As ListItemCollection)
            Dim firstItem As ListItem = Me.__BuildControl__control27()
            __ctrl.Add(firstItem)
            Dim secondItem As ListItem = Me.__BuildControl__control28()
            __ctrl.Add(secondItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrblIsContentDynamicView() As RadioButtonList
            Dim ctl As RadioButtonList = New RadioButtonList()
            Me.rblIsContentDynamicView = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "rblIsContentDynamicView"
            ctl.Width = New Unit(150.0R, UnitType.Pixel)
            ctl.RepeatDirection = RepeatDirection.Horizontal
            ctl.RepeatLayout = RepeatLayout.Flow
            Me.__BuildControl__control26(ctl.Items)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtContentHtmlTempletPage() As TextBox
            Dim ctl As TextBox = New TextBox()
            Me.txtContentHtmlTempletPage = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtContentHtmlTempletPage"
            ctl.Width = New Unit(300.0R, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtContentDynamicTempletPage() As TextBox
            Dim ctl As TextBox = New TextBox()
            Me.txtContentDynamicTempletPage = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtContentDynamicTempletPage"
            ctl.Width = New Unit(300.0R, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtContentHtmlPagePathRule() As TextBox
            Dim ctl As TextBox = New TextBox()
            Me.txtContentHtmlPagePathRule = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtContentHtmlPagePathRule"
            ctl.Width = New Unit(500.0R, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "开放浏览"
            item.Value = "1"
            item.Selected = True
            CType(item, IAttributeAccessor).SetAttribute("onclick", "changePurviewType(this)")
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "要求登录"
            item.Value = "2"
            CType(item, IAttributeAccessor).SetAttribute("onclick", "changePurviewType(this)")
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "指定用户组"
            item.Value = "3"
            CType(item, IAttributeAccessor).SetAttribute("onclick", "changePurviewType(this)")
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control29(ByVal __ctrl As ListItemCollection)
            Dim firstItem As ListItem = Me.__BuildControl__control30()
            __ctrl.Add(firstItem)
            Dim secondItem As ListItem = Me.__BuildControl__control31()
            __ctrl.Add(secondItem)
            Dim thirdItem As ListItem = Me.__BuildControl__control32()
            __ctrl.Add(thirdItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrdpurView() As RadioButtonList
            Dim ctl As RadioButtonList = New RadioButtonList()
            Me.rdpurView = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "rdpurView"
            ctl.RepeatColumns = 3
            ctl.RepeatLayout = RepeatLayout.Flow
            Me.__BuildControl__control29(ctl.Items)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "textright")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 100px")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            指定用户组" & vbCrLf & "                        "))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldropUserGroup() As CheckBoxList
            Dim ctl As CheckBoxList = New CheckBoxList()
            Me.dropUserGroup = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "dropUserGroup"
            ctl.RepeatLayout = RepeatLayout.Flow
            ctl.RepeatColumns = 10
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim groupList As CheckBoxList = Me.__BuildControldropUserGroup()
            parser.AddParsedSubObject(groupList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control33(ByVal __ctrl As HtmlTableCellCollection)
            Dim labelCell As HtmlTableCell = Me.__BuildControl__control34()
            __ctrl.Add(labelCell)
            Dim valueCell As HtmlTableCell = Me.__BuildControl__control35()
            __ctrl.Add(valueCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlsetUserGroup() As HtmlTableRow
            Dim row As HtmlTableRow = New HtmlTableRow()
            Me.setUserGroup = row
            row.TemplateControl = Me
            CType(row, IAttributeAccessor).SetAttribute("style", "display: none")
            row.ID = "setUserGroup"
            Me.__BuildControl__control33(row.Cells)
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtAwardScord() As TextBox
            Dim ctl As TextBox = New TextBox()
            Me.txtAwardScord = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtAwardScord"
            ctl.Text = "0"
            ctl.Width = New Unit(30.0R, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As Tordevik.Control.Validator.InputNumberClientValidator
            Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = New Tordevik.Control.Validator.InputNumberClientValidator()
            validator.ErrorMessage = "积分应为数字"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control36(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control37()
            __ctrl.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer12() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
            Me.ValidatorContainer12 = container
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer12"
            container.ContainerId = "summary1"
            container.Description = "会员在此栏目发表信息时可以得到的积分"
            container.ControlToValidate = "txtAwardScord"
            Me.__BuildControl__control36(container.Validators)
            Return container
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtAwardScordTip() As HtmlGenericControl
            Dim ctl As HtmlGenericControl = New HtmlGenericControl("span")
            Me.txtAwardScordTip = ctl
            ctl.TemplateControl = Me
            ctl.ID = "txtAwardScordTip"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim container As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer12()
            parser.AddParsedSubObject(container)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "选择积分类型"
            item.Value = "0"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control38(ByVal __ctrl As ListItemCollection)
            Dim firstItem As ListItem = Me.__BuildControl__control39()
            __ctrl.Add(firstItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldropScordType() As DropDownList
            Dim ctl As DropDownList = New DropDownList()
            Me.dropScordType = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "dropScordType"
            Me.__BuildControl__control38(ctl.Items)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSpendScore() As TextBox
            Dim ctl As TextBox = New TextBox()
            Me.txtSpendScore = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtSpendScore"
            ctl.Width = New Unit(30.0R, UnitType.Pixel)
            ctl.Text = "0"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As Tordevik.Control.Validator.InputNumberClientValidator
            Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = New Tordevik.Control.Validator.InputNumberClientValidator()
            validator.ErrorMessage = "积分应为数字"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control40(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control41()
            __ctrl.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer13() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
            Me.ValidatorContainer13 = container
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer13"
            container.ContainerId = "summary1"
            container.Description = "会员在此栏目下阅读内容时，该内容默认的收费积分数"
            container.ControlToValidate = "txtSpendScore"
            Me.__BuildControl__control40(container.Validators)
            Return container
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSpendScoreTip() As HtmlGenericControl
            Dim ctl As HtmlGenericControl = New HtmlGenericControl("span")
            Me.txtSpendScoreTip = ctl
            ctl.TemplateControl = Me
            ctl.ID = "txtSpendScoreTip"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim container As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer13()
            parser.AddParsedSubObject(container)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadioButton1() As RadioButton
            Dim ctl As RadioButton = New RadioButton()
            Me.RadioButton1 = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "RadioButton1"
            ctl.GroupName = "charge"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadioButton4() As RadioButton
            Dim ctl As RadioButton = New RadioButton()
            Me.RadioButton4 = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "RadioButton4"
            ctl.GroupName = "charge"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtHours() As TextBox
            Dim ctl As TextBox = New TextBox()
            Me.txtHours = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtHours"
            ctl.Text = "0"
            ctl.Width = New Unit(30.0R, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadioButton2() As RadioButton
            Dim ctl As RadioButton = New RadioButton()
            Me.RadioButton2 = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "RadioButton2"
            ctl.GroupName = "charge"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtTimes() As TextBox
            Dim ctl As TextBox = New TextBox()
            Me.txtTimes = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtTimes"
            ctl.Text = "0"
            ctl.Width = New Unit(30.0R, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadioButton3() As RadioButton
            Dim ctl As RadioButton = New RadioButton()
            Me.RadioButton3 = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "RadioButton3"
            ctl.GroupName = "charge"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadioButton5() As RadioButton
            Dim ctl As RadioButton = New RadioButton()
            Me.RadioButton5 = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "RadioButton5"
            ctl.GroupName = "charge"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadioButton6() As RadioButton
            Dim ctl As RadioButton = New RadioButton()
            Me.RadioButton6 = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "RadioButton6"
            ctl.GroupName = "charge"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadioButton7() As RadioButton
            Dim ctl As RadioButton = New RadioButton()
            Me.RadioButton7 = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "RadioButton7"
            ctl.GroupName = "charge"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtMinScore() As TextBox
            Dim ctl As TextBox = New TextBox()
            Me.txtMinScore = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtMinScore"
            ctl.Width = New Unit(30.0R, UnitType.Pixel)
            ctl.Text = "0"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As Tordevik.Control.Validator.CustomClientValidator
            Dim validator As Tordevik.Control.Validator.CustomClientValidator = New Tordevik.Control.Validator.CustomClientValidator()
            validator.ClientFunction = "ValidateTxtHours"
            validator.ErrorMessage = ""
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control42(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.CustomClientValidator = Me.__BuildControl__control43()
            __ctrl.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer15() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
            Me.ValidatorContainer15 = container
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer15"
            container.ContainerId = "summary1"
            container.Description = "距离上次收费时间"
            container.ControlToValidate = "txtHours"
            Me.__BuildControl__control42(container.Validators)
            Return container
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtHoursDiv() As HtmlGenericControl
            Dim ctl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.txtHoursDiv = ctl
            ctl.TemplateControl = Me
            ctl.ID = "txtHoursDiv"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim container As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer15()
            parser.AddParsedSubObject(container)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPercentage() As TextBox
            Dim ctl As TextBox = New TextBox()
            Me.txtPercentage = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtPercentage"
            ctl.Text = "0"
            ctl.Width = New Unit(30.0R, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As Tordevik.Control.Validator.InputDecimalClientValidator
            Dim validator As Tordevik.Control.Validator.InputDecimalClientValidator = New Tordevik.Control.Validator.InputDecimalClientValidator()
            validator.ErrorMessage = "分成比例应为数字"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control44(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputDecimalClientValidator = Me.__BuildControl__control45()
            __ctrl.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer14() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
            Me.ValidatorContainer14 = container
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer14"
            container.ContainerId = "summary1"
            container.Description = "会员在此栏目下添加内容时，该内容默认的分成比例"
            container.ControlToValidate = "txtPercentage"
            Me.__BuildControl__control44(container.Validators)
            Return container
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPercentageTip() As HtmlGenericControl
            Dim ctl As HtmlGenericControl = New HtmlGenericControl("span")
            Me.txtPercentageTip = ctl
            ctl.TemplateControl = Me
            ctl.ID = "txtPercentageTip"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim container As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer14()
            parser.AddParsedSubObject(container)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlButton5() As Tordevik.Control.Button
            Dim button As Tordevik.Control.Button = New Tordevik.Control.Button()
            Me.Button5 = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "Button5"
            button.Text = "提 交"
            button.EnableClientValidate = True
            RemoveHandler button.Click, AddressOf MyBase.btnOk_Click
            AddHandler button.Click, AddressOf MyBase.btnOk_Click
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlButton6() As Tordevik.Control.Button
            Dim button As Tordevik.Control.Button = New Tordevik.Control.Button()
            Me.Button6 = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "Button6"
            button.Text = "返 回"
            RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
            AddHandler button.Click, AddressOf MyBase.btnBack_Click
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
            Dim summary As Tordevik.Control.Validator.ValidatorSummary = New Tordevik.Control.Validator.ValidatorSummary()
            Me.summary1 = summary
            summary.TemplateControl = Me
            summary.ApplyStyleSheetSkin(Me)
            summary.ID = "summary1"
            Return summary
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlIsCreate() As HtmlInputHidden
            Dim hidden As HtmlInputHidden = New HtmlInputHidden()
            Me.IsCreate = hidden
            hidden.TemplateControl = Me
            hidden.ID = "IsCreate"
            hidden.Value = "false"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidParentId() As HtmlInputHidden
            Dim hidden As HtmlInputHidden = New HtmlInputHidden()
            Me.hidParentId = hidden
            hidden.TemplateControl = Me
            hidden.ID = "hidParentId"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidModelId() As HtmlInputHidden
            Dim hidden As HtmlInputHidden = New HtmlInputHidden()
            Me.hidModelId = hidden
            hidden.TemplateControl = Me
            hidden.ID = "hidModelId"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim ctlTxtColumnCode As Label = Me.__BuildControltxtColumnCode()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(ctlTxtColumnCode)
            Dim ctlTxtColumnCName As TextBox = Me.__BuildControltxtColumnCName()
            parser.AddParsedSubObject(ctlTxtColumnCName)
            Dim ctlTxtColumnCNameTip As HtmlGenericControl = Me.__BuildControltxtColumnCNameTip()
            parser.AddParsedSubObject(ctlTxtColumnCNameTip)
            Dim ctlTxtColumnAlias As TextBox = Me.__BuildControltxtColumnAlias()
            parser.AddParsedSubObject(ctlTxtColumnAlias)
            Dim ctlLblParent As Literal = Me.__BuildControllblParent()
            parser.AddParsedSubObject(ctlLblParent)
            Dim ctlLblModel As Label = Me.__BuildControllblModel()
            parser.AddParsedSubObject(ctlLblModel)
            Dim ctlTxtNaviPicture As TextBox = Me.__BuildControltxtNaviPicture()
            parser.AddParsedSubObject(ctlTxtNaviPicture)
            Dim ctlTxtNaviPosition As TextBox = Me.__BuildControltxtNaviPosition()
            parser.AddParsedSubObject(ctlTxtNaviPosition)
            Dim ctlTxtContentPosition As TextBox = Me.__BuildControltxtContentPosition()
            parser.AddParsedSubObject(ctlTxtContentPosition)
            Dim ctlTxtIntroduction As TextBox = Me.__BuildControltxtIntroduction()
            parser.AddParsedSubObject(ctlTxtIntroduction)
            Dim ctlTxtMetaKeywords As TextBox = Me.__BuildControltxtMetaKeywords()
            parser.AddParsedSubObject(ctlTxtMetaKeywords)
            Dim ctlTxtMetaDescription As TextBox = Me.__BuildControltxtMetaDescription()
            parser.AddParsedSubObject(ctlTxtMetaDescription)
            Dim ctlTxtShowOrder As TextBox = Me.__BuildControltxtShowOrder()
            parser.AddParsedSubObject(ctlTxtShowOrder)
            Dim ctlTxtShowOrderTip As HtmlGenericControl = Me.__BuildControltxtShowOrderTip()
            parser.AddParsedSubObject(ctlTxtShowOrderTip)
            Dim ctlRblIsEnable As RadioButtonList = Me.__BuildControlrblIsEnable()
            parser.AddParsedSubObject(ctlRblIsEnable)
            Dim ctlRblShowInNavigator As RadioButtonList = Me.__BuildControlrblShowInNavigator()
            parser.AddParsedSubObject(ctlRblShowInNavigator)
            Dim ctlRblAllowContribute As RadioButtonList = Me.__BuildControlrblAllowContribute()
            parser.AddParsedSubObject(ctlRblAllowContribute)
            Dim ctlRblAllowComment As RadioButtonList = Me.__BuildControlrblAllowComment()
            parser.AddParsedSubObject(ctlRblAllowComment)
            Dim ctlDropDownListVoteGroup As DropDownList = Me.__BuildControlDropDownListVoteGroup()
            parser.AddParsedSubObject(ctlDropDownListVoteGroup)
            Dim ctlRblAllowContent As RadioButtonList = Me.__BuildControlrblAllowContent()
            parser.AddParsedSubObject(ctlRblAllowContent)
            Dim ctlDplFieldClass As DropDownList = Me.__BuildControldplFieldClass()
            parser.AddParsedSubObject(ctlDplFieldClass)
            Dim ctlRblIsListDynamicView As RadioButtonList = Me.__BuildControlrblIsListDynamicView()
            parser.AddParsedSubObject(ctlRblIsListDynamicView)
            Dim ctlTxtListDynamicTempletPage As TextBox = Me.__BuildControltxtListDynamicTempletPage()
            parser.AddParsedSubObject(ctlTxtListDynamicTempletPage)
            Dim ctlTxtListHtmlTempletPage As TextBox = Me.__BuildControltxtListHtmlTempletPage()
            parser.AddParsedSubObject(ctlTxtListHtmlTempletPage)
            Dim ctlTxtColumnHtmlPageName As TextBox = Me.__BuildControltxtColumnHtmlPageName()
            parser.AddParsedSubObject(ctlTxtColumnHtmlPageName)
            Dim ctlRblIsContentDynamicView As RadioButtonList = Me.__BuildControlrblIsContentDynamicView()
            parser.AddParsedSubObject(ctlRblIsContentDynamicView)
            Dim ctlTxtContentHtmlTempletPage As TextBox = Me.__BuildControltxtContentHtmlTempletPage()
            parser.AddParsedSubObject(ctlTxtContentHtmlTempletPage)
            Dim ctlTxtContentDynamicTempletPage As TextBox = Me.__BuildControltxtContentDynamicTempletPage()
            parser.AddParsedSubObject(ctlTxtContentDynamicTempletPage)
            Dim ctlTxtContentHtmlPagePathRule As TextBox = Me.__BuildControltxtContentHtmlPagePathRule()
            parser.AddParsedSubObject(ctlTxtContentHtmlPagePathRule)
            Dim ctlRdpurView As RadioButtonList = Me.__BuildControlrdpurView()
            parser.AddParsedSubObject(ctlRdpurView)
            Dim ctlSetUserGroup As HtmlTableRow = Me.__BuildControlsetUserGroup()
            parser.AddParsedSubObject(ctlSetUserGroup)
            Dim ctlTxtAwardScord As TextBox = Me.__BuildControltxtAwardScord()
            parser.AddParsedSubObject(ctlTxtAwardScord)
            Dim ctlTxtAwardScordTip As HtmlGenericControl = Me.__BuildControltxtAwardScordTip()
            parser.AddParsedSubObject(ctlTxtAwardScordTip)
            Dim ctlDropScordType As DropDownList = Me.__BuildControldropScordType()
            parser.AddParsedSubObject(ctlDropScordType)
            Dim ctlTxtSpendScore As TextBox = Me.__BuildControltxtSpendScore()
            parser.AddParsedSubObject(ctlTxtSpendScore)
            Dim ctlTxtSpendScoreTip As HtmlGenericControl = Me.__BuildControltxtSpendScoreTip()
            parser.AddParsedSubObject(ctlTxtSpendScoreTip)
            Dim ctlRadioButton1 As RadioButton = Me.__BuildControlRadioButton1()
            parser.AddParsedSubObject(ctlRadioButton1)
            Dim ctlRadioButton4 As RadioButton = Me.__BuildControlRadioButton4()
            parser.AddParsedSubObject(ctlRadioButton4)
            Dim ctlTxtHours As TextBox = Me.__BuildControltxtHours()
            parser.AddParsedSubObject(ctlTxtHours)
            Dim ctlRadioButton2 As RadioButton = Me.__BuildControlRadioButton2()
            parser.AddParsedSubObject(ctlRadioButton2)
            Dim ctlTxtTimes As TextBox = Me.__BuildControltxtTimes()
            parser.AddParsedSubObject(ctlTxtTimes)
            Dim ctlRadioButton3 As RadioButton = Me.__BuildControlRadioButton3()
            parser.AddParsedSubObject(ctlRadioButton3)
            Dim ctlRadioButton5 As RadioButton = Me.__BuildControlRadioButton5()
            parser.AddParsedSubObject(ctlRadioButton5)
            Dim ctlRadioButton6 As RadioButton = Me.__BuildControlRadioButton6()
            parser.AddParsedSubObject(ctlRadioButton6)
            Dim ctlRadioButton7 As RadioButton = Me.__BuildControlRadioButton7()
            parser.AddParsedSubObject(ctlRadioButton7)
            Dim ctlTxtMinScore As TextBox = Me.__BuildControltxtMinScore()
            parser.AddParsedSubObject(ctlTxtMinScore)
            Dim ctlTxtHoursDiv As HtmlGenericControl = Me.__BuildControltxtHoursDiv()
            parser.AddParsedSubObject(ctlTxtHoursDiv)
            Dim ctlTxtPercentage As TextBox = Me.__BuildControltxtPercentage()
            parser.AddParsedSubObject(ctlTxtPercentage)
            Dim ctlTxtPercentageTip As HtmlGenericControl = Me.__BuildControltxtPercentageTip()
            parser.AddParsedSubObject(ctlTxtPercentageTip)
            Dim ctlButton5 As Tordevik.Control.Button = Me.__BuildControlButton5()
            parser.AddParsedSubObject(ctlButton5)
            Dim ctlButton6 As Tordevik.Control.Button = Me.__BuildControlButton6()
            parser.AddParsedSubObject(ctlButton6)
            Dim ctlSummary1 As Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsummary1()
            parser.AddParsedSubObject(ctlSummary1)
            Dim ctlIsCreate As HtmlInputHidden = Me.__BuildControlIsCreate()
            parser.AddParsedSubObject(ctlIsCreate)
            Dim ctlHidParentId As HtmlInputHidden = Me.__BuildControlhidParentId()
            parser.AddParsedSubObject(ctlHidParentId)
            Dim ctlHidModelId As HtmlInputHidden = Me.__BuildControlhidModelId()
            parser.AddParsedSubObject(ctlHidModelId)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent2))
        End Sub

        Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            MyBase.WriteUTF8ResourceString(__w, 179140, 849, False)
            parameterContainer.Controls(0).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 179989, 286, False)
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(2).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 180275, 286, False)
            parameterContainer.Controls(3).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 180561, 286, False)
            parameterContainer.Controls(4).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 180847, 330, False)
            parameterContainer.Controls(5).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 181177, 315, False)
            parameterContainer.Controls(6).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 181492, 514, False)
            parameterContainer.Controls(7).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 182006, 309, False)
            parameterContainer.Controls(8).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 182315, 298, False)
            parameterContainer.Controls(9).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 182613, 337, False)
            parameterContainer.Controls(10).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 182950, 307, False)
            parameterContainer.Controls(11).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 183257, 527, False)
            parameterContainer.Controls(12).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(13).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 183784, 286, False)
            parameterContainer.Controls(14).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 184070, 298, False)
            parameterContainer.Controls(15).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 184368, 416, False)
            parameterContainer.Controls(16).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 184784, 407, False)
            parameterContainer.Controls(17).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 185191, 384, False)
            parameterContainer.Controls(18).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 185575, 318, False)
            parameterContainer.Controls(19).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 185893, 414, False)
            parameterContainer.Controls(20).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 186307, 635, False)
            parameterContainer.Controls(21).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 186942, 346, False)
            parameterContainer.Controls(22).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 187288, 475, False)
            parameterContainer.Controls(23).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 187763, 465, False)
            parameterContainer.Controls(24).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 188228, 323, False)
            parameterContainer.Controls(25).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 188551, 345, False)
            parameterContainer.Controls(26).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 188896, 476, False)
            parameterContainer.Controls(27).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 189372, 533, False)
            parameterContainer.Controls(28).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 189905, 688, False)
            parameterContainer.Controls(29).RenderControl(__w)
            __w.Write(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
            parameterContainer.Controls(30).RenderControl(__w)
            __w.Write(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                            积分奖励" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            parameterContainer.Controls(31).RenderControl(__w)
            __w.Write("分" & vbCrLf & "                            ")
            parameterContainer.Controls(32).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 190593, 292, False)
            parameterContainer.Controls(33).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 190885, 328, False)
            parameterContainer.Controls(34).RenderControl(__w)
            __w.Write("点" & vbCrLf & "                            ")
            parameterContainer.Controls(35).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 191213, 292, False)
            parameterContainer.Controls(36).RenderControl(__w)
            __w.Write("不重复收费<br />" & vbCrLf & "                            ")
            parameterContainer.Controls(37).RenderControl(__w)
            __w.Write("距离上次收费时间")
            parameterContainer.Controls(38).RenderControl(__w)
            __w.Write("小时后重新收费" & vbCrLf & "                            <br />" & vbCrLf & "                            ")
            parameterContainer.Controls(39).RenderControl(__w)
            __w.Write("会员重复阅读此文章")
            parameterContainer.Controls(40).RenderControl(__w)
            __w.Write("次后重新收费" & vbCrLf & "                            <br />" & vbCrLf & "                            ")
            parameterContainer.Controls(41).RenderControl(__w)
            __w.Write("上述两者都满足时重新收费<br />" & vbCrLf & "                            ")
            parameterContainer.Controls(42).RenderControl(__w)
            __w.Write("上述两者任一个满足时就重新收费<br />" & vbCrLf & "                            ")
            parameterContainer.Controls(43).RenderControl(__w)
            __w.Write("每阅读一次就重复收费一次<br />" & vbCrLf & "                            ")
            parameterContainer.Controls(44).RenderControl(__w)
            __w.Write("需要达到")
            parameterContainer.Controls(45).RenderControl(__w)
            __w.Write("积分才能阅读" & vbCrLf & "                            ")
            parameterContainer.Controls(46).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & "                            <script type=""text/javascript"">" & vbCrLf & "                                function ValidateTxtHours() {" & vbCrLf & vbCrLf & "                                    if ($get(""")
            __w.Write(Me.RadioButton4.ClientID)
            __w.Write(""").checked == true) {" & vbCrLf & "                                        var value = $get(""")
            __w.Write(Me.txtHours.ClientID)
            __w.Write(""").value;" & vbCrLf & "                                        if (isNaN(value)) {" & vbCrLf & "                                            $get(""")
            __w.Write(Me.txtHoursDiv.ClientID)
            __w.Write(""").className = ""msgError"";" & vbCrLf & "                                            $get(""")
            __w.Write(Me.txtHoursDiv.ClientID)
            __w.Write(""").innerText = ""收费时间 只能填写数字"";" & vbCrLf & "                                            return false;" & vbCrLf & "                                        }" & vbCrLf & "                                        else {" & vbCrLf & "                                            $get(""")
            __w.Write(Me.txtHoursDiv.ClientID)
            __w.Write(""").className = ""msgOK"";" & vbCrLf & "                                            $get(""")
            __w.Write(Me.txtHoursDiv.ClientID)
            __w.Write(""").innerText = """";  //""距离上次收费时间填写正确"";" & vbCrLf & "                                            return true;" & vbCrLf & "                                        }" & vbCrLf & "                                    }" & vbCrLf & "                                    if ($get(""")
            __w.Write(Me.RadioButton2.ClientID)
            __w.Write(""").checked == true) {" & vbCrLf & "                                        var value = $get(""")
            __w.Write(Me.txtTimes.ClientID)
            __w.Write(""").value;" & vbCrLf & "                                        if (isNaN(value)) {" & vbCrLf & "                                            $get(""")
            __w.Write(Me.txtHoursDiv.ClientID)
            __w.Write(""").className = ""msgError"";" & vbCrLf & "                                            $get(""")
            __w.Write(Me.txtHoursDiv.ClientID)
            __w.Write(""").innerText = ""时间应为数字"";" & vbCrLf & "                                            return false;" & vbCrLf & "                                        }" & vbCrLf & "                                        else {" & vbCrLf & "                                            $get(""")
            __w.Write(Me.txtHoursDiv.ClientID)
            __w.Write(""").className = ""msgOK"";" & vbCrLf & "                                            $get(""")
            __w.Write(Me.txtHoursDiv.ClientID)
            __w.Write(""").innerText = """"; //时间填写正确" & vbCrLf & "                                            return true;" & vbCrLf & "                                        }" & vbCrLf & "                                    }" & vbCrLf & "                                    if ($get(""")
            __w.Write(Me.RadioButton5.ClientID)
            __w.Write(""").checked == true) {" & vbCrLf & "                                        var valueHours = $get(""")
            __w.Write(Me.txtHours.ClientID)
            __w.Write(""").value;" & vbCrLf & "                                        var valueTimes = $get(""")
            __w.Write(Me.txtTimes.ClientID)
            __w.Write(""").value;" & vbCrLf & "                                        if (isNaN(valueHours) && isNaN(valueTimes)) {" & vbCrLf & "                                            $get(""")
            __w.Write(Me.txtHoursDiv.ClientID)
            __w.Write(""").className = ""msgError"";" & vbCrLf & "                                            $get(""")
            __w.Write(Me.txtHoursDiv.ClientID)
            __w.Write(""").innerText = ""距离上次收费时间或阅读总次数应为数字"";" & vbCrLf & "                                            return false;" & vbCrLf & "                                        }" & vbCrLf & "                                        else {" & vbCrLf & "                                            $get(""")
            __w.Write(Me.txtHoursDiv.ClientID)
            __w.Write(""").className = ""msgOK"";" & vbCrLf & "                                            $get(""")
            __w.Write(Me.txtHoursDiv.ClientID)
            __w.Write(""").innerText = """"; //填写正确" & vbCrLf & "                                            return true;" & vbCrLf & "                                        }" & vbCrLf & "                                    }" & vbCrLf & "                                    if ($get(""")
            __w.Write(Me.RadioButton3.ClientID)
            __w.Write(""").checked == true) {" & vbCrLf & "                                        var valueHours = $get(""")
            __w.Write(Me.txtHours.ClientID)
            __w.Write(""").value;" & vbCrLf & "                                        var valueTimes = $get(""")
            __w.Write(Me.txtTimes.ClientID)
            __w.Write(""").value;" & vbCrLf & "                                        if (isNaN(valueHours) || isNaN(valueTimes)) {" & vbCrLf & "                                            $get(""")
            __w.Write(Me.txtHoursDiv.ClientID)
            __w.Write(""").className = ""msgError"";" & vbCrLf & "                                            $get(""")
            __w.Write(Me.txtHoursDiv.ClientID)
            __w.Write(""").innerText = ""距离上次收费时间和阅读总次数应为数字"";" & vbCrLf & "                                            return false;" & vbCrLf & "                                        }" & vbCrLf & "                                        else {" & vbCrLf & "                                            $get(""")
            __w.Write(Me.txtHoursDiv.ClientID)
            __w.Write(""").className = ""msgOK"";" & vbCrLf & "                                            $get(""")
            __w.Write(Me.txtHoursDiv.ClientID)
            __w.Write(""").innerText = """"; //距离上次收费时间填写正确" & vbCrLf & "                                            return true;" & vbCrLf & "                                        }" & vbCrLf & "                                    }" & vbCrLf & vbCrLf & "                                    if ($get(""")
            __w.Write(Me.RadioButton7.ClientID)
            __w.Write(""").checked == true) {" & vbCrLf & "                                        var valuescore = $get(""")
            __w.Write(Me.txtMinScore.ClientID)
            __w.Write(""").value;" & vbCrLf & "                                        if (isNaN(valuescore)) {" & vbCrLf & "                                            $get(""")
            __w.Write(Me.txtHoursDiv.ClientID)
            __w.Write(""").className = ""msgError"";" & vbCrLf & "                                            $get(""")
            __w.Write(Me.txtHoursDiv.ClientID)
            __w.Write(""").innerText = ""积分应为数字"";" & vbCrLf & "                                            return false;" & vbCrLf & "                                        }" & vbCrLf & "                                        else {" & vbCrLf & "                                            $get(""")
            __w.Write(Me.txtHoursDiv.ClientID)
            __w.Write(""").className = ""msgOK"";" & vbCrLf & "                                            $get(""")
            __w.Write(Me.txtHoursDiv.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 191505, 716, False)
            parameterContainer.Controls(47).RenderControl(__w)
            __w.Write("%" & vbCrLf & "                            ")
            parameterContainer.Controls(48).RenderControl(__w)
            __w.Write(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
            parameterContainer.Controls(49).RenderControl(__w)
            __w.Write(vbCrLf & "            ")
            parameterContainer.Controls(50).RenderControl(__w)
            __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
            parameterContainer.Controls(51).RenderControl(__w)
            __w.Write(vbCrLf & "    ")
            parameterContainer.Controls(52).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "        function changePurviewType(obj) {" & vbCrLf & "            var optValue = obj.value;" & vbCrLf & "            if (optValue == 3) {" & vbCrLf & "                $get(""")
            __w.Write(Me.setUserGroup.ClientID)
            __w.Write(""").style.display = """";" & vbCrLf & "            }" & vbCrLf & "            else {" & vbCrLf & "                $get(""")
            __w.Write(Me.setUserGroup.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 192221, 874, True)
            __w.Write(Me.txtNaviPicture.ClientID)
            __w.Write(""";" & vbCrLf & "            finder.Popup();" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function successImgFile(url, data) {" & vbCrLf & "            //成功选择文件后要调用的函数" & vbCrLf & "            document.getElementById(data[""selectFunctionData""]).value = url;" & vbCrLf & "        }" & vbCrLf & vbCrLf & vbCrLf & "   " & vbCrLf & "    </script>" & vbCrLf & vbCrLf & "    ")
            parameterContainer.Controls(53).RenderControl(__w)
            __w.Write(vbCrLf & " " & vbCrLf & "    ")
            parameterContainer.Controls(54).RenderControl(__w)
            __w.Write(vbCrLf)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_column_generalcolumnedit_aspx)
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(admin_column_generalcolumnedit_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(admin_column_generalcolumnedit_aspx.__fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -743105384
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
