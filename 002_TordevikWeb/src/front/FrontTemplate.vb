''' <summary>
''' The front site's pages show a template file of the site's template folder (the site's TemplatePath): its text
''' with each {Name} replaced by the page's field Name, and the part between {list} and {/list} repeated for each
''' row of the page's list with {Name} replaced by the row's column Name. A name the page lacks stays as it is.
''' </summary>
Public NotInheritable Class FrontTemplate

    ''' <summary>The filled template <paramref name="fileName"/>, or the site's index template when that is Nothing.</summary>
    Public Shared Function Text(ByVal page As Page, ByVal fileName As String, ByVal fields As Func(Of String, Object), Optional ByVal list As DataTable = Nothing) As String
        Dim site As CMS.BaseModule.Entity.SiteInfo = New CMS.BaseModule.BLL.Sites().GetSite(0)
        Dim template As String = IO.File.ReadAllText(page.Server.MapPath("~/" & site.TemplatePath & "/" & If(fileName, site.IndexTempatePage)))
        If list IsNot Nothing Then
            template = Global.System.Text.RegularExpressions.Regex.Replace(template, "\{list\}([\s\S]*?)\{/list\}",
                Function(m) String.Concat(From row As DataRow In list.Rows Select Fill(m.Groups(1).Value, RowFields(row))))
        End If
        Return Fill(template, fields)
    End Function

    ''' <summary>The row's columns by name.</summary>
    Public Shared Function RowFields(ByVal row As DataRow) As Func(Of String, Object)
        Return Function(name) If(row.Table.Columns.Contains(name), row(name), Nothing)
    End Function

    Private Shared Function Fill(ByVal template As String, ByVal fields As Func(Of String, Object)) As String
        Return Global.System.Text.RegularExpressions.Regex.Replace(template, "\{(\w+)\}", Function(m) If(fields(m.Groups(1).Value)?.ToString(), m.Value))
    End Function

End Class
