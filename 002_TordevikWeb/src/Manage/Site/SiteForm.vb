' Holds the site-settings controls and the two mappings between them and a SiteInfo. For example,
' addsite fills a new SiteInfo with ReadSite and passes it to Sites.CreateSite. ShowSite and
' ReadSite mirror each other field for field, so a site shown and read back unchanged keeps its
' values, and a field added to one needs the same field in the other. Some lists are mapped by
' item value and others by item position, as noted per line, so reordering items in the markup
' changes what is stored.
Namespace Manage.Site

    ''' <summary>The form of a site's settings that addsite, sitenow and updatesite share: its fields, and the site shown in and read from them.</summary>
    Public MustInherit Class SiteForm
        Inherits Base

        Protected WithEvents RadioButtonListAbsoluteUrl As RadioButtonList
        Protected WithEvents ScriptManagerProxy1 As ScriptManagerProxy
        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer2 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer23 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer4 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer5 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer7 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents btnSave As Tordevik.Control.Button
        Protected WithEvents radLstViewState As RadioButtonList
        Protected WithEvents radlstColumnPathType As RadioButtonList
        Protected WithEvents radlstSpecialPathType As RadioButtonList
        Protected WithEvents sumSiteSetting As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtColumnDefaultName As Tordevik.Control.TextBox
        Protected WithEvents txtColumnDefaultNameTip As HtmlGenericControl
        Protected WithEvents txtIndexFileName As Tordevik.Control.TextBox
        Protected WithEvents txtIndexFileNameTip As HtmlGenericControl
        Protected WithEvents txtIndexTempatePage As Tordevik.Control.TextBox
        Protected WithEvents txtPhysicalPath As Tordevik.Control.TextBox
        Protected WithEvents txtPhysicalPathTip As HtmlGenericControl
        Protected WithEvents txtSiteDomain As Tordevik.Control.TextBox
        Protected WithEvents txtSiteDomainTip As HtmlGenericControl
        Protected WithEvents txtSiteName As Tordevik.Control.TextBox
        Protected WithEvents txtSiteNameTip As HtmlGenericControl
        Protected WithEvents txtSpecialDefaultName As Tordevik.Control.TextBox
        Protected WithEvents txtSpecialDefaultNameTip As HtmlGenericControl
        Protected WithEvents txtTemplatePath As Tordevik.Control.TextBox
        Protected WithEvents txtVirtualPath As Tordevik.Control.TextBox
        Protected WithEvents txtVirtualPathTip As HtmlGenericControl

        ''' <summary>
        ''' Created with the page object, so each request gets its own instance.
        ''' </summary>
        Protected ReadOnly Sites As New Tordevik.CMS.BaseModule.BLL.Sites()

        ''' <summary>Shows the site in the form (the view and path lists by position: dynamic first, then static; the site's root first).</summary>
        Protected Sub ShowSite(ByVal site As Tordevik.CMS.BaseModule.Entity.SiteInfo)
            txtSiteName.Text = site.SiteName
            txtSiteDomain.Text = site.AbsoluteUrl
            txtVirtualPath.Text = site.VirtualPath
            ' The markup's items must have the values "1" and "0". Setting a SelectedValue that no
            ' item has throws ArgumentOutOfRangeException.
            RadioButtonListAbsoluteUrl.SelectedValue = If(site.IsAbsoluteUrl, "1", "0")
            txtPhysicalPath.Text = site.PhysicalPath
            txtIndexFileName.Text = site.DefaultHtmlPage
            ' Item 0 means dynamic view and item 1 means static.
            radLstViewState.SelectedIndex = If(site.IsDynamicView, 0, 1)
            txtTemplatePath.Text = site.TemplatePath
            txtIndexTempatePage.Text = site.IndexTempatePage
            ' The stored number is the item index, so ColumnPathType 2 selects the third item. A
            ' number outside the list's range throws ArgumentOutOfRangeException.
            radlstColumnPathType.SelectedIndex = site.ColumnPathType
            txtColumnDefaultName.Text = site.ColumnDefaultName
            radlstSpecialPathType.SelectedIndex = site.SpecialPathType
            txtSpecialDefaultName.Text = site.SpecialDefaultName
        End Sub

        ''' <summary>Reads the form into the site.</summary>
        Protected Sub ReadSite(ByVal site As Tordevik.CMS.BaseModule.Entity.SiteInfo)
            site.SiteName = txtSiteName.Text
            site.AbsoluteUrl = txtSiteDomain.Text
            site.VirtualPath = txtVirtualPath.Text
            ' Any value other than "1", including no selection, gives False.
            site.IsAbsoluteUrl = RadioButtonListAbsoluteUrl.SelectedValue = "1"
            site.PhysicalPath = txtPhysicalPath.Text
            site.DefaultHtmlPage = txtIndexFileName.Text
            ' With nothing selected, SelectedIndex is -1, so the site is stored as not dynamic.
            site.IsDynamicView = radLstViewState.SelectedIndex = 0
            site.TemplatePath = txtTemplatePath.Text
            site.IndexTempatePage = txtIndexTempatePage.Text
            ' The selected position is stored as the number. With no selection, -1 is stored,
            ' which ShowSite's SelectedIndex setter accepts as no selection.
            site.ColumnPathType = radlstColumnPathType.SelectedIndex
            site.ColumnDefaultName = txtColumnDefaultName.Text
            site.SpecialPathType = radlstSpecialPathType.SelectedIndex
            site.SpecialDefaultName = txtSpecialDefaultName.Text
        End Sub

        ''' <summary>The page's returnUrl, else the list of sites.</summary>
        Protected ReadOnly Property ReturnUrl As String
            Get
                ' Only a missing parameter falls back to the site list. "?returnUrl=" with no
                ' value gives an empty string, not the fallback.
                Return If(Request.QueryString("returnUrl"), "sitelist.aspx")
            End Get
        End Property

        ''' <summary>
        ''' Uses the same target as the pages' messages after saving.
        ''' </summary>
        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect(ReturnUrl)
        End Sub

    End Class

End Namespace
