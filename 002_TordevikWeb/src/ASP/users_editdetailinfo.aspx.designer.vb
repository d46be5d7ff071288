Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class admin_users_editdetailinfo_aspx
    Inherits Tordevik.Web.Manage.Users.editdetailinfo
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/admin/Users/editdetailinfo.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Users/editdetailinfo.aspx"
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

    Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent1))
    End Sub

    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "    <div id=""m_position"">" & vbCrLf &
                  "        首页 &gt;<a href=""list.aspx"">用户管理</a> &gt; 修改用户" & vbCrLf &
                  "    </div>" & vbCrLf &
                  "    <div class=""m_insidemenu"">" & vbCrLf &
                  "        <a href=""editbaseinfo.aspx?userId=")
        __w.Write(MyBase.GetInt("userId", 0))
        __w.Write(""">修改基本信息</a> <a href=""editsafeinfo.aspx?userId=")
        __w.Write(MyBase.GetInt("userId", 0))
        __w.Write(""">" & vbCrLf &
                  "            修改安全信息</a> <a style=""background-color: #B1E8D2; border: 1px solid #99B4C0;"" href=""editdetailinfo.aspx?userId=")
        __w.Write(MyBase.GetInt("userId", 0))
        __w.Write(""">" & vbCrLf &
                  "                修改详细信息</a> <a href=""editcontactinfo.aspx?userId=")
        __w.Write(MyBase.GetInt("userId", 0))
        __w.Write(""">修改联系信息</a>" & vbCrLf &
                  "        <a href=""editscore.aspx?userId=")
        __w.Write(MyBase.GetInt("userId", 0))
        __w.Write(""">修改积分信息</a>" & vbCrLf &
                  "    </div>" & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtNickname() As TextBox
        Dim ctrl As New TextBox()
        txtNickname = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtNickname"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtRealName() As TextBox
        Dim ctrl As New TextBox()
        txtRealName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtRealName"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "男"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "女"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As ListItem
        Dim item As New ListItem()
        item.Value = "2"
        item.Selected = True
        item.Text = "保密"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        Dim maleItem As ListItem = __BuildControl__control3()
        __ctrl.Add(maleItem)
        Dim femaleItem As ListItem = __BuildControl__control4()
        __ctrl.Add(femaleItem)
        Dim secretItem As ListItem = __BuildControl__control5()
        __ctrl.Add(secretItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrblSex() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        rblSex = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rblSex"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "身份证"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As ListItem
        Dim item As New ListItem()
        item.Value = "2"
        item.Text = "军官证"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As ListItem
        Dim item As New ListItem()
        item.Value = "3"
        item.Text = "学生证"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As ListItem
        Dim item As New ListItem()
        item.Value = "4"
        item.Text = "其他"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As ListItemCollection)
        Dim idCardItem As ListItem = __BuildControl__control7()
        __ctrl.Add(idCardItem)
        Dim officerItem As ListItem = __BuildControl__control8()
        __ctrl.Add(officerItem)
        Dim studentItem As ListItem = __BuildControl__control9()
        __ctrl.Add(studentItem)
        Dim otherItem As ListItem = __BuildControl__control10()
        __ctrl.Add(otherItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldplIDType() As DropDownList
        Dim ctrl As New DropDownList()
        dplIDType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dplIDType"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        __BuildControl__control6(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtIDCard() As TextBox
        Dim ctrl As New TextBox()
        txtIDCard = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtIDCard"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtHobbies() As TextBox
        Dim ctrl As New TextBox()
        txtHobbies = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtHobbies"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtEducation() As TextBox
        Dim ctrl As New TextBox()
        txtEducation = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtEducation"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtLastSchool() As TextBox
        Dim ctrl As New TextBox()
        txtLastSchool = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtLastSchool"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPoliticalParties() As TextBox
        Dim ctrl As New TextBox()
        txtPoliticalParties = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPoliticalParties"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtJob() As TextBox
        Dim ctrl As New TextBox()
        txtJob = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtJob"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtNation() As TextBox
        Dim ctrl As New TextBox()
        txtNation = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtNation"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtNativePlace() As TextBox
        Dim ctrl As New TextBox()
        txtNativePlace = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtNativePlace"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtBirthDate() As TextBox
        Dim ctrl As New TextBox()
        txtBirthDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtBirthDate"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onFocus", "WdatePicker({isShowClear:false,readOnly:true})")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAvatarUrl() As TextBox
        Dim ctrl As New TextBox()
        txtAvatarUrl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtAvatarUrl"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldplPic() As DropDownList
        Dim ctrl As New DropDownList()
        dplPic = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dplPic"
        ctrl.Width = New Unit(180.0R, UnitType.Pixel)
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onchange", "selectpic()")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAvatarWidth() As TextBox
        Dim ctrl As New TextBox()
        txtAvatarWidth = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtAvatarWidth"
        ctrl.Width = New Unit(30.0R, UnitType.Pixel)
        ctrl.Text = "0"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAvatarHeight() As TextBox
        Dim ctrl As New TextBox()
        txtAvatarHeight = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtAvatarHeight"
        ctrl.Width = New Unit(30.0R, UnitType.Pixel)
        ctrl.Text = "0"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtCharacter() As TextBox
        Dim ctrl As New TextBox()
        txtCharacter = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtCharacter"
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Rows = 4
        ctrl.Columns = 50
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
        ctrl.Rows = 4
        ctrl.Columns = 50
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "否"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = __BuildControl__control12()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = __BuildControl__control13()
        __ctrl.Add(noItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrblSignStatus() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        rblSignStatus = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rblSignStatus"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onclick", "showsign()")
        __BuildControl__control11(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSignature() As TextBox
        Dim ctrl As New TextBox()
        txtSignature = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSignature"
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Rows = 4
        ctrl.Columns = 50
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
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

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Button
        Dim ctrl As New Button()
        btnBack = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnBack"
        ctrl.Text = "返 回"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
        Dim ctrl As New Tordevik.Control.Validator.ValidatorSummary()
        summary1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "summary1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim nicknameBox As TextBox = __BuildControltxtNickname()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(nicknameBox)
        Dim realNameBox As TextBox = __BuildControltxtRealName()
        parser.AddParsedSubObject(realNameBox)
        Dim sexList As RadioButtonList = __BuildControlrblSex()
        parser.AddParsedSubObject(sexList)
        Dim idTypeList As DropDownList = __BuildControldplIDType()
        parser.AddParsedSubObject(idTypeList)
        Dim idCardBox As TextBox = __BuildControltxtIDCard()
        parser.AddParsedSubObject(idCardBox)
        Dim hobbiesBox As TextBox = __BuildControltxtHobbies()
        parser.AddParsedSubObject(hobbiesBox)
        Dim educationBox As TextBox = __BuildControltxtEducation()
        parser.AddParsedSubObject(educationBox)
        Dim lastSchoolBox As TextBox = __BuildControltxtLastSchool()
        parser.AddParsedSubObject(lastSchoolBox)
        Dim politicalPartiesBox As TextBox = __BuildControltxtPoliticalParties()
        parser.AddParsedSubObject(politicalPartiesBox)
        Dim jobBox As TextBox = __BuildControltxtJob()
        parser.AddParsedSubObject(jobBox)
        Dim nationBox As TextBox = __BuildControltxtNation()
        parser.AddParsedSubObject(nationBox)
        Dim nativePlaceBox As TextBox = __BuildControltxtNativePlace()
        parser.AddParsedSubObject(nativePlaceBox)
        Dim birthDateBox As TextBox = __BuildControltxtBirthDate()
        parser.AddParsedSubObject(birthDateBox)
        Dim avatarUrlBox As TextBox = __BuildControltxtAvatarUrl()
        parser.AddParsedSubObject(avatarUrlBox)
        Dim picList As DropDownList = __BuildControldplPic()
        parser.AddParsedSubObject(picList)
        Dim avatarWidthBox As TextBox = __BuildControltxtAvatarWidth()
        parser.AddParsedSubObject(avatarWidthBox)
        Dim avatarHeightBox As TextBox = __BuildControltxtAvatarHeight()
        parser.AddParsedSubObject(avatarHeightBox)
        Dim characterBox As TextBox = __BuildControltxtCharacter()
        parser.AddParsedSubObject(characterBox)
        Dim introductionBox As TextBox = __BuildControltxtIntroduction()
        parser.AddParsedSubObject(introductionBox)
        Dim signStatusList As RadioButtonList = __BuildControlrblSignStatus()
        parser.AddParsedSubObject(signStatusList)
        Dim signatureBox As TextBox = __BuildControltxtSignature()
        parser.AddParsedSubObject(signatureBox)
        Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        Dim backButton As Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsummary1()
        parser.AddParsedSubObject(summary)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        MyBase.WriteUTF8ResourceString(__w, 552313, 306, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    真实姓名" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    性别" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    证件类型" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    证件号码" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    爱好" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    学历" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    毕业学校" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    政治面貌" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    职业" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(9).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    民族" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    籍贯" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(11).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    出生日期" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    头像地址" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(13).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(14).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    头像大小" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(15).RenderControl(__w)
        __w.Write("px *" & vbCrLf & "                    ")
        parameterContainer.Controls(16).RenderControl(__w)
        __w.Write("px" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    性格类型" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(17).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    自我介绍" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(18).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    是否设置个性签名" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(19).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""isSign"">" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    个性签名内容" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(20).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td align=""center"" colspan=""3"">" & vbCrLf & "                    ")
        parameterContainer.Controls(21).RenderControl(__w)
        __w.Write(vbCrLf & "                    &nbsp;" & vbCrLf & "                    ")
        parameterContainer.Controls(22).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf &
                  "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(23).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf &
                  "    function showsign()" & vbCrLf & "    {" & vbCrLf &
                  "    var sign =  $get(""isSign"");" & vbCrLf &
                  "    var table = $get(""")
        __w.Write(rblSignStatus.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 552619, 290, True)
        __w.Write(dplPic.ClientID)
        __w.Write(""");" & vbCrLf & "    $get(""")
        __w.Write(txtAvatarUrl.ClientID)
        __w.Write(""").value = obj.options[obj.selectedIndex].value;" & vbCrLf &
                  "    }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_users_editdetailinfo_aspx)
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
        Return -719886022
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
