' Add page for a comment vote group, and through editgroup its edit page as well, built on
' News.ItemEdit. The overridden properties point the base at the VoteGroups store, the list page
' to return to, and the query key that carries the id. ShowItem and ReadItem map the one GroupName
' field. A GroupCode is made only when ItemId is 0, so an edited group keeps its code.
Namespace Manage.Comment

    ''' <summary>~/admin/Comment/addgroup.aspx: adds a comment vote group, coded by a new GUID; base of its edit page.</summary>
    Public Class addgroup
        Inherits News.ItemEdit

        Protected WithEvents ValidatorContainer1 As Global.Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack As Global.Tordevik.Control.Button
        Protected WithEvents btnOk As Global.Tordevik.Control.Button
        Protected WithEvents summary1 As Global.Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtGroupName As TextBox

        Protected Overrides ReadOnly Property Items As Tordevik.DAL.NewsItemBll
            Get
                Return Tordevik.DAL.NewsItemBll.VoteGroups
            End Get
        End Property

        Protected Overrides ReadOnly Property ListUrl As String
            Get
                Return "votegrouplist.aspx"
            End Get
        End Property

        Protected Overrides ReadOnly Property IdName As String
            Get
                Return "groupId"
            End Get
        End Property

        Protected Overrides Sub ShowItem(ByVal item As DataRow)
            txtGroupName.Text = item("GroupName").ToString()
        End Sub

        Protected Overrides Function ReadItem() As Dictionary(Of String, Object)
            Dim values As New Dictionary(Of String, Object) From {{"GroupName", txtGroupName.Text}}
            ' A fresh GUID is used only for a new item (ItemId 0). Editing leaves GroupCode out of
            ' the values, so the stored code is kept.
            If ItemId = 0 Then values("GroupCode") = Guid.NewGuid().ToString()
            Return values
        End Function

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The OK button just hands over to the base class's save handler.
            btnSave_Click(sender, e)
        End Sub

    End Class

End Namespace
