Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_licence_requisitionlicence_aspx
    Inherits Global.Tordevik.Web.Manage.Licence.requisitionlicence
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/admin/Licence/requisitionlicence.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Licence/requisitionlicence.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(CObj(Me.Context.Profile), System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt; <a href=""licenceinfo.aspx"">许可证管理</a> &gt; 申请许可证" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxOrganization() As System.Web.UI.WebControls.TextBox
        Dim textBox As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        Me.TextBoxOrganization = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "TextBoxOrganization"
        textBox.Width = New System.Web.UI.WebControls.Unit(300.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxOrganizationTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim span As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        Me.TextBoxOrganizationTip = span
        span.TemplateControl = Me
        span.ID = "TextBoxOrganizationTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
        validator.LowerBound = 0
        validator.UpperBound = 200
        validator.ErrorMessage = "请填写单位名称。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer2 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer2"
        container.Width = New System.Web.UI.WebControls.Unit(150.0R, System.Web.UI.WebControls.UnitType.Pixel)
        container.ContainerId = "sumMenu"
        container.Nullable = False
        container.ControlToValidate = "TextBoxOrganization"
        container.Description = "填写单位名称，如果是个人，请填写姓名。"
        Me.__BuildControl__control2(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.WebControls.ListItem
        Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
        item.Selected = True
        item.Value = "0"
        item.Text = "按域名授权"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As System.Web.UI.WebControls.ListItem
        Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
        item.Value = "1"
        item.Text = "按服务器授权"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
        Dim domainItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control5()
        __ctrl.Add(domainItem)
        Dim serverItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control6()
        __ctrl.Add(serverItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonListLiceneType() As System.Web.UI.WebControls.RadioButtonList
        Dim radioList As System.Web.UI.WebControls.RadioButtonList = New System.Web.UI.WebControls.RadioButtonList()
        Me.RadioButtonListLiceneType = radioList
        radioList.TemplateControl = Me
        radioList.ApplyStyleSheetSkin(Me)
        radioList.ID = "RadioButtonListLiceneType"
        radioList.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
        radioList.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
        Me.__BuildControl__control4(radioList.Items)
        Return radioList
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "textright")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100px")
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    绑定域名" & vbCrLf & "                "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtDomain() As System.Web.UI.WebControls.TextBox
        Dim textBox As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        Me.txtDomain = textBox
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtDomain"
        textBox.Width = New System.Web.UI.WebControls.Unit(300.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtDomainTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim span As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        Me.txtDomainTip = span
        span.ID = "txtDomainTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "授权域名不能为空。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control11()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer1 = container
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer1"
        container.Width = New System.Web.UI.WebControls.Unit(150.0R, System.Web.UI.WebControls.UnitType.Pixel)
        container.ContainerId = "sumMenu"
        container.Nullable = False
        container.Description = "请填写需要授权的域名，注意：www.abc.com和abc.com并不是同一个域名。"
        container.ControlToValidate = "txtDomain"
        Me.__BuildControl__control10(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim domainBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtDomain()
        parser.AddParsedSubObject(domainBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim domainTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtDomainTip()
        parser.AddParsedSubObject(domainTip)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim domainValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer1()
        parser.AddParsedSubObject(domainValidator)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim labelCell As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control8()
        __ctrl.Add(labelCell)
        Dim inputCell As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control9()
        __ctrl.Add(inputCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltrdomain() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As System.Web.UI.HtmlControls.HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow()
        Me.trdomain = row
        row.TemplateControl = Me
        row.ID = "trdomain"
        Me.__BuildControl__control7(row.Cells)
        Return row
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As Global.Tordevik.Control.Button
        Dim button As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        Me.btnOk = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnOk"
        button.EnableClientValidate = True
        button.Text = "生成申请码"
        RemoveHandler button.Click, AddressOf MyBase.btnOk_Click
        AddHandler button.Click, AddressOf MyBase.btnOk_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnReturn() As Global.Tordevik.Control.Button
        Dim button As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        Me.btnReturn = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnReturn"
        button.Text = "返 回"
        RemoveHandler button.Click, AddressOf MyBase.btnReturn_Click
        AddHandler button.Click, AddressOf MyBase.btnReturn_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsumMenu() As Global.Tordevik.Control.Validator.ValidatorSummary
        Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = New Global.Tordevik.Control.Validator.ValidatorSummary()
        Me.sumMenu = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumMenu"
        Return summary
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim organizationBox As System.Web.UI.WebControls.TextBox = Me.__BuildControlTextBoxOrganization()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(organizationBox)
        Dim organizationTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControlTextBoxOrganizationTip()
        parser.AddParsedSubObject(organizationTip)
        Dim organizationValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer2()
        parser.AddParsedSubObject(organizationValidator)
        Dim licenceTypeList As System.Web.UI.WebControls.RadioButtonList = Me.__BuildControlRadioButtonListLiceneType()
        parser.AddParsedSubObject(licenceTypeList)
        Dim domainRow As System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControltrdomain()
        parser.AddParsedSubObject(domainRow)
        Dim okButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        Dim returnButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnReturn()
        parser.AddParsedSubObject(returnButton)
        Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsumMenu()
        parser.AddParsedSubObject(summary)
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        Me.WriteUTF8ResourceString(__w, 117454, 292, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    授权方式" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                    <script type=""text/javascript"">" & vbCrLf & "                        $(function() {" & vbCrLf & "                            $(""#")
        __w.Write(Me.RadioButtonListLiceneType.ClientID)
        Me.WriteUTF8ResourceString(__w, 117746, 510, True)
        __w.Write(Me.trdomain.ClientID)
        __w.Write(""").show();" & vbCrLf & "                            }" & vbCrLf & "                            else if ($(this).attr(""checked"") && $(this).val() == ""1"") {" & vbCrLf & "                                $(""#")
        __w.Write(Me.trdomain.ClientID)
        __w.Write(""").hide();" & vbCrLf & "                            }" & vbCrLf & "                        }" & vbCrLf & "                    </script>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "             " & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_licence_requisitionlicence_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        Me.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1879083770
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
