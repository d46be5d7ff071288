Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Tordevik.Control.Validator

Namespace Global.ASP
    Public Class admin_users_editbaseinfo_aspx
        Inherits Tordevik.Web.Manage.Users.editbaseinfo
        Implements System.Web.SessionState.IRequiresSessionState, IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/admin/Users/editbaseinfo.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/Users/editbaseinfo.aspx"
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
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent1))
        End Sub

        Private Sub __RenderContent1(__w As HtmlTextWriter, parameterContainer As Control)
            __w.Write(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt;<a href=""list.aspx"">用户管理</a> &gt; 修改用户基本信息" & vbCrLf & "    </div>" & vbCrLf & "    <div class=""m_insidemenu"">" & vbCrLf & "        <a style=""background-color: #B1E8D2; border: 1px solid #99B4C0;"" href=""editbaseinfo.aspx?userId=")
            __w.Write(MyBase.GetInt("userId", 0))
            __w.Write(""">" & vbCrLf & "            修改基本信息</a> <a href=""editsafeinfo.aspx?userId=")
            __w.Write(MyBase.GetInt("userId", 0))
            __w.Write(""">修改安全信息</a>" & vbCrLf & "        <a href=""editdetailinfo.aspx?userId=")
            __w.Write(MyBase.GetInt("userId", 0))
            __w.Write(""">修改详细信息</a> <a href=""editcontactinfo.aspx?userId=")
            __w.Write(MyBase.GetInt("userId", 0))
            __w.Write(""">" & vbCrLf & "            修改联系信息</a> <a href=""editscore.aspx?userId=")
            __w.Write(MyBase.GetInt("userId", 0))
            __w.Write(""">修改积分信息</a>" & vbCrLf & "    </div>" & vbCrLf)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtUserName() As Label
            Dim newControl As New Label()
            txtUserName = newControl
            newControl.TemplateControl = Me
            newControl.ApplyStyleSheetSkin(Me)
            newControl.ID = "txtUserName"
            newControl.Text = ""
            Return newControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtEmail() As TextBox
            Dim newControl As New TextBox()
            txtEmail = newControl
            newControl.TemplateControl = Me
            newControl.ApplyStyleSheetSkin(Me)
            newControl.ID = "txtEmail"
            Return newControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtEmailTip() As HtmlGenericControl
            Dim newControl As New HtmlGenericControl("span")
            txtEmailTip = newControl
            newControl.TemplateControl = Me
            newControl.ID = "txtEmailTip"
            Return newControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As InputStringClientValidator
            Dim validator As New InputStringClientValidator()
            validator.Regex = "^[a-zA-Z0-9_\\-]{1,}@[a-zA-Z0-9_\\-]{1,}\\.[a-zA-Z0-9_\\-.]{1,}$"
            validator.ErrorMessage = "请填写正确的安全电子邮箱"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(__ctrl As ClientValidatorCollection)
            Dim validator As InputStringClientValidator = __BuildControl__control3()
            __ctrl.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer5() As ValidatorContainer
            Dim newControl As New ValidatorContainer()
            ValidatorContainer5 = newControl
            newControl.TemplateControl = Me
            newControl.ApplyStyleSheetSkin(Me)
            newControl.ID = "ValidatorContainer5"
            newControl.ContainerId = "summary1"
            newControl.Description = "安全电子邮箱"
            newControl.Nullable = True
            newControl.ControlToValidate = "txtEmail"
            __BuildControl__control2(newControl.Validators)
            Return newControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As New ListItem()
            item.Value = "0"
            item.Text = "是"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As ListItem
            Dim item As New ListItem()
            item.Value = "1"
            item.Text = "否"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(__ctrl As ListItemCollection)
            Dim yesItem As ListItem = __BuildControl__control5()
            __ctrl.Add(yesItem)
            Dim noItem As ListItem = __BuildControl__control6()
            __ctrl.Add(noItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrblIsApproved() As RadioButtonList
            Dim newControl As New RadioButtonList()
            rblIsApproved = newControl
            newControl.TemplateControl = Me
            newControl.ApplyStyleSheetSkin(Me)
            newControl.ID = "rblIsApproved"
            newControl.RepeatDirection = RepeatDirection.Horizontal
            newControl.RepeatLayout = RepeatLayout.Flow
            __BuildControl__control4(newControl.Items)
            Return newControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As ListItem
            Dim item As New ListItem()
            item.Value = "0"
            item.Text = "是"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As ListItem
            Dim item As New ListItem()
            item.Value = "1"
            item.Text = "否"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(__ctrl As ListItemCollection)
            Dim yesItem As ListItem = __BuildControl__control8()
            __ctrl.Add(yesItem)
            Dim noItem As ListItem = __BuildControl__control9()
            __ctrl.Add(noItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrblIsLockedOut() As RadioButtonList
            Dim newControl As New RadioButtonList()
            rblIsLockedOut = newControl
            newControl.TemplateControl = Me
            newControl.ApplyStyleSheetSkin(Me)
            newControl.ID = "rblIsLockedOut"
            newControl.RepeatDirection = RepeatDirection.Horizontal
            newControl.RepeatLayout = RepeatLayout.Flow
            __BuildControl__control7(newControl.Items)
            Return newControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnOk() As Tordevik.Control.Button
            Dim newControl As New Tordevik.Control.Button()
            btnOk = newControl
            newControl.TemplateControl = Me
            newControl.ApplyStyleSheetSkin(Me)
            newControl.ID = "btnOk"
            newControl.Text = "提 交"
            newControl.EnableClientValidate = True
            RemoveHandler newControl.Click, AddressOf btnOk_Click
            AddHandler newControl.Click, AddressOf btnOk_Click
            Return newControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As Button
            Dim newControl As New Button()
            btnBack = newControl
            newControl.TemplateControl = Me
            newControl.ApplyStyleSheetSkin(Me)
            newControl.ID = "btnBack"
            newControl.Text = "返 回"
            RemoveHandler newControl.Click, AddressOf btnBack_Click
            AddHandler newControl.Click, AddressOf btnBack_Click
            Return newControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlsummary1() As ValidatorSummary
            Dim newControl As New ValidatorSummary()
            summary1 = newControl
            newControl.TemplateControl = Me
            newControl.ApplyStyleSheetSkin(Me)
            newControl.ID = "summary1"
            Return newControl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(567453, 303, False))
            Dim userNameLabel As Label = __BuildControltxtUserName()
            parser.AddParsedSubObject(userNameLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    电子邮箱" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim emailBox As TextBox = __BuildControltxtEmail()
            parser.AddParsedSubObject(emailBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim emailTip As HtmlGenericControl = __BuildControltxtEmailTip()
            parser.AddParsedSubObject(emailTip)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim emailContainer As ValidatorContainer = __BuildControlValidatorContainer5()
            parser.AddParsedSubObject(emailContainer)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    是否激活" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim approvedList As RadioButtonList = __BuildControlrblIsApproved()
            parser.AddParsedSubObject(approvedList)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(567756, 336, False))
            Dim lockedOutList As RadioButtonList = __BuildControlrblIsLockedOut()
            parser.AddParsedSubObject(lockedOutList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <span id=""rblIsLockedOutTip"" class=""msgNone"">选择锁定状态 </span>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""center"" colspan=""2"">" & vbCrLf & "                    "))
            Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
            parser.AddParsedSubObject(okButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    &nbsp;" & vbCrLf & "                    "))
            Dim backButton As Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "    "))
            Dim summary As ValidatorSummary = __BuildControlsummary1()
            parser.AddParsedSubObject(summary)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As admin_users_editbaseinfo_aspx)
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
            Return -818879533
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
