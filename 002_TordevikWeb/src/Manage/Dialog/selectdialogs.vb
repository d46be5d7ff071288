Namespace Manage.Dialog

    ''' <summary>The dialogs that ask which kind of column or special to add under the query's (or form's) parentId.</summary>
    Public MustInherit Class typedialog
        Inherits Base

        Protected Function GetString(ByVal name As String) As String
            Return Tordevik.Common.WebHelper.GetString(Request, name)
        End Function

    End Class

    Public Class addcolumn
        Inherits typedialog
    End Class

    Public Class selectspecialtype
        Inherits typedialog
    End Class

    ''' <summary>Confirms a link; the page's script does the work.</summary>
    Public Class changelink
        Inherits Base
    End Class

    ''' <summary>The rule dialogs: the page's script builds the rule and hands it back.</summary>
    Public MustInherit Class ruledialog
        Inherits Base

        Protected WithEvents ButtonCancel As Tordevik.Control.Button
        Protected WithEvents ButtonSubmit As Tordevik.Control.Button

    End Class

    Public Class selectpathrule
        Inherits ruledialog
    End Class

    Public Class selectfilerule
        Inherits ruledialog
    End Class

    Public Class selectcontentnamerule
        Inherits ruledialog
    End Class

    Public Class selectcontentpathrule
        Inherits ruledialog
    End Class

    ''' <summary>The templates of the site, a folder at a time: a folder opens, a template is handed back to the page that asked.</summary>
    Public Class selectTemplate
        Inherits TempletFile.filespage

        Protected WithEvents fileList As DataList
        Protected WithEvents linkReturnForder As LinkButton

        Private Sub Select_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                linkReturnForder.Visible = RelativePath <> ""
                Dim folder As New IO.DirectoryInfo(MapFile(RelativePath))
                Dim entries As New List(Of IO.FileSystemInfo)(folder.GetDirectories().OrderBy(Function(d) d.Name))
                entries.AddRange(folder.GetFiles().OrderBy(Function(f) f.Name))
                fileList.DataSource = entries
                fileList.DataBind()
            End If
        End Sub

        Private Sub fileList_ItemDataBound(ByVal sender As Object, ByVal e As DataListItemEventArgs) Handles fileList.ItemDataBound
            Dim entry As IO.FileSystemInfo = TryCast(e.Item.DataItem, IO.FileSystemInfo)
            If entry Is Nothing Then Return
            Dim relative As String = If(RelativePath = "", "", RelativePath & "/") & entry.Name
            Dim isFolder As Boolean = TypeOf entry Is IO.DirectoryInfo
            CType(e.Item.FindControl("fileItemImg"), Image).ImageUrl = "../images/file/" & If(isFolder, "folder", entry.Extension.TrimStart("."c)) & ".gif"
            Dim link As HyperLink = CType(e.Item.FindControl("fileItemText"), HyperLink)
            link.Text = HttpUtility.HtmlEncode(entry.Name)
            link.NavigateUrl = If(isFolder, "selectTemplate.aspx?path=" & HttpUtility.UrlEncode(relative), "javascript:ok('" & HttpUtility.JavaScriptStringEncode(relative) & "');")
        End Sub

        Protected Sub linkReturnForder_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("selectTemplate.aspx?path=" & HttpUtility.UrlEncode(ParentOf(RelativePath)))
        End Sub

    End Class

    ''' <summary>The column that content moves to, other than the query's columnId; the page's script hands the choice back.</summary>
    Public Class changeColumn
        Inherits Base

        Protected WithEvents LiteralNowColumn As Literal
        Protected WithEvents cancelButton As Tordevik.Control.Button
        Protected WithEvents drpColumnPurpose As DropDownList
        Protected WithEvents hidNowColumnID As HiddenField
        Protected WithEvents okButton As Tordevik.Control.Button
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary

        Private Sub Change_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                Dim nodes As List(Of Tordevik.Entity.Node) = New Tordevik.DAL.NodeBll().List()
                Dim current As Tordevik.Entity.Node = nodes.FirstOrDefault(Function(n) n.ColumnId = CInt(Val(Request.QueryString("columnId"))))
                If current IsNot Nothing Then
                    hidNowColumnID.Value = current.ColumnId.ToString()
                    LiteralNowColumn.Text = HttpUtility.HtmlEncode(current.ColumnName)
                End If
                drpColumnPurpose.Items.Add(New ListItem("请选择栏目", "0"))
                AddContentColumns(drpColumnPurpose, nodes)
            End If
        End Sub

        ''' <summary>Adds the content columns of <paramref name="nodes"/> to the list, each indented by its depth.</summary>
        Friend Shared Sub AddContentColumns(ByVal list As ListControl, ByVal nodes As List(Of Tordevik.Entity.Node))
            For Each node As Tordevik.Entity.Node In nodes.Where(Function(n) n.ColumnType = 0)
                list.Items.Add(New ListItem(New String("　"c, node.Depth * 2) & node.ColumnName, node.ColumnId.ToString()))
            Next
        End Sub

    End Class

End Namespace
