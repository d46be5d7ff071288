Namespace member.message

    ''' <summary>
    ''' Base of the member's three message boxes (inbox, outbox, drafts): the page's template (member/message/inbox.tordevik and so on), with a page
    ''' (?page=N, from 1) of the box's messages as its list (each with its read mark, ReadState) and the fields PageIndex,
    ''' PageCount, RecordCount, PreviousPage and NextPage; a form posted with delete takes the messages ticked (id) out of the box.
    ''' </summary>
    Public MustInherit Class BoxPage
        Inherits Base

        Private Const PageSize As Integer = 10

        Protected MustOverride ReadOnly Property Box As Tordevik.DAL.PrivateMessageBll.MessageBox

        Private Sub BoxPage_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Request.Form("delete") Is Nothing Then Return
            For Each id As String In If(Request.Form.GetValues("id"), New String() {})
                Call New Tordevik.DAL.PrivateMessageBll().Delete(Box, CurrentUser.UserName, CInt(Val(id)))
            Next
        End Sub

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            Dim pageIndex As Integer = Math.Max(1, CInt(Val(Request.QueryString("page"))))
            Dim count As Integer
            Dim messages As DataTable = New Tordevik.DAL.PrivateMessageBll().List(Box, CurrentUser.UserName, Nothing, pageIndex, PageSize, count)
            messages.Columns.Add("ReadState")
            For Each message As DataRow In messages.Rows
                message("ReadState") = If(message("IsRead"), "已读", "未读")
            Next
            Dim pageCount As Integer = Math.Max(1, (count + PageSize - 1) \ PageSize)
            Dim fields As New Dictionary(Of String, Object) From {{"PageIndex", pageIndex}, {"PageCount", pageCount}, {"RecordCount", count},
                {"PreviousPage", Math.Max(1, pageIndex - 1)}, {"NextPage", Math.Min(pageCount, pageIndex + 1)}}
            writer.Write(FrontTemplate.Text(Me, TemplateFile, Function(name) If(fields.ContainsKey(name), fields(name), Nothing), messages))
        End Sub

    End Class

End Namespace
