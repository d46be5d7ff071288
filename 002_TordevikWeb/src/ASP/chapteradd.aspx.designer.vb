Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web
Imports System.Web.Profile
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP
    Public Class admin_ebook_chapteradd_aspx
        Inherits Global.Tordevik.Web.Manage.ebook.chapteradd
        Implements IRequiresSessionState

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/ebook/chapteradd.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/ebook/chapteradd.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As DefaultProfile
            Get
                Return CType(Me.Context.Profile, DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControlHyperLinkNavi() As HyperLink
            Dim link As New HyperLink()
            HyperLinkNavi = link
            link.TemplateControl = Me
            link.ApplyStyleSheetSkin(Me)
            link.ID = "HyperLinkNavi"
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;<a href=""booklist.aspx"">电子书管理</a>&gt;"))
            Dim navi As HyperLink = __BuildControlHyperLinkNavi()
            parser.AddParsedSubObject(navi)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    &gt; 新增章节" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxIdNumber() As TextBox
            Dim box As New TextBox()
            TextBoxIdNumber = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "TextBoxIdNumber"
            box.Width = New Unit(100.0R, UnitType.Pixel)
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxIdNumberTip() As HtmlGenericControl
            Dim tip As New HtmlGenericControl("span")
            TextBoxIdNumberTip = tip
            tip.TemplateControl = Me
            tip.ID = "TextBoxIdNumberTip"
            Return tip
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Global.Tordevik.Control.Validator.InputNumberClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputNumberClientValidator()
            validator.ErrorMessage = "章节序号应为数字。"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control3()
            ctrl.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer1() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer1 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.Nullable = False
            container.ID = "ValidatorContainer1"
            container.Description = "章节序号应为数字。"
            container.ControlToValidate = "TextBoxIdNumber"
            container.ContainerId = "sumSiteSetting"
            __BuildControl__control2(container.Validators)
            Return container
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxTitle() As Global.Tordevik.Control.TextBox
            Dim box As New Global.Tordevik.Control.TextBox()
            TextBoxTitle = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "TextBoxTitle"
            box.MaxLength = 100
            box.Width = New Unit(400.0R, UnitType.Pixel)
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxTitleTip() As HtmlGenericControl
            Dim tip As New HtmlGenericControl("span")
            TextBoxTitleTip = tip
            tip.TemplateControl = Me
            tip.ID = "TextBoxTitleTip"
            Return tip
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As Global.Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "章节名称不能为空。"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control5()
            ctrl.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer19() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer19 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.Nullable = False
            container.ID = "ValidatorContainer19"
            container.Description = "请填写章节名称"
            container.ControlToValidate = "TextBoxTitle"
            container.ContainerId = "sumSiteSetting"
            __BuildControl__control4(container.Validators)
            Return container
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Global.Tordevik.Control.Button
            Dim button As New Global.Tordevik.Control.Button()
            btnSave = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnSave"
            button.EnableClientValidate = True
            button.ValidateGroup = "default"
            button.Text = "提 交"
            RemoveHandler button.Click, AddressOf MyBase.btnSave_Click
            AddHandler button.Click, AddressOf MyBase.btnSave_Click
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As Global.Tordevik.Control.Button
            Dim button As New Global.Tordevik.Control.Button()
            btnBack = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnBack"
            button.EnableClientValidate = False
            button.Text = "返 回"
            RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
            AddHandler button.Click, AddressOf MyBase.btnBack_Click
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlsumSiteSetting() As Global.Tordevik.Control.Validator.ValidatorSummary
            Dim summary As New Global.Tordevik.Control.Validator.ValidatorSummary()
            sumSiteSetting = summary
            summary.TemplateControl = Me
            summary.ApplyStyleSheetSkin(Me)
            summary.ID = "sumSiteSetting"
            Return summary
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(147608, 290, False))
            Dim idNumberBox As TextBox = __BuildControlTextBoxIdNumber()
            parser.AddParsedSubObject(idNumberBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     "))
            Dim idNumberTip As HtmlGenericControl = __BuildControlTextBoxIdNumberTip()
            parser.AddParsedSubObject(idNumberTip)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim idNumberContainer As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
            parser.AddParsedSubObject(idNumberContainer)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    章节名称" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim titleBox As Global.Tordevik.Control.TextBox = __BuildControlTextBoxTitle()
            parser.AddParsedSubObject(titleBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim titleTip As HtmlGenericControl = __BuildControlTextBoxTitleTip()
            parser.AddParsedSubObject(titleTip)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim titleContainer As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer19()
            parser.AddParsedSubObject(titleContainer)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            " & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
            Dim saveButton As Global.Tordevik.Control.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim backButton As Global.Tordevik.Control.Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        "))
            Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
            parser.AddParsedSubObject(summary)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal ctrl As admin_ebook_chapteradd_aspx)
            ctrl.Title = ""
            ctrl.MasterPageFile = "../form.master"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 192807578
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
