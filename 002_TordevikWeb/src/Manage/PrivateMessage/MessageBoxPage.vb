' Lists one of the signed-in user's message boxes a page at a time and removes messages from it,
' while each subclass supplies the box, the pager and the page that opens a message. Bind is the
' only way the grid is filled. It asks Messages.List for one page of Box, filtered by IsRead, and
' reads the total count back into the pager. Every delete (one row, the ticked rows or the whole
' box) goes through Messages.Delete with the same Box and user name and is followed by a rebind,
' so the grid and pager match the store. Row binding points each row's links at OpenPage with the
' message id.
Namespace Manage.PrivateMessage

    ''' <summary>
    ''' Base of the three message boxes of the signed-in user (inbox, outbox, drafts): lists a page of the
    ''' box (its pager pages by URL), and takes one message, the ticked ones or all out of the box.
    ''' </summary>
    Public MustInherit Class MessageBoxPage
        Inherits Base

        Protected WithEvents btnDelete As LinkButton
        Protected WithEvents btnClear As LinkButton
        Protected WithEvents grdMessage As Tordevik.Control.GridView

        ''' <summary>
        ''' One business object serves listing and deleting for every handler of the page.
        ''' </summary>
        Protected ReadOnly Messages As New Tordevik.DAL.PrivateMessageBll()

        ''' <summary>
        ''' Passed to every List and Delete call, so the subclass's box decides which messages are
        ''' shown and removed.
        ''' </summary>
        Protected MustOverride ReadOnly Property Box As Tordevik.DAL.PrivateMessageBll.MessageBox
        ''' <summary>
        ''' Supplies PageSize to List and receives the total as RecordCount.
        ''' </summary>
        Protected MustOverride ReadOnly Property Pager As Wuqi.Webdiyer.AspNetPager
        ''' <summary>The page that opens a message of the box.</summary>
        Protected MustOverride ReadOnly Property OpenPage As String

        ''' <summary>Only the messages read (or not) when it has a value.</summary>
        Protected Overridable ReadOnly Property IsRead As Boolean?
            Get
                ' Nothing lists read and unread messages alike.
                Return Nothing
            End Get
        End Property

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Postbacks rebind only after a delete or a page change.
            If Not IsPostBack Then Bind(1)
        End Sub

        Protected Sub Bind(ByVal pageIndex As Integer)
            Dim count As Integer
            ' The page is asked for with pageIndex and the pager's PageSize, and count is read
            ' back afterwards as the total for the whole box.
            grdMessage.DataSource = Messages.List(Box, CurrentUser.UserName, IsRead, pageIndex, Pager.PageSize, count)
            grdMessage.DataBind()
            ' The pager needs the total rather than the page's row count; for example, 45 messages
            ' at a PageSize of 20 make 3 pages.
            Pager.RecordCount = count
        End Sub

        Protected Sub grdMessage_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            Dim message As DataRowView = e.Row.DataItem
            ' The subject link and the open link share this URL, for example
            ' messageview.aspx?id=17.
            Dim url As String = OpenPage & "?id=" & message("MessageId")
            Dim subject As HyperLink = e.Row.FindControl("hyperLinkSubject")
            ' The subject is HTML-encoded because HyperLink.Text is rendered as markup.
            subject.Text = Server.HtmlEncode(message("Subject"))
            subject.NavigateUrl = url
            ' A row template holds either the view link or the send link, and If with two
            ' arguments takes the first one that is found.
            Dim open As HyperLink = If(e.Row.FindControl("hyperLinkViewMessage"), e.Row.FindControl("hyperLinkSend"))
            ' Drafts get the send caption because their open page sends the draft; other boxes get
            ' the view caption.
            open.Text = If(Box = Tordevik.DAL.PrivateMessageBll.MessageBox.Drafts, "发送", "查看")
            open.NavigateUrl = url
            ' The id travels as CommandArgument to grdMessage_RowCommand.
            CType(e.Row.FindControl("btnDel"), LinkButton).CommandArgument = message("MessageId")
            Dim read As Image = e.Row.FindControl("imgRead")
            ' Only templates that have the read icon get its alternate text; rows without it are
            ' skipped.
            If read IsNot Nothing Then read.AlternateText = If(message("IsRead"), "已读", "未读")
        End Sub

        Protected Sub grdMessage_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            ' Other commands are ignored.
            If e.CommandName <> "DelItem" Then Return
            Messages.Delete(Box, CurrentUser.UserName, CInt(e.CommandArgument))
            ' Stays on the current page after the delete.
            Bind(Pager.CurrentPageIndex)
        End Sub

        Protected Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Each key is converted with CInt, so the grid's keys must be integer message ids.
            For Each key As Object In CheckedKeys(grdMessage)
                Messages.Delete(Box, CurrentUser.UserName, CInt(key))
            Next
            Bind(Pager.CurrentPageIndex)
        End Sub

        Protected Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Nothing in place of a message id is the whole-box case.
            Messages.Delete(Box, CurrentUser.UserName, Nothing)
            ' Returns to page 1, because the old page index may be past the end of an emptied box.
            Bind(1)
        End Sub

    End Class

End Namespace
