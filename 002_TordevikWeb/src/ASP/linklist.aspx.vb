Namespace Global.ASP

    ''' <summary>~/admin/Link/linklist.aspx: no compiled class of this page came with the first commit, so this one builds its
    ''' controls in list.master as the compiled lists do: the grid of the class's links (name, address, order, edit, delete) and its pager.</summary>
    Public Class admin_link_linklist_aspx
        Inherits Tordevik.Web.Manage.FriendLink.linklist
        Implements System.Web.SessionState.IRequiresSessionState

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/admin/Link/linklist.aspx"
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MasterPageFile = "../list.master"
            AddContentTemplate("contentlist", New CompiledTemplateBuilder(AddressOf BuildGrid))
            AddContentTemplate("pages", New CompiledTemplateBuilder(AddressOf BuildPager))
        End Sub

        Private Sub BuildGrid(ByVal container As Control)
            LinkGrid = New GridView With {.ID = "LinkGrid", .TemplateControl = Me, .AutoGenerateColumns = False, .DataKeyNames = {"LinkId"}, .CssClass = "tab", .Width = Unit.Percentage(100)}
            LinkGrid.Columns.Add(New BoundField With {.DataField = "SiteName", .HeaderText = "网站名称"})
            LinkGrid.Columns.Add(New BoundField With {.DataField = "SiteUrl", .HeaderText = "网站地址"})
            LinkGrid.Columns.Add(New BoundField With {.DataField = "ShowOrder", .HeaderText = "显示顺序"})
            LinkGrid.Columns.Add(New HyperLinkField With {.Text = "修改", .DataNavigateUrlFields = {"LinkId"}, .DataNavigateUrlFormatString = "linkedit.aspx?linkid={0}", .HeaderText = "操作"})
            LinkGrid.Columns.Add(New ButtonField With {.Text = "删除", .CommandName = "DelItem"})
            CType(container, IParserAccessor).AddParsedSubObject(LinkGrid)
        End Sub

        Private Sub BuildPager(ByVal container As Control)
            LinkPage = New Wuqi.Webdiyer.AspNetPager With {.ID = "LinkPage", .UrlPaging = True}
            CType(container, IParserAccessor).AddParsedSubObject(LinkPage)
        End Sub

    End Class

End Namespace
