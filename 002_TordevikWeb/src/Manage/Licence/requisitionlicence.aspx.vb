' Collects the organization and the licence type, plus a domain for type 0. It passes them in the
' query string to requisitionnumber.aspx, which makes the request code.
Namespace Manage.Licence

    ''' <summary>~/admin/Licence/requisitionlicence.aspx: a licence asked for, by domain (0) or for this server (1); its request code is made on requisitionnumber.aspx.</summary>
    Public Class requisitionlicence
        Inherits Base

        Protected WithEvents RadioButtonListLiceneType As RadioButtonList
        Protected WithEvents TextBoxOrganization As WebControls.TextBox
        Protected WithEvents TextBoxOrganizationTip As HtmlGenericControl
        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer2 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents btnReturn As Tordevik.Control.Button
        Protected WithEvents sumMenu As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents trdomain As HtmlTableRow
        Protected WithEvents txtDomain As WebControls.TextBox
        Protected WithEvents txtDomainTip As HtmlGenericControl

        ''' <summary>
        ''' Load runs on every request, postbacks included, so ValidatorContainer1 follows the type
        ''' chosen at submit time before btnOk_Click reads IsValid.
        ''' </summary>
        Private Sub requisitionlicence_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' A licence for this server binds no domain.
            ValidatorContainer1.Enabled = RadioButtonListLiceneType.SelectedValue = "0"
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Nothing is passed on while an enabled validator fails.
            If Not Page.IsValid Then Return
            ' Only type 0 adds the domain. For example, organization "A B", type 0 and domain
            ' "x.com" give requisitionnumber.aspx?organization=A+B&type=0&domain=x.com.
            Response.Redirect("requisitionnumber.aspx?organization=" & Server.UrlEncode(TextBoxOrganization.Text) & "&type=" & RadioButtonListLiceneType.SelectedValue &
                If(RadioButtonListLiceneType.SelectedValue = "0", "&domain=" & Server.UrlEncode(txtDomain.Text), ""))
        End Sub

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("licenceinfo.aspx")
        End Sub

    End Class

End Namespace
