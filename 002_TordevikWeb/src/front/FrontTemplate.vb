''' <summary>
''' The front site's pages show a template file of the site's template folder (the site's TemplatePath): its text
''' with each {Name} replaced by the page's field Name, or else by the content of the top-level text constant Name (of
''' admin/variables/), and the part between {list} and {/list} repeated for each row of the page's list with {Name}
''' replaced by the row's column Name as HTML text. A name that neither has stays as it is.
''' </summary>
Public NotInheritable Class FrontTemplate

    ''' <summary>The filled template <paramref name="fileName"/>, or the site's index template when that is Nothing.</summary>
    Public Shared Function Text(ByVal page As Page, ByVal fileName As String, ByVal fields As Func(Of String, Object), Optional ByVal list As DataTable = Nothing) As String
        Dim site As CMS.BaseModule.Entity.SiteInfo = New CMS.BaseModule.BLL.Sites().GetSite(0)
        Dim template As String = IO.File.ReadAllText(page.Server.MapPath("~/" & site.TemplatePath & "/" & If(fileName, site.IndexTempatePage)))
        If list IsNot Nothing Then
            template = Global.System.Text.RegularExpressions.Regex.Replace(template, "\{list\}([\s\S]*?)\{/list\}",
                Function(m) String.Concat(From row As DataRow In list.Rows Select Fill(m.Groups(1).Value, Function(name) If(row.Table.Columns.Contains(name), HttpUtility.HtmlEncode(row(name).ToString()), Nothing))))
        End If
        Dim constants As IEnumerable(Of DataRow) = New CMS.BaseModule.BLL.Variables().GetVariables().Rows.Cast(Of DataRow)().Where(Function(row) CInt(row("ParentId")) = 0 AndAlso Not CBool(row("IsParent")))
        Return Fill(template, Function(name) If(fields(name), constants.FirstOrDefault(Function(row) String.Equals(CStr(row("VariableName")), name, StringComparison.OrdinalIgnoreCase))?("Content")))
    End Function

    ''' <summary>The template file of the column's model in <paramref name="field"/> (ListHtmlPage, ContentHtmlPage), or the first model's where the column has none.</summary>
    Public Shared Function ModelTemplate(ByVal node As Tordevik.Entity.Node, ByVal field As String) As String
        Dim models As DataTable = New Tordevik.DAL.NodeBll().GetModels()
        Return CStr(If(models.Select("ModelId = " & node.ModelId).FirstOrDefault(), models.Rows(0))(field))
    End Function

    ''' <summary>The row's columns by name.</summary>
    Public Shared Function RowFields(ByVal row As DataRow) As Func(Of String, Object)
        Return Function(name) If(row.Table.Columns.Contains(name), row(name), Nothing)
    End Function

    Private Shared Function Fill(ByVal template As String, ByVal fields As Func(Of String, Object)) As String
        Return Global.System.Text.RegularExpressions.Regex.Replace(template, "\{(\w+)\}", Function(m) If(fields(m.Groups(1).Value)?.ToString(), m.Value))
    End Function

End Class
