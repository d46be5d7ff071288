''' <summary>The administrator's private messages: send (or keep as draft), inbox, outbox, drafts, reading and deleting.</summary>
<Collection("site")>
Public Class PrivateMessageTests

    ''' <summary>
    ''' Every page path below is built by appending a page name to this prefix, so the trailing
    ''' slash is needed.
    ''' </summary>
    Private Const Folder = "admin/PrivateMessage/"
    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    ''' <summary>
    ''' Loads the page and then posts it back with the named button. The result is the HTML of the
    ''' response. The body holds markup so that callers can check it comes back HTML-encoded. The
    ''' optional tuple goes through as the upload, and callers give it as field name, file name and
    ''' text.
    ''' </summary>
    Private Shared Function Send(client As SiteClient, page As String, recipient As String, subject As String, button As String, Optional file As Tuple(Of String, String, String) = Nothing) As String
        client.Get(Folder & page)
        Return client.PostBack(Folder & page, New Dictionary(Of String, String) From {
            {"txtSendToUser", recipient}, {"txtSubject", subject}, {"txtContent", "Hello <b>there</b>"}, {"chkSave", "on"}}, button, file:=file)
    End Function

    <Fact>
    Public Sub SentMessageIsReadInTheInboxKeptInTheOutboxAndDeleted()
        Dim client = site.AdminClient()
        ' The Guid suffix makes the subject unique. The SQL lookups and the Contains and
        ' DoesNotContain checks then match only this test's message, even though the site is
        ' shared with other tests.
        Dim subject = "Hello " & Guid.NewGuid().ToString("N")
        ' The admin sends the message to their own name, so the same session can check it in both
        ' the inbox and the outbox.
        Send(client, "messagesend.aspx", site.AdminName, subject, "btnSend", Tuple.Create("FileUpload1", "note.txt", "Attached text"))
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Dim id = site.Scalar("SELECT MessageId FROM tordevik_PrivateMessages WHERE Subject = @p0", subject)
        Assert.Contains(">" & subject & "</a>", client.Get(Folder & "messagelist.aspx?isread=0"))

        ' Opening the message marks it read. The IsRead check and the unread list (isread=0)
        ' confirm this below.
        Dim view = client.Get(Folder & "messageview.aspx?id=" & id)
        Assert.Contains("Hello &lt;b&gt;there&lt;/b&gt;", view)
        Assert.Contains("<a href=""dowloadfile.aspx?id=" & id & """>note.txt</a>", view)
        Assert.Equal("Attached text", Encoding.UTF8.GetString(client.GetBytes(Folder & "dowloadfile.aspx?id=" & id)))
        Assert.True(CBool(site.Scalar("SELECT IsRead FROM tordevik_PrivateMessages WHERE MessageId = @p0", id)))
        Assert.DoesNotContain(subject, client.Get(Folder & "messagelist.aspx?isread=0"))
        ' The reply form comes back with the subject field prefilled as the original subject
        ' behind the reply prefix.
        Assert.Contains("value=""回复：" & subject & """", client.PostBack(Folder & "messageview.aspx?id=" & id, Nothing, "btnReply"))
        client.Get(Folder & "messageview.aspx?id=" & id)
        ' The view page is fetched again just before btnDel, so the delete postback starts from
        ' that page's own form.
        client.PostBack(Folder & "messageview.aspx?id=" & id, Nothing, "btnDel")
        Assert.DoesNotContain(subject, client.Get(Folder & "messagelist.aspx"))

        ' Deleting from the inbox does not remove the sender's copy, which is still listed and
        ' viewable in the outbox.
        Dim outbox = client.Get(Folder & "messagesendlist.aspx")
        Assert.Contains(">" & subject & "</a>", outbox)
        Assert.Contains("Hello &lt;b&gt;there&lt;/b&gt;", client.Get(Folder & "messagesendview.aspx?id=" & id))
        ' Target gets the outbox HTML. Its results serve as the name of the checked row box and as
        ' the event target that fires the delete.
        client.PostBack(Folder & "messagesendlist.aspx", New Dictionary(Of String, String) From {{Target(outbox, "CheckBox1", subject), "on"}}, eventTarget:=Target(outbox, "btnDelete"))
        Assert.DoesNotContain(subject, client.Get(Folder & "messagesendlist.aspx"))
    End Sub

    <Fact>
    Public Sub DraftIsKeptThenSent()
        Dim client = site.AdminClient()
        Dim subject = "Draft " & Guid.NewGuid().ToString("N")
        Send(client, "messagesend.aspx", site.AdminName, subject, "btnDraft")
        ' The IsDraft = 1 condition proves that btnDraft stored the message as a draft instead of
        ' sending it.
        Dim id = site.Scalar("SELECT MessageId FROM tordevik_PrivateMessages WHERE Subject = @p0 AND IsDraft = 1", subject)
        Assert.Contains(">" & subject & "</a>", client.Get(Folder & "messagedraft.aspx"))
        Assert.Contains("value=""" & subject & """", client.Get(Folder & "messagesenddraft.aspx?id=" & id))
        ' Sending the draft takes it off the draft list and puts it in the inbox.
        client.PostBack(Folder & "messagesenddraft.aspx?id=" & id, Nothing, "btnSend")
        Assert.DoesNotContain(subject, client.Get(Folder & "messagedraft.aspx"))
        Dim inbox = client.Get(Folder & "messagelist.aspx")
        Assert.Contains(">" & subject & "</a>", inbox)
        ' After btnClear, none of the admin's received messages is left with RecipientDeleted = 0.
        ' This includes messages left by other tests in the shared site.
        client.PostBack(Folder & "messagelist.aspx", Nothing, eventTarget:=Target(inbox, "btnClear"))
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_PrivateMessages WHERE Recipient = @p0 AND RecipientDeleted = 0", site.AdminName))
    End Sub

    <Fact>
    Public Sub UnknownRecipientAndEmptySubjectAreRefused()
        Dim client = site.AdminClient()
        Dim subject = "Lost " & Guid.NewGuid().ToString("N")
        ' The unknown name comes back inside curly quotes (U+201C and U+201D) in the page's error
        ' list.
        Assert.Contains("<li>收件人" & ChrW(&H201C) & "nobody-here" & ChrW(&H201D) & "不存在。</li>", Send(client, "messagesend.aspx", "nobody-here", subject, "btnSend"))
        Assert.Contains("<li>主题不能为空，长度在1-100个字符。</li>", Send(client, "messagesend.aspx", site.AdminName, "", "btnSend"))
        ' Neither refused attempt stored a row, whether under the unique subject or the empty one.
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_PrivateMessages WHERE Subject = @p0 OR Subject = ''", subject))
    End Sub

End Class
