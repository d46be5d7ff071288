Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Tordevik.Control.Validator

Namespace Global.ASP
    Public Class admin_users_addminusscore_aspx
        Inherits Tordevik.Web.Manage.Users.addminusscore
        Implements System.Web.SessionState.IRequiresSessionState, IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Users/addminusscore.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/Users/addminusscore.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return DirectCast(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlliteralTitle() As Literal
            Dim newControl As New Literal()
            literalTitle = newControl
            newControl.TemplateControl = Me
            newControl.ID = "literalTitle"
            Return newControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlliteralUsername() As Literal
            Dim newControl As New Literal()
            literalUsername = newControl
            newControl.TemplateControl = Me
            newControl.ID = "literalUsername"
            Return newControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlliteralType() As Literal
            Dim newControl As New Literal()
            literalType = newControl
            newControl.TemplateControl = Me
            newControl.ID = "literalType"
            Return newControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpScoreType() As DropDownList
            Dim newControl As New DropDownList()
            drpScoreType = newControl
            newControl.TemplateControl = Me
            newControl.ApplyStyleSheetSkin(Me)
            newControl.ID = "drpScoreType"
            Return newControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtScore() As Tordevik.Control.TextBox
            Dim newControl As New Tordevik.Control.TextBox()
            txtScore = newControl
            newControl.TemplateControl = Me
            newControl.ApplyStyleSheetSkin(Me)
            newControl.ID = "txtScore"
            newControl.Text = "0"
            Return newControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtScoreTip() As HtmlGenericControl
            Dim newControl As New HtmlGenericControl("span")
            txtScoreTip = newControl
            newControl.TemplateControl = Me
            newControl.ID = "txtScoreTip"
            Return newControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As InputNumberClientValidator
            Dim validator As New InputNumberClientValidator()
            validator.ErrorMessage = "积分应为数字。"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(__ctrl As ClientValidatorCollection)
            Dim validator As InputNumberClientValidator = __BuildControl__control3()
            __ctrl.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer2() As ValidatorContainer
            Dim newControl As New ValidatorContainer()
            ValidatorContainer2 = newControl
            newControl.TemplateControl = Me
            newControl.ApplyStyleSheetSkin(Me)
            newControl.Nullable = False
            newControl.ID = "ValidatorContainer2"
            newControl.Description = "填写需要增减的积分，负数为扣分。"
            newControl.ControlToValidate = "txtScore"
            newControl.ContainerId = "sumSiteSetting"
            __BuildControl__control2(newControl.Validators)
            Return newControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtReason() As Tordevik.Control.TextBox
            Dim newControl As New Tordevik.Control.TextBox()
            txtReason = newControl
            newControl.TemplateControl = Me
            newControl.ApplyStyleSheetSkin(Me)
            newControl.ID = "txtReason"
            newControl.TextMode = TextBoxMode.MultiLine
            newControl.Width = New Unit(400.0R, UnitType.Pixel)
            newControl.Height = New Unit(90.0R, UnitType.Pixel)
            Return newControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Tordevik.Control.Button
            Dim newControl As New Tordevik.Control.Button()
            btnSave = newControl
            newControl.TemplateControl = Me
            newControl.ApplyStyleSheetSkin(Me)
            newControl.ID = "btnSave"
            newControl.EnableClientValidate = True
            newControl.Text = "提 交"
            RemoveHandler newControl.Click, AddressOf btnSave_Click
            AddHandler newControl.Click, AddressOf btnSave_Click
            Return newControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As Tordevik.Control.Button
            Dim newControl As New Tordevik.Control.Button()
            btnBack = newControl
            newControl.TemplateControl = Me
            newControl.ApplyStyleSheetSkin(Me)
            newControl.ID = "btnBack"
            newControl.EnableClientValidate = False
            newControl.Text = "返 回"
            RemoveHandler newControl.Click, AddressOf btnBack_Click
            AddHandler newControl.Click, AddressOf btnBack_Click
            Return newControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlsumSiteSetting() As ValidatorSummary
            Dim newControl As New ValidatorSummary()
            sumSiteSetting = newControl
            newControl.TemplateControl = Me
            newControl.ApplyStyleSheetSkin(Me)
            newControl.ID = "sumSiteSetting"
            Return newControl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""m_form"">" & vbCrLf & "        <table width=""100%"" border=""0"" cellpadding=""0"" cellspacing=""0"" class=""tab1"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    积分操作 "))
            Dim titleLiteral As Literal = __BuildControlliteralTitle()
            parser.AddParsedSubObject(titleLiteral)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    用户名" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim usernameLiteral As Literal = __BuildControlliteralUsername()
            parser.AddParsedSubObject(usernameLiteral)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    操作类型" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim typeLiteral As Literal = __BuildControlliteralType()
            parser.AddParsedSubObject(typeLiteral)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim scoreTypeList As DropDownList = __BuildControldrpScoreType()
            parser.AddParsedSubObject(scoreTypeList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    积分：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim scoreBox As Tordevik.Control.TextBox = __BuildControltxtScore()
            parser.AddParsedSubObject(scoreBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim scoreTip As HtmlGenericControl = __BuildControltxtScoreTip()
            parser.AddParsedSubObject(scoreTip)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim scoreContainer As ValidatorContainer = __BuildControlValidatorContainer2()
            parser.AddParsedSubObject(scoreContainer)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    原因" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim reasonBox As Tordevik.Control.TextBox = __BuildControltxtReason()
            parser.AddParsedSubObject(reasonBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
            Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "       "))
            Dim summary As ValidatorSummary = __BuildControlsumSiteSetting()
            parser.AddParsedSubObject(summary)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As admin_users_addminusscore_aspx)
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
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
            Return -1761188562
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
