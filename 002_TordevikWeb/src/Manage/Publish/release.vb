Namespace Manage.Publish

    ''' <summary>Publishing the home page; the page's script asks the publishing service.</summary>
    Public Class releaseIndexPage
        Inherits Base

        Protected WithEvents ScriptManagerProxy1 As ScriptManagerProxy

    End Class

    ''' <summary>Publishing the pages of the columns chosen in ListBoxColumns (all the columns, as a tree).</summary>
    Public Class releaseColumnPage
        Inherits releaseIndexPage

        Protected WithEvents ListBoxColumns As ListBox

        Private Sub Columns_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                For Each node As Tordevik.Entity.Node In New Tordevik.DAL.NodeBll().List()
                    ListBoxColumns.Items.Add(New ListItem(New String("　"c, node.Depth * 2) & node.ColumnName, node.ColumnId.ToString()))
                Next
            End If
        End Sub

    End Class

    ''' <summary>Publishing the content pages of the columns chosen in ListBoxColumns.</summary>
    Public Class releaseContentPage
        Inherits releaseColumnPage
    End Class

    ''' <summary>Publishing the pages of the special topics chosen in ListBoxSpecials.</summary>
    Public Class releaseSpecialPage
        Inherits releaseIndexPage

        Protected WithEvents ListBoxSpecials As ListBox

        Private Sub Specials_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                For Each special As Tordevik.Entity.Special In New Tordevik.DAL.SpecialBll().List()
                    ListBoxSpecials.Items.Add(New ListItem(special.SpecialName, special.SpecialId.ToString()))
                Next
            End If
        End Sub

    End Class

End Namespace
