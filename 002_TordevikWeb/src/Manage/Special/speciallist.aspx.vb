' Shows the special topics a pager page at a time through a repeater whose items get their markup
' from Row. Bind loads the full list from SpecialBll on each call, gives the pager the total count
' and slices out the current page in memory. It runs on the first view and on each page change.
Namespace Manage.Special

    ''' <summary>The special topics, a page of the pager at a time, each linked to its edit page and its content (base of the dialog that chooses one).</summary>
    Public Class speciallist
        Inherits Base

        Protected WithEvents ScriptManagerProxy1 As ScriptManagerProxy
        Protected WithEvents linkLock As HtmlAnchor
        Protected WithEvents linkSpecialConAdd As HtmlAnchor
        Protected WithEvents linkSpecialDel As HtmlAnchor
        Protected WithEvents linkSpecialLinkAdd As HtmlAnchor
        Protected WithEvents linkUnLock As HtmlAnchor
        Protected WithEvents pager As Wuqi.Webdiyer.AspNetPager
        Protected WithEvents repeater As Repeater

        Private Sub List_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then Bind()
        End Sub

        Protected Sub pager_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            Bind()
        End Sub

        Private Sub Bind()
            Dim specials As List(Of Tordevik.Entity.Special) = New Tordevik.DAL.SpecialBll().List()
            pager.RecordCount = specials.Count
            ' With PageSize 10 on page 2, items 10 to 19 of the list are bound.
            repeater.DataSource = specials.Skip((pager.CurrentPageIndex - 1) * pager.PageSize).Take(pager.PageSize)
            repeater.DataBind()
        End Sub

        Private Sub repeater_ItemDataBound(ByVal sender As Object, ByVal e As RepeaterItemEventArgs) Handles repeater.ItemDataBound
            ' Header, footer and separator items carry no Special, so they are skipped.
            Dim special As Tordevik.Entity.Special = TryCast(e.Item.DataItem, Tordevik.Entity.Special)
            If special Is Nothing Then Return
            CType(e.Item.FindControl("childs"), Literal).Text = Row(special)
        End Sub

        ''' <summary>The special's row in the list.</summary>
        Protected Overridable Function Row(ByVal special As Tordevik.Entity.Special) As String
            ' The checkbox named specialId carries the id for form posts. Only the name is
            ' encoded; the id is a number. A link topic gets a marker in place of the content
            ' link, and a disabled topic gets a marker after it.
            Return String.Format(
                "<input type=""checkbox"" name=""specialId"" value=""{0}"" /> <a href=""updatespecial.aspx?specialId={0}"">{1}</a>{2}{3}<br />",
                special.SpecialId, HttpUtility.HtmlEncode(special.SpecialName), If(special.IsLink, " (链接)", " <a href=""specialcontentlist.aspx?specialId=" & special.SpecialId & """>内容</a>"), If(special.IsEnable, "", " (停用)"))
        End Function

    End Class

End Namespace
