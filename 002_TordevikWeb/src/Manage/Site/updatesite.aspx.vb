' Edits the site named by the query string's id. On the first view it fills the form, or shows an
' error message leading to ReturnUrl when there is no such site. On save it builds a new SiteInfo
' with that id, fills it from the form and updates it.
Namespace Manage.Site

    ''' <summary>~/admin/Site/updatesite.aspx?id=N&amp;returnUrl=U: a site's settings.</summary>
    Public Class updatesite
        Inherits SiteForm

        Private Sub updatesite_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            ' Val gives 0 for a missing or non-numeric id.
            Dim site As Tordevik.CMS.BaseModule.Entity.SiteInfo = Sites.GetSite(Val(Request.QueryString("id")))
            If site Is Nothing Then
                ShowMessage("错误", "该站点不存在。", ReturnUrl)
                Return
            End If
            ShowSite(site)
        End Sub

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Dim site As New Tordevik.CMS.BaseModule.Entity.SiteInfo With {.SiteId = Val(Request.QueryString("id"))}
            ReadSite(site)
            Sites.UpdateSite(site)
            ShowMessage("修改站点", "站点已保存。", ReturnUrl)
        End Sub

    End Class

End Namespace
