Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Public Class admin_profile_editdetailinfo_aspx
    Inherits Global.Tordevik.Web.Manage.profile.editdetailinfo
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/profile/editdetailinfo.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/profile/editdetailinfo.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile 属性。
    '''</summary>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance 属性。
    '''</summary>
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(361951, 423, False))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtNickname() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtNickname = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtNickname"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtRealName() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtRealName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtRealName"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "0"
        item.Text = "男"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "1"
        item.Text = "女"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "2"
        item.Selected = True
        item.Text = "保密"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = __BuildControl__control3()
        __ctrl.Add(item1)
        Dim item2 As ListItem = __BuildControl__control4()
        __ctrl.Add(item2)
        Dim item3 As ListItem = __BuildControl__control5()
        __ctrl.Add(item3)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrblSex() As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
        rblSex = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rblSex"
        ctrl.Width = New Unit(150.0R, UnitType.Pixel)
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "1"
        item.Text = "身份证"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "2"
        item.Text = "军官证"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "3"
        item.Text = "学生证"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "4"
        item.Text = "其他"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = __BuildControl__control7()
        __ctrl.Add(item1)
        Dim item2 As ListItem = __BuildControl__control8()
        __ctrl.Add(item2)
        Dim item3 As ListItem = __BuildControl__control9()
        __ctrl.Add(item3)
        Dim item4 As ListItem = __BuildControl__control10()
        __ctrl.Add(item4)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldplIDType() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        dplIDType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dplIDType"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        __BuildControl__control6(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtIDCard() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtIDCard = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtIDCard"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtHobbies() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtHobbies = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtHobbies"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtEducation() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtEducation = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtEducation"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtLastSchool() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtLastSchool = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtLastSchool"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPoliticalParties() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtPoliticalParties = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPoliticalParties"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtJob() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtJob = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtJob"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtNation() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtNation = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtNation"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtNativePlace() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtNativePlace = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtNativePlace"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtBirthDate() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtBirthDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtBirthDate"
        CType(ctrl, IAttributeAccessor).SetAttribute("onFocus", "WdatePicker({isShowClear:false,readOnly:true})")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtAvatarUrl() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtAvatarUrl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtAvatarUrl"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldplPic() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        dplPic = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dplPic"
        ctrl.Width = New Unit(180.0R, UnitType.Pixel)
        CType(ctrl, IAttributeAccessor).SetAttribute("onchange", "selectpic()")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtAvatarWidth() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtAvatarWidth = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtAvatarWidth"
        ctrl.Width = New Unit(30.0R, UnitType.Pixel)
        ctrl.Text = "0"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtAvatarHeight() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtAvatarHeight = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtAvatarHeight"
        ctrl.Width = New Unit(30.0R, UnitType.Pixel)
        ctrl.Text = "0"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtCharacter() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtCharacter = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtCharacter"
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Rows = 4
        ctrl.Columns = 30
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtIntroduction() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtIntroduction = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtIntroduction"
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Rows = 4
        ctrl.Columns = 30
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "1"
        item.Text = "否"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = __BuildControl__control12()
        __ctrl.Add(item1)
        Dim item2 As ListItem = __BuildControl__control13()
        __ctrl.Add(item2)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrblSignStatus() As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
        rblSignStatus = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rblSignStatus"
        ctrl.Width = New Unit(150.0R, UnitType.Pixel)
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "showsign()")
        __BuildControl__control11(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "textright")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 100px")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    个性签名内容" & vbCrLf & "                "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSignature() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtSignature = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSignature"
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Rows = 4
        ctrl.Columns = 30
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim signature As TextBox = __BuildControltxtSignature()
        parser.AddParsedSubObject(signature)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControl__control15()
        __ctrl.Add(labelCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control16()
        __ctrl.Add(valueCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlisSign() As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        isSign = row
        row.TemplateControl = Me
        row.ID = "isSign"
        __BuildControl__control14(row.Cells)
        Return row
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As Global.Tordevik.Control.Button
        Dim ctrl As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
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
    Private Function __BuildControlbtnBack() As Button
        Dim ctrl As Button = New Button()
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
    Private Function __BuildControlsummary1() As Global.Tordevik.Control.Validator.ValidatorSummary
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorSummary = New Global.Tordevik.Control.Validator.ValidatorSummary()
        summary1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "summary1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim nickname As TextBox = __BuildControltxtNickname()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(nickname)
        Dim realName As TextBox = __BuildControltxtRealName()
        parser.AddParsedSubObject(realName)
        Dim sex As RadioButtonList = __BuildControlrblSex()
        parser.AddParsedSubObject(sex)
        Dim idType As DropDownList = __BuildControldplIDType()
        parser.AddParsedSubObject(idType)
        Dim idCard As TextBox = __BuildControltxtIDCard()
        parser.AddParsedSubObject(idCard)
        Dim hobbies As TextBox = __BuildControltxtHobbies()
        parser.AddParsedSubObject(hobbies)
        Dim education As TextBox = __BuildControltxtEducation()
        parser.AddParsedSubObject(education)
        Dim lastSchool As TextBox = __BuildControltxtLastSchool()
        parser.AddParsedSubObject(lastSchool)
        Dim politicalParties As TextBox = __BuildControltxtPoliticalParties()
        parser.AddParsedSubObject(politicalParties)
        Dim job As TextBox = __BuildControltxtJob()
        parser.AddParsedSubObject(job)
        Dim nation As TextBox = __BuildControltxtNation()
        parser.AddParsedSubObject(nation)
        Dim nativePlace As TextBox = __BuildControltxtNativePlace()
        parser.AddParsedSubObject(nativePlace)
        Dim birthDate As TextBox = __BuildControltxtBirthDate()
        parser.AddParsedSubObject(birthDate)
        Dim avatarUrl As TextBox = __BuildControltxtAvatarUrl()
        parser.AddParsedSubObject(avatarUrl)
        Dim pic As DropDownList = __BuildControldplPic()
        parser.AddParsedSubObject(pic)
        Dim avatarWidth As TextBox = __BuildControltxtAvatarWidth()
        parser.AddParsedSubObject(avatarWidth)
        Dim avatarHeight As TextBox = __BuildControltxtAvatarHeight()
        parser.AddParsedSubObject(avatarHeight)
        Dim character As TextBox = __BuildControltxtCharacter()
        parser.AddParsedSubObject(character)
        Dim introduction As TextBox = __BuildControltxtIntroduction()
        parser.AddParsedSubObject(introduction)
        Dim signStatus As RadioButtonList = __BuildControlrblSignStatus()
        parser.AddParsedSubObject(signStatus)
        Dim signRow As HtmlTableRow = __BuildControlisSign()
        parser.AddParsedSubObject(signRow)
        Dim okButton As Global.Tordevik.Control.Button = __BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        Dim backButton As Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = __BuildControlsummary1()
        parser.AddParsedSubObject(summary)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        MyBase.WriteUTF8ResourceString(__w, 362374, 308, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "                 " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    真实姓名" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "                " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    性别" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "                " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    证件类型" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "                " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    证件号码" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "                " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    爱好" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "                 " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    学历" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "                " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    毕业学校" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "                " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    政治面貌" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "                " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    职业" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(9).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "                " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    民族" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "                " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    籍贯" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(11).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "                " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    出生日期" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "               " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    头像地址" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(13).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(14).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "                " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    头像大小" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(15).RenderControl(__w)
        __w.Write("px * ")
        parameterContainer.Controls(16).RenderControl(__w)
        __w.Write("px</td>" & vbCrLf & "              " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    性格类型" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(17).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "                " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    自我介绍" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(18).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "                 " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    是否设置了个性签名" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(19).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "                 " & vbCrLf & "            </tr>" & vbCrLf & "            ")
        parameterContainer.Controls(20).RenderControl(__w)
        __w.Write(vbCrLf & "            <tr>" & vbCrLf & "                <td align=""center"" colspan=""2"">" & vbCrLf & "                    ")
        parameterContainer.Controls(21).RenderControl(__w)
        __w.Write(vbCrLf & "                    &nbsp;" & vbCrLf & "                    ")
        parameterContainer.Controls(22).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(23).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "    function showsign()" & vbCrLf & "    {" & vbCrLf & "    var sign =  $get(""")
        __w.Write(isSign.ClientID)
        __w.Write(""");" & vbCrLf & "    var table = $get(""")
        __w.Write(rblSignStatus.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 362682, 290, True)
        __w.Write(dplPic.ClientID)
        __w.Write(""");" & vbCrLf & "    $get(""")
        __w.Write(txtAvatarUrl.ClientID)
        __w.Write(""").value = obj.options[obj.selectedIndex].value;" & vbCrLf & "    }" & vbCrLf & "    </script>" & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_profile_editdetailinfo_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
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
        Return 1039764550
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
