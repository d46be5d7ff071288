Option Strict On
Option Explicit On

Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_users_editscore_aspx
    Inherits Tordevik.Web.Manage.Users.editscore
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/admin/Users/editscore.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(2) As String
            dependencies(0) = "~/admin/Users/editscore.aspx"
            dependencies(1) = "~/admin/main.Master"
            dependencies(2) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile 属性。
    '''</summary>
    '''<remarks>
    '''自动生成的属性。
    '''</remarks>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile,System.Web.Profile.DefaultProfile)
        End Get
    End Property
    
    '''<summary>
    '''ApplicationInstance 属性。
    '''</summary>
    '''<remarks>
    '''自动生成的属性。
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderContent1))
    End Sub

    Private Sub __RenderContent1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        __w.Write(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt;<a href=""list.aspx"">用户管理</a> &gt; 修改用户积分" & vbCrLf & "    </div>" & vbCrLf & "    <div class=""m_insidemenu"">" & vbCrLf & "        <a href=""editbaseinfo.aspx?userId=")
        __w.Write(MyBase.GetInt("userId", 0))
        __w.Write(""">修改基本信息</a> <a href=""editsafeinfo.aspx?userId=")
        __w.Write(MyBase.GetInt("userId", 0))
        __w.Write(""">" & vbCrLf & "            修改安全信息</a> <a href=""editdetailinfo.aspx?userId=")
        __w.Write(MyBase.GetInt("userId", 0))
        __w.Write(""">修改详细信息</a>" & vbCrLf & "        <a href=""editcontactinfo.aspx?userId=")
        __w.Write(MyBase.GetInt("userId", 0))
        __w.Write(""">修改联系信息</a> <a style=""background-color: #B1E8D2;" & vbCrLf & "            border: 1px solid #99B4C0;"" href=""editscore.aspx?userId=")
        __w.Write(MyBase.GetInt("userId", 0))
        __w.Write(""">" & vbCrLf & "            修改积分信息</a>" & vbCrLf & "    </div>" & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtScore() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtScore = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtScore"
        ctrl.Text = "0"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtExtScore1() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtExtScore1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtExtScore1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtExtScore1Tip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtExtScore1Tip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtExtScore1Tip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputDecimalClientValidator
        Dim ctrl As New Tordevik.Control.Validator.InputDecimalClientValidator()
        ctrl.ErrorMessage = "积分应为数值。"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputDecimalClientValidator = __BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer8() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer8 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer8"
        ctrl.ContainerId = "summary1"
        ctrl.ControlToValidate = "txtExtScore1"
        __BuildControl__control2(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtExtScore2() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtExtScore2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtExtScore2"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtExtScore2Tip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtExtScore2Tip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtExtScore2Tip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Tordevik.Control.Validator.InputDecimalClientValidator
        Dim ctrl As New Tordevik.Control.Validator.InputDecimalClientValidator()
        ctrl.ErrorMessage = "积分应为数值。"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputDecimalClientValidator = __BuildControl__control5()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer6() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer6 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer6"
        ctrl.ContainerId = "summary1"
        ctrl.ControlToValidate = "txtExtScore2"
        __BuildControl__control4(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtExtScore3() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtExtScore3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtExtScore3"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtExtScore3Tip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtExtScore3Tip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtExtScore3Tip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As Tordevik.Control.Validator.InputDecimalClientValidator
        Dim ctrl As New Tordevik.Control.Validator.InputDecimalClientValidator()
        ctrl.ErrorMessage = "积分应为数值。"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputDecimalClientValidator = __BuildControl__control7()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer7() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer7 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer7"
        ctrl.ContainerId = "summary1"
        ctrl.ControlToValidate = "txtExtScore3"
        __BuildControl__control6(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtExtScore4() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtExtScore4 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtExtScore4"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtExtScore4Tip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtExtScore4Tip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtExtScore4Tip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As Tordevik.Control.Validator.InputDecimalClientValidator
        Dim ctrl As New Tordevik.Control.Validator.InputDecimalClientValidator()
        ctrl.ErrorMessage = "积分应为数值。"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputDecimalClientValidator = __BuildControl__control9()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer5() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer5 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer5"
        ctrl.ContainerId = "summary1"
        ctrl.ControlToValidate = "txtExtScore4"
        __BuildControl__control8(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtExtScore5() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtExtScore5 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtExtScore5"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtExtScore5Tip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtExtScore5Tip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtExtScore5Tip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As Tordevik.Control.Validator.InputDecimalClientValidator
        Dim ctrl As New Tordevik.Control.Validator.InputDecimalClientValidator()
        ctrl.ErrorMessage = "积分应为数值。"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputDecimalClientValidator = __BuildControl__control11()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer4() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer4 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer4"
        ctrl.ContainerId = "summary1"
        ctrl.ControlToValidate = "txtExtScore5"
        __BuildControl__control10(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtExtScore6() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtExtScore6 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtExtScore6"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtExtScore6Tip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtExtScore6Tip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtExtScore6Tip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As Tordevik.Control.Validator.InputDecimalClientValidator
        Dim ctrl As New Tordevik.Control.Validator.InputDecimalClientValidator()
        ctrl.ErrorMessage = "积分应为数值。"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputDecimalClientValidator = __BuildControl__control13()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer3() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer3"
        ctrl.ContainerId = "summary1"
        ctrl.ControlToValidate = "txtExtScore6"
        __BuildControl__control12(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtExtScore7() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtExtScore7 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtExtScore7"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtExtScore7Tip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtExtScore7Tip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtExtScore7Tip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As Tordevik.Control.Validator.InputDecimalClientValidator
        Dim ctrl As New Tordevik.Control.Validator.InputDecimalClientValidator()
        ctrl.ErrorMessage = "积分应为数值。"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputDecimalClientValidator = __BuildControl__control15()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer2"
        ctrl.ContainerId = "summary1"
        ctrl.ControlToValidate = "txtExtScore7"
        __BuildControl__control14(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtExtScore8() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtExtScore8 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtExtScore8"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtExtScore8Tip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtExtScore8Tip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtExtScore8Tip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As Tordevik.Control.Validator.InputDecimalClientValidator
        Dim ctrl As New Tordevik.Control.Validator.InputDecimalClientValidator()
        ctrl.ErrorMessage = "积分应为数值。"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputDecimalClientValidator = __BuildControl__control17()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer1"
        ctrl.ContainerId = "summary1"
        ctrl.ControlToValidate = "txtExtScore8"
        __BuildControl__control16(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        btnOk = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnOk"
        ctrl.Text = "提 交"
        ctrl.EnableClientValidate = True
        RemoveHandler ctrl.Click, AddressOf MyBase.btnOk_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnOk_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As System.Web.UI.WebControls.Button
        Dim ctrl As New System.Web.UI.WebControls.Button()
        btnBack = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnBack"
        ctrl.Text = "返 回"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnCount() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        btnCount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnCount"
        ctrl.Text = "重新计算"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
        Dim ctrl As New Tordevik.Control.Validator.ValidatorSummary()
        summary1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "summary1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(535978, 303, False))
        Dim scoreBox As System.Web.UI.WebControls.TextBox = __BuildControltxtScore()
        parser.AddParsedSubObject(scoreBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("(公式)" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    积分1" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim extScore1Box As System.Web.UI.WebControls.TextBox = __BuildControltxtExtScore1()
        parser.AddParsedSubObject(extScore1Box)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim extScore1Tip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtExtScore1Tip()
        parser.AddParsedSubObject(extScore1Tip)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim extScore1Validator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer8()
        parser.AddParsedSubObject(extScore1Validator)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    积分2" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim extScore2Box As System.Web.UI.WebControls.TextBox = __BuildControltxtExtScore2()
        parser.AddParsedSubObject(extScore2Box)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim extScore2Tip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtExtScore2Tip()
        parser.AddParsedSubObject(extScore2Tip)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim extScore2Validator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer6()
        parser.AddParsedSubObject(extScore2Validator)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    积分3" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim extScore3Box As System.Web.UI.WebControls.TextBox = __BuildControltxtExtScore3()
        parser.AddParsedSubObject(extScore3Box)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim extScore3Tip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtExtScore3Tip()
        parser.AddParsedSubObject(extScore3Tip)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim extScore3Validator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer7()
        parser.AddParsedSubObject(extScore3Validator)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    积分4" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim extScore4Box As System.Web.UI.WebControls.TextBox = __BuildControltxtExtScore4()
        parser.AddParsedSubObject(extScore4Box)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim extScore4Tip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtExtScore4Tip()
        parser.AddParsedSubObject(extScore4Tip)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim extScore4Validator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer5()
        parser.AddParsedSubObject(extScore4Validator)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    积分5" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim extScore5Box As System.Web.UI.WebControls.TextBox = __BuildControltxtExtScore5()
        parser.AddParsedSubObject(extScore5Box)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim extScore5Tip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtExtScore5Tip()
        parser.AddParsedSubObject(extScore5Tip)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim extScore5Validator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer4()
        parser.AddParsedSubObject(extScore5Validator)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    积分6" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim extScore6Box As System.Web.UI.WebControls.TextBox = __BuildControltxtExtScore6()
        parser.AddParsedSubObject(extScore6Box)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim extScore6Tip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtExtScore6Tip()
        parser.AddParsedSubObject(extScore6Tip)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim extScore6Validator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer3()
        parser.AddParsedSubObject(extScore6Validator)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    积分7" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim extScore7Box As System.Web.UI.WebControls.TextBox = __BuildControltxtExtScore7()
        parser.AddParsedSubObject(extScore7Box)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim extScore7Tip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtExtScore7Tip()
        parser.AddParsedSubObject(extScore7Tip)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim extScore7Validator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
        parser.AddParsedSubObject(extScore7Validator)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    积分8" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim extScore8Box As System.Web.UI.WebControls.TextBox = __BuildControltxtExtScore8()
        parser.AddParsedSubObject(extScore8Box)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim extScore8Tip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtExtScore8Tip()
        parser.AddParsedSubObject(extScore8Tip)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim extScore8Validator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(extScore8Validator)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""center"" colspan=""3"">" & vbCrLf & "                    "))
        Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    &nbsp;" & vbCrLf & "                    "))
        Dim backButton As System.Web.UI.WebControls.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    &nbsp;"))
        Dim countButton As Tordevik.Control.Button = __BuildControlbtnCount()
        parser.AddParsedSubObject(countButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        "))
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsummary1()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_users_editscore_aspx)
        __ctrl.MasterPageFile = "../main.Master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -612272985
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
