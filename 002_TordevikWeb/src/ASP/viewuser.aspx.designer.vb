Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Public Class admin_users_viewuser_aspx
    Inherits Global.Tordevik.Web.Manage.Users.viewuser
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Users/viewuser.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Users/viewuser.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile,Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(541543, 536, False))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblUserName() As Label
        Dim label As New Label()
        Me.lblUserName = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblUserName"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblEmail() As Label
        Dim label As New Label()
        Me.lblEmail = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblEmail"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblIsApproved() As Label
        Dim label As New Label()
        Me.lblIsApproved = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblIsApproved"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblNickname() As Label
        Dim label As New Label()
        Me.lblNickname = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblNickname"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblRealName() As Label
        Dim label As New Label()
        Me.lblRealName = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblRealName"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblSex() As Label
        Dim label As New Label()
        Me.lblSex = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblSex"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblIDType() As Label
        Dim label As New Label()
        Me.lblIDType = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblIDType"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblIDCard() As Label
        Dim label As New Label()
        Me.lblIDCard = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblIDCard"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblHobbies() As Label
        Dim label As New Label()
        Me.lblHobbies = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblHobbies"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblEducation() As Label
        Dim label As New Label()
        Me.lblEducation = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblEducation"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblLastSchool() As Label
        Dim label As New Label()
        Me.lblLastSchool = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblLastSchool"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblPoliticalParties() As Label
        Dim label As New Label()
        Me.lblPoliticalParties = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblPoliticalParties"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblJob() As Label
        Dim label As New Label()
        Me.lblJob = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblJob"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblNation() As Label
        Dim label As New Label()
        Me.lblNation = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblNation"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblNativePlace() As Label
        Dim label As New Label()
        Me.lblNativePlace = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblNativePlace"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblBirthDate() As Label
        Dim label As New Label()
        Me.lblBirthDate = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblBirthDate"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblCharacter() As Label
        Dim label As New Label()
        Me.lblCharacter = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblCharacter"
        CType(label, IAttributeAccessor).SetAttribute("TextMode", "MultiLine")
        label.Height = New Unit(100.0R, UnitType.Pixel)
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblAvatarUrl() As Label
        Dim label As New Label()
        Me.lblAvatarUrl = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblAvatarUrl"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblAvatarWidth() As Label
        Dim label As New Label()
        Me.lblAvatarWidth = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblAvatarWidth"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblAvatarHeight() As Label
        Dim label As New Label()
        Me.lblAvatarHeight = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblAvatarHeight"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblIntroduction() As Label
        Dim label As New Label()
        Me.lblIntroduction = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblIntroduction"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblSignStatus() As Label
        Dim label As New Label()
        Me.lblSignStatus = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblSignStatus"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "textright")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 100px")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            签名显示" & vbCrLf & "                        "))
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblSignatureHTML() As Label
        Dim label As New Label()
        Me.lblSignatureHTML = label
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblSignatureHTML"
        CType(label, IAttributeAccessor).SetAttribute("TextMode", "MultiLine")
        label.Height = New Unit(100.0R, UnitType.Pixel)
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim signatureLabel As Label = Me.__BuildControllblSignatureHTML()
        parser.AddParsedSubObject(signatureLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As HtmlTableCellCollection)
        Dim captionCell As HtmlTableCell = Me.__BuildControl__control3()
        __ctrl.Add(captionCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control4()
        __ctrl.Add(valueCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlIsSign() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Me.IsSign = row
        row.TemplateControl = Me
        row.ID = "IsSign"
        row.Visible = False
        Me.__BuildControl__control2(row.Cells)
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblLocation() As Label
        Dim label As New Label()
        Me.lblLocation = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblLocation"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblAddress() As Label
        Dim label As New Label()
        Me.lblAddress = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblAddress"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblPostNum() As Label
        Dim label As New Label()
        Me.lblPostNum = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblPostNum"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblTelphone() As Label
        Dim label As New Label()
        Me.lblTelphone = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblTelphone"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblYahooIM() As Label
        Dim label As New Label()
        Me.lblYahooIM = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblYahooIM"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblSkype() As Label
        Dim label As New Label()
        Me.lblSkype = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblSkype"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblMobile() As Label
        Dim label As New Label()
        Me.lblMobile = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblMobile"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblMSN() As Label
        Dim label As New Label()
        Me.lblMSN = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblMSN"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblQQ() As Label
        Dim label As New Label()
        Me.lblQQ = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblQQ"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblWebsite() As Label
        Dim label As New Label()
        Me.lblWebsite = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblWebsite"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblFax() As Label
        Dim label As New Label()
        Me.lblFax = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblFax"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteral1() As Literal
        Dim literal As New Literal()
        Me.Literal1 = literal
        literal.TemplateControl = Me
        literal.ID = "Literal1"
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralScore1() As Literal
        Dim literal As New Literal()
        Me.LiteralScore1 = literal
        literal.TemplateControl = Me
        literal.ID = "LiteralScore1"
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteral2() As Literal
        Dim literal As New Literal()
        Me.Literal2 = literal
        literal.TemplateControl = Me
        literal.ID = "Literal2"
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralScore2() As Literal
        Dim literal As New Literal()
        Me.LiteralScore2 = literal
        literal.TemplateControl = Me
        literal.ID = "LiteralScore2"
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteral3() As Literal
        Dim literal As New Literal()
        Me.Literal3 = literal
        literal.TemplateControl = Me
        literal.ID = "Literal3"
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralScore3() As Literal
        Dim literal As New Literal()
        Me.LiteralScore3 = literal
        literal.TemplateControl = Me
        literal.ID = "LiteralScore3"
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteral4() As Literal
        Dim literal As New Literal()
        Me.Literal4 = literal
        literal.TemplateControl = Me
        literal.ID = "Literal4"
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralScore4() As Literal
        Dim literal As New Literal()
        Me.LiteralScore4 = literal
        literal.TemplateControl = Me
        literal.ID = "LiteralScore4"
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteral5() As Literal
        Dim literal As New Literal()
        Me.Literal5 = literal
        literal.TemplateControl = Me
        literal.ID = "Literal5"
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralScore5() As Literal
        Dim literal As New Literal()
        Me.LiteralScore5 = literal
        literal.TemplateControl = Me
        literal.ID = "LiteralScore5"
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteral6() As Literal
        Dim literal As New Literal()
        Me.Literal6 = literal
        literal.TemplateControl = Me
        literal.ID = "Literal6"
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralScore6() As Literal
        Dim literal As New Literal()
        Me.LiteralScore6 = literal
        literal.TemplateControl = Me
        literal.ID = "LiteralScore6"
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteral7() As Literal
        Dim literal As New Literal()
        Me.Literal7 = literal
        literal.TemplateControl = Me
        literal.ID = "Literal7"
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralScore7() As Literal
        Dim literal As New Literal()
        Me.LiteralScore7 = literal
        literal.TemplateControl = Me
        literal.ID = "LiteralScore7"
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteral8() As Literal
        Dim literal As New Literal()
        Me.Literal8 = literal
        literal.TemplateControl = Me
        literal.ID = "Literal8"
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralScore8() As Literal
        Dim literal As New Literal()
        Me.LiteralScore8 = literal
        literal.TemplateControl = Me
        literal.ID = "LiteralScore8"
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButton1() As Global.Tordevik.Control.Button
        Dim button As New Global.Tordevik.Control.Button()
        Me.Button1 = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "Button1"
        button.Text = "返 回"
        RemoveHandler button.Click, AddressOf MyBase.bntBack_Click
        AddHandler button.Click, AddressOf MyBase.bntBack_Click
        Return button
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsummary1() As Global.Tordevik.Control.Validator.ValidatorSummary
        Dim summary As New Global.Tordevik.Control.Validator.ValidatorSummary()
        Me.summary1 = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "summary1"
        Return summary
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(542079, 739, False))
        Dim userNameLabel As Label = Me.__BuildControllblUserName()
        parser.AddParsedSubObject(userNameLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(542818, 286, False))
        Dim emailLabel As Label = Me.__BuildControllblEmail()
        parser.AddParsedSubObject(emailLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(543104, 286, False))
        Dim isApprovedLabel As Label = Me.__BuildControllblIsApproved()
        parser.AddParsedSubObject(isApprovedLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(543390, 489, False))
        Dim nicknameLabel As Label = Me.__BuildControllblNickname()
        parser.AddParsedSubObject(nicknameLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(543879, 286, False))
        Dim realNameLabel As Label = Me.__BuildControllblRealName()
        parser.AddParsedSubObject(realNameLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(544165, 280, False))
        Dim sexLabel As Label = Me.__BuildControllblSex()
        parser.AddParsedSubObject(sexLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(544445, 286, False))
        Dim idTypeLabel As Label = Me.__BuildControllblIDType()
        parser.AddParsedSubObject(idTypeLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(544731, 286, False))
        Dim idCardLabel As Label = Me.__BuildControllblIDCard()
        parser.AddParsedSubObject(idCardLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(545017, 280, False))
        Dim hobbiesLabel As Label = Me.__BuildControllblHobbies()
        parser.AddParsedSubObject(hobbiesLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(545297, 280, False))
        Dim educationLabel As Label = Me.__BuildControllblEducation()
        parser.AddParsedSubObject(educationLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(545577, 286, False))
        Dim lastSchoolLabel As Label = Me.__BuildControllblLastSchool()
        parser.AddParsedSubObject(lastSchoolLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(545863, 286, False))
        Dim politicalPartiesLabel As Label = Me.__BuildControllblPoliticalParties()
        parser.AddParsedSubObject(politicalPartiesLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(546149, 280, False))
        Dim jobLabel As Label = Me.__BuildControllblJob()
        parser.AddParsedSubObject(jobLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(546429, 280, False))
        Dim nationLabel As Label = Me.__BuildControllblNation()
        parser.AddParsedSubObject(nationLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(546709, 280, False))
        Dim nativePlaceLabel As Label = Me.__BuildControllblNativePlace()
        parser.AddParsedSubObject(nativePlaceLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(546989, 286, False))
        Dim birthDateLabel As Label = Me.__BuildControllblBirthDate()
        parser.AddParsedSubObject(birthDateLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(547275, 286, False))
        Dim characterLabel As Label = Me.__BuildControllblCharacter()
        parser.AddParsedSubObject(characterLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(547561, 286, False))
        Dim avatarUrlLabel As Label = Me.__BuildControllblAvatarUrl()
        parser.AddParsedSubObject(avatarUrlLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(547847, 286, False))
        Dim avatarWidthLabel As Label = Me.__BuildControllblAvatarWidth()
        parser.AddParsedSubObject(avatarWidthLabel)
        parser.AddParsedSubObject(New LiteralControl("px *" & vbCrLf & "                            "))
        Dim avatarHeightLabel As Label = Me.__BuildControllblAvatarHeight()
        parser.AddParsedSubObject(avatarHeightLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(548133, 288, False))
        Dim introductionLabel As Label = Me.__BuildControllblIntroduction()
        parser.AddParsedSubObject(introductionLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(548421, 301, False))
        Dim signStatusLabel As Label = Me.__BuildControllblSignStatus()
        parser.AddParsedSubObject(signStatusLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    "))
        Dim signRow As HtmlTableRow = Me.__BuildControlIsSign()
        parser.AddParsedSubObject(signRow)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(548722, 430, False))
        Dim locationLabel As Label = Me.__BuildControllblLocation()
        parser.AddParsedSubObject(locationLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(549152, 286, False))
        Dim addressLabel As Label = Me.__BuildControllblAddress()
        parser.AddParsedSubObject(addressLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(549438, 280, False))
        Dim postNumLabel As Label = Me.__BuildControllblPostNum()
        parser.AddParsedSubObject(postNumLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(549718, 280, False))
        Dim telphoneLabel As Label = Me.__BuildControllblTelphone()
        parser.AddParsedSubObject(telphoneLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(549998, 295, False))
        Dim yahooIMLabel As Label = Me.__BuildControllblYahooIM()
        parser.AddParsedSubObject(yahooIMLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(550293, 285, False))
        Dim skypeLabel As Label = Me.__BuildControllblSkype()
        parser.AddParsedSubObject(skypeLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(550578, 280, False))
        Dim mobileLabel As Label = Me.__BuildControllblMobile()
        parser.AddParsedSubObject(mobileLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(550858, 277, True))
        Dim msnLabel As Label = Me.__BuildControllblMSN()
        parser.AddParsedSubObject(msnLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(551135, 276, True))
        Dim qqLabel As Label = Me.__BuildControllblQQ()
        parser.AddParsedSubObject(qqLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(551411, 280, False))
        Dim websiteLabel As Label = Me.__BuildControllblWebsite()
        parser.AddParsedSubObject(websiteLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(551691, 280, False))
        Dim faxLabel As Label = Me.__BuildControllblFax()
        parser.AddParsedSubObject(faxLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(551971, 342, True))
        Dim scoreName1 As Literal = Me.__BuildControlLiteral1()
        parser.AddParsedSubObject(scoreName1)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim scoreValue1 As Literal = Me.__BuildControlLiteralScore1()
        parser.AddParsedSubObject(scoreValue1)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    "))
        Dim scoreName2 As Literal = Me.__BuildControlLiteral2()
        parser.AddParsedSubObject(scoreName2)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim scoreValue2 As Literal = Me.__BuildControlLiteralScore2()
        parser.AddParsedSubObject(scoreValue2)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    "))
        Dim scoreName3 As Literal = Me.__BuildControlLiteral3()
        parser.AddParsedSubObject(scoreName3)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim scoreValue3 As Literal = Me.__BuildControlLiteralScore3()
        parser.AddParsedSubObject(scoreValue3)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    "))
        Dim scoreName4 As Literal = Me.__BuildControlLiteral4()
        parser.AddParsedSubObject(scoreName4)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim scoreValue4 As Literal = Me.__BuildControlLiteralScore4()
        parser.AddParsedSubObject(scoreValue4)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    "))
        Dim scoreName5 As Literal = Me.__BuildControlLiteral5()
        parser.AddParsedSubObject(scoreName5)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                   "))
        Dim scoreValue5 As Literal = Me.__BuildControlLiteralScore5()
        parser.AddParsedSubObject(scoreValue5)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    "))
        Dim scoreName6 As Literal = Me.__BuildControlLiteral6()
        parser.AddParsedSubObject(scoreName6)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim scoreValue6 As Literal = Me.__BuildControlLiteralScore6()
        parser.AddParsedSubObject(scoreValue6)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    "))
        Dim scoreName7 As Literal = Me.__BuildControlLiteral7()
        parser.AddParsedSubObject(scoreName7)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim scoreValue7 As Literal = Me.__BuildControlLiteralScore7()
        parser.AddParsedSubObject(scoreValue7)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    "))
        Dim scoreName8 As Literal = Me.__BuildControlLiteral8()
        parser.AddParsedSubObject(scoreName8)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim scoreValue8 As Literal = Me.__BuildControlLiteralScore8()
        parser.AddParsedSubObject(scoreValue8)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim backButton As Global.Tordevik.Control.Button = Me.__BuildControlButton1()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        Dim validatorSummary As Global.Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsummary1()
        parser.AddParsedSubObject(validatorSummary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_users_viewuser_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 874459687
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
