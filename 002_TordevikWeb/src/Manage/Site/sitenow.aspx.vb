' Fills the form from the site that Sites.GetSite returns for 0 on the first view and keeps that
' site's id in a hidden field. On save it fills a new SiteInfo with the form's values and writes
' it back under that id through Sites.UpdateSite.
Namespace Manage.Site

    ''' <summary>~/admin/Site/sitenow.aspx: the settings of the site (the first one).</summary>
    Public Class sitenow
        Inherits SiteForm

        Protected WithEvents HiddenFieldSiteId As HiddenField
        Protected WithEvents Span2 As HtmlGenericControl
        Protected WithEvents trPhysicalPath As HtmlTableRow

        Private Sub sitenow_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim site As Tordevik.CMS.BaseModule.Entity.SiteInfo = Sites.GetSite(0)
            HiddenFieldSiteId.Value = site.SiteId
            ShowSite(site)
        End Sub

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            ' The id is read back from the hidden field, so GetSite is not called again on save.
            Dim site As New Tordevik.CMS.BaseModule.Entity.SiteInfo With {.SiteId = CInt(HiddenFieldSiteId.Value)}
            ReadSite(site)
            Sites.UpdateSite(site)
            ShowMessage("设置站点信息", "站点已保存。", "sitenow.aspx")
        End Sub

    End Class

End Namespace
