Namespace Manage.Dialog

    ''' <summary>~/admin/Dialog/selectcolumn.aspx: the content columns to choose an article's column from; the page's script hands the choice back.</summary>
    Public Class selectcolumn
        Inherits Base

        Protected WithEvents cancelButton, okButton As Tordevik.Control.Button
        Protected WithEvents drpColumn As ListBox

        Private Sub selectcolumn_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then changeColumn.AddContentColumns(drpColumn, New Tordevik.DAL.NodeBll().List())
        End Sub

    End Class

End Namespace
