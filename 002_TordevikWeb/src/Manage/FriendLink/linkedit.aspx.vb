' On the first request this fills the form from the link given by linkid, and it saves the edits
' through LinkForm's Save. The link's id rides in a hidden field across the postback.
Namespace Manage.FriendLink

    ''' <summary>~/admin/Link/linkedit.aspx?linkid=: edits a friend link; the image address shows for an image link.</summary>
    Public Class linkedit
        Inherits LinkForm

        Protected WithEvents hiddenLinkId As HiddenField
        Protected WithEvents logoTR As HtmlTableRow

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' On a postback the fields keep what the user typed; loading them again would
            ' overwrite it.
            If IsPostBack Then Return
            Dim link As DataRow = Links.GetLink(Val(Request.QueryString("linkid")))
            If link Is Nothing Then Response.Redirect("classlist.aspx")
            hiddenLinkId.Value = link("LinkId")
            showClassName.InnerText = Links.GetClass(link("ClassId"))("ClassName")
            linkType.SelectedValue = link("LinkType")
            txtSiteName.Text = link("SiteName")
            txtSiteUrl.Text = link("SiteUrl")
            txtLogoUrl.Text = link("LogoUrl")
            txtShowOrder.Text = link("ShowOrder")
            ' Only type 1 loses the row's inline style, and that is what shows the image address.
            If link("LinkType") = 1 Then logoTR.Attributes.Remove("style")
        End Sub

        Protected Sub btnSave_Click1(ByVal sender As Object, ByVal e As EventArgs)
            Save(CInt(hiddenLinkId.Value), 0)
        End Sub

    End Class

End Namespace
