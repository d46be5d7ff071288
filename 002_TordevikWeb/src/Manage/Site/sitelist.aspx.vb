' Lists the sites in grdSite and deletes them either one at a time from a row's command or in bulk
' from the ticked rows. The grid is rebound after every delete so it shows what remains.
' RowDataBound fills each row's name link, edit link and delete argument from the bound
' DataRowView.
Namespace Manage.Site

    ''' <summary>~/admin/Site/sitelist.aspx: the sites, each deleted with its columns and special topics.</summary>
    Public Class sitelist
        Inherits Base

        Protected WithEvents btnDelete As LinkButton
        Protected WithEvents grdSite As Tordevik.Control.GridView
        Protected WithEvents linkAdd As HtmlAnchor

        Private ReadOnly sites As New Tordevik.CMS.BaseModule.BLL.Sites()

        Private Sub sitelist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then BindSites()
        End Sub

        Private Sub BindSites()
            grdSite.DataSource = sites.GetSites()
            grdSite.DataBind()
        End Sub

        Protected Sub grdSite_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            Dim site As DataRowView = e.Row.DataItem
            Dim name As HyperLink = e.Row.FindControl("hyperLinkName")
            ' The name is encoded before display, while the link target is the site's AbsoluteUrl
            ' as stored.
            name.Text = Server.HtmlEncode(site("SiteName"))
            name.NavigateUrl = site("AbsoluteUrl")
            name.Target = "_blank"
            ' The returnUrl makes SiteForm.ReturnUrl send the edit page's Back and message back to
            ' this list.
            CType(e.Row.FindControl("hyperLinkUpdate"), HyperLink).NavigateUrl = "updatesite.aspx?id=" & site("SiteId") & "&returnUrl=sitelist.aspx"
            ' The SiteId travels as CommandArgument text, and RowCommand converts it back with
            ' CInt.
            CType(e.Row.FindControl("btnDel"), LinkButton).CommandArgument = site("SiteId")
        End Sub

        Protected Sub grdSite_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            If e.CommandName <> "DelItem" Then Return
            ' Only the "DelItem" command deletes, and it deletes the single row's site.
            sites.DeleteSite(CInt(e.CommandArgument))
            BindSites()
        End Sub

        Protected Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Deletes each checked row's site in turn, converting each key with CInt, then rebinds
            ' once.
            For Each key As Object In CheckedKeys(grdSite)
                sites.DeleteSite(CInt(key))
            Next
            BindSites()
        End Sub

    End Class

End Namespace
