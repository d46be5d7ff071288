' Creates a site. On a valid post, a new SiteInfo gets an empty release-config collection, takes
' the form's values through ReadSite, and goes to Sites.CreateSite, after which the message leads
' on to ReturnUrl.
Namespace Manage.Site

    ''' <summary>~/admin/Site/addsite.aspx?returnUrl=U: a new site.</summary>
    Public Class addsite
        Inherits SiteForm

        Protected WithEvents Span2 As HtmlGenericControl
        Protected WithEvents trPhysicalPath As HtmlTableRow

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Dim site As New Tordevik.CMS.BaseModule.Entity.SiteInfo With {.ReleaseConfigInfoCollection = New Tordevik.Config.ReleaseConfigInfoCollection()}
            ReadSite(site)
            Sites.CreateSite(site)
            ShowMessage("新增站点", "站点已保存。", ReturnUrl)
        End Sub

    End Class

End Namespace
