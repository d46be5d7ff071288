' Builds the admin form for editing a profile's contact details on top of
' Tordevik.Web.Manage.profile.editcontactinfo, which supplies btnOk_Click and btnBack_Click. The
' layout comes from form.master, and the page fills two content regions. The first is a navigator
' literal. The second is a table that pairs each label with a TextBox, followed by Submit and Back
' buttons and a validation summary. Each control builder stores its control in the matching
' inherited field, so base-class code can reach it. The builders for the regions run only when the
' master page instantiates the templates registered in __BuildControlTree.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP

Public Class admin_profile_editcontactinfo_aspx
    Inherits Tordevik.Web.Manage.profile.editcontactinfo
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/profile/editcontactinfo.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' Four paths: the page's own markup, the two master pages and the footer user control;
            ' a change to any of them marks the page as out of date.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/profile/editcontactinfo.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The navigator region is one literal taken from the string resource by offset and length,
        ' so it holds no server controls.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(365847, 429, False))
    End Sub

    ''' <summary>
    ''' Every TextBox builder follows one pattern: create the box, publish it through the inherited
    ''' field, bind it to this page as its template control, apply the theme skin, then set the ID
    ''' the markup gives it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtLocation() As TextBox
        Dim textBox As New TextBox()
        ' Publishing the box here is what exposes it to the base class; without this line
        ' txtLocation would stay Nothing after the content is built.
        txtLocation = textBox
        textBox.TemplateControl = Me
        ' If a theme is active, its TextBox skin is applied here, before the properties that
        ' follow.
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtLocation"
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAddress() As TextBox
        Dim textBox As New TextBox()
        txtAddress = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtAddress"
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPostNum() As TextBox
        Dim textBox As New TextBox()
        txtPostNum = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtPostNum"
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTelphone() As TextBox
        Dim textBox As New TextBox()
        txtTelphone = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtTelphone"
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtYahooIM() As TextBox
        Dim textBox As New TextBox()
        txtYahooIM = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtYahooIM"
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSkype() As TextBox
        Dim textBox As New TextBox()
        txtSkype = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtSkype"
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMobile() As TextBox
        Dim textBox As New TextBox()
        txtMobile = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtMobile"
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMSN() As TextBox
        Dim textBox As New TextBox()
        txtMSN = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtMSN"
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtQQ() As TextBox
        Dim textBox As New TextBox()
        txtQQ = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtQQ"
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtWebsite() As TextBox
        Dim textBox As New TextBox()
        txtWebsite = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtWebsite"
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFax() As TextBox
        Dim textBox As New TextBox()
        txtFax = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtFax"
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As Tordevik.Control.Button
        ' btnOk uses the custom Tordevik.Control.Button rather than the standard Button, and that
        ' type carries the EnableClientValidate property set below.
        Dim button As New Tordevik.Control.Button()
        btnOk = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnOk"
        ' Caption reads "Submit", with a space between the two characters; the Back button caption
        ' below follows the same style.
        button.Text = "提 交"
        button.EnableClientValidate = True
        ' RemoveHandler has nothing to remove on a freshly created button; the AddHandler that
        ' follows wires Click to the base class's btnOk_Click, so the subscription is single.
        RemoveHandler button.Click, AddressOf MyBase.btnOk_Click
        AddHandler button.Click, AddressOf MyBase.btnOk_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Button
        Dim button As New Button()
        btnBack = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnBack"
        button.Text = "返 回"
        ' The 26px height is written as a raw style attribute on the rendered input, not through
        ' the control's Style collection.
        CType(button, IAttributeAccessor).SetAttribute("style", "height: 26px")
        RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
        AddHandler button.Click, AddressOf MyBase.btnBack_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
        ' The summary is placed after the closing table markup, as the last control in the content
        ' region.
        Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
        summary1 = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "summary1"
        Return summary
    End Function

    ''' <summary>
    ''' Fills the "content" region in document order. It starts with a resource literal, then adds
    ''' each TextBox followed by a literal that closes its row and opens the next row with the next
    ''' label. It ends with the buttons row, the closing table markup and the summary. The order of
    ''' AddParsedSubObject calls is the rendered order, so moving a call moves that field on the
    ''' form.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(366276, 325, False))
        Dim locationBox As TextBox = __BuildControltxtLocation()
        parser.AddParsedSubObject(locationBox)
        ' Closes the location row and opens the "contact address" row; the later literals do the
        ' same for postcode, telephone, the messaging-account rows, mobile, website and fax.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "               " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    联系地址" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim addressBox As TextBox = __BuildControltxtAddress()
        parser.AddParsedSubObject(addressBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    邮编" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim postNumBox As TextBox = __BuildControltxtPostNum()
        parser.AddParsedSubObject(postNumBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    电话" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim telphoneBox As TextBox = __BuildControltxtTelphone()
        parser.AddParsedSubObject(telphoneBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    yahoo messenger帐号" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim yahooBox As TextBox = __BuildControltxtYahooIM()
        parser.AddParsedSubObject(yahooBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    Skype帐号" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim skypeBox As TextBox = __BuildControltxtSkype()
        parser.AddParsedSubObject(skypeBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    手机" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim mobileBox As TextBox = __BuildControltxtMobile()
        parser.AddParsedSubObject(mobileBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "               " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    MSN" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim msnBox As TextBox = __BuildControltxtMSN()
        parser.AddParsedSubObject(msnBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    QQ" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim qqBox As TextBox = __BuildControltxtQQ()
        parser.AddParsedSubObject(qqBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    网址" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim websiteBox As TextBox = __BuildControltxtWebsite()
        parser.AddParsedSubObject(websiteBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    传真" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim faxBox As TextBox = __BuildControltxtFax()
        parser.AddParsedSubObject(faxBox)
        ' After the fax box, a centred row spanning both columns holds the two buttons, separated
        ' by a non-breaking space.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "               " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""center"" colspan=""2"">" & vbCrLf & "                    "))
        Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        parser.AddParsedSubObject(New LiteralControl("&nbsp;" & vbCrLf & "                    "))
        Dim backButton As Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsummary1()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_profile_editcontactinfo_aspx)
        ' The path is relative to this page's folder, admin/profile, so it resolves to
        ' admin/form.master, the same file listed in the dependencies.
        __ctrl.MasterPageFile = "../form.master"
        ' The title text reads "untitled page".
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        ' The names "navigator" and "content" must match ContentPlaceHolder IDs in the master
        ' page; the builder methods are only registered here and run when the master page
        ' instantiates the templates.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        ' Only a line break is added directly to the page; all visible markup goes through the two
        ' content templates.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The pointer is set before the tree is built, so the resource literals in both content
        ' builders can read from it when they run.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -435775337
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
