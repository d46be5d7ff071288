''' <summary>The member's messages (member/message/*): sending, with an attachment or as a draft, the boxes, reading, replying and deleting; each member's own only.</summary>
<Collection("site")>
Public Class MemberMessageTests

    ''' <summary>
    ''' Every page path in these tests is built from this prefix.
    ''' </summary>
    Private Const Folder = "member/message/"
    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    ''' <summary>A browser session of a new member (in no role) signed in on the front; <paramref name="name"/> gets its name.</summary>
    Private Function Member(ByRef name As String) As SiteClient
        ' Each call makes a new member, signed in on the front in its own session. The ByRef
        ' parameter hands the generated name back; callers that pass Nothing discard it.
        name = New ShellTests(site).CreateUserInNoRole("Member-Pass-1")
        Dim client As New SiteClient()
        MemberTests.SignIn(client, name, "Member-Pass-1", Function(code) code)
        Return client
    End Function

    ''' <summary>
    ''' Posts the compose form. button is "send" or "draft"; file, when given, is (field, file name,
    ''' content).
    ''' </summary>
    Private Shared Function Send(client As SiteClient, page As String, recipients As String, subject As String, content As String, button As String, Optional file As Tuple(Of String, String, String) = Nothing) As String
        Return client.PostBack(Folder & page, New Dictionary(Of String, String) From {{"recipients", recipients}, {"subject", subject}, {"content", content}, {"save", "on"}}, button, file:=file)
    End Function

    <Fact>
    Public Sub MessageIsSentReadWithItsAttachmentRepliedToAndDeleted()
        Dim senderName As String = Nothing, recipientName As String = Nothing
        Dim sender = Member(senderName), recipient = Member(recipientName), other = Member(Nothing)
        Dim subject = "Hello " & Guid.NewGuid().ToString("N")
        ' One unknown recipient in the list refuses the whole message. The page names it in curly
        ' quotes (U+201C, U+201D), and no row is stored.
        Assert.Contains("<p>收件人" & ChrW(&H201C) & "nobody-here" & ChrW(&H201D) & "不存在。</p>", Send(sender, "sendmessage.aspx", recipientName & ",nobody-here", subject, "Hi", "send"))
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_PrivateMessages WHERE Subject = @p0", subject))
        Send(sender, "sendmessage.aspx", recipientName, subject, "Hello <b>there</b>", "send", Tuple.Create("attachment", "note.txt", "Attached text"))
        Assert.EndsWith("/member/message/inbox.aspx", sender.LastUrl)
        Dim id = site.Scalar("SELECT MessageId FROM tordevik_PrivateMessages WHERE Subject = @p0 AND Sender = @p1 AND Recipient = @p2", subject, senderName, recipientName)
        ' Regex for the inbox row: the link, one cell of any text, then the status cell. The "?"
        ' is escaped, and the GUID subject has no regex characters.
        Dim row = "<a href=""viewmessage.aspx\?id=" & id & """>" & subject & "</a></td><td>[^<]*</td><td>"

        ' Unread before viewing and read afterwards: opening the message marks it read.
        Assert.Matches(row & "未读<", recipient.Get(Folder & "inbox.aspx"))
        Dim view = recipient.Get(Folder & "viewmessage.aspx?id=" & id)
        ' The content comes back HTML-encoded, not as markup.
        Assert.Contains("<p>Hello &lt;b&gt;there&lt;/b&gt;</p>", view)
        Assert.Contains("<a href=""downloadfile.aspx?id=" & id & """>note.txt</a>", view)
        Assert.Matches(row & "已读<", recipient.Get(Folder & "inbox.aspx"))
        Assert.Equal("Attached text", Encoding.UTF8.GetString(recipient.GetBytes(Folder & "downloadfile.aspx?id=" & id)))
        ' A reply fills in the sender as recipient and prefixes the subject with 回复：.
        Dim reply = recipient.Get(Folder & "sendmessage.aspx?replyid=" & id)
        Assert.Contains("name=""recipients"" value=""" & senderName & """", reply)
        Assert.Contains("name=""subject"" value=""回复：" & subject & """", reply)

        ' Another member neither reads the message nor gets its attachment.
        Assert.Equal("短消息不存在", other.Get(Folder & "viewmessage.aspx?id=" & id))
        Assert.Equal("附件不存在", other.Get(Folder & "downloadfile.aspx?id=" & id))

        ' The recipient deletes by posting the message id with the delete button. The row stays,
        ' flagged RecipientDeleted, and the sender's outbox still lists it.
        Assert.DoesNotContain(subject, recipient.PostBack(Folder & "inbox.aspx", New Dictionary(Of String, String) From {{"id", id.ToString()}}, "delete"))
        Assert.True(CBool(site.Scalar("SELECT RecipientDeleted FROM tordevik_PrivateMessages WHERE MessageId = @p0", id)))
        Assert.Contains(">" & subject & "</a>", sender.Get(Folder & "outbox.aspx"))
    End Sub

    <Fact>
    Public Sub DraftIsKeptEditedAndSent()
        Dim recipientName As String = Nothing
        Dim sender = Member(Nothing), recipient = Member(recipientName)
        Dim subject = "Draft " & Guid.NewGuid().ToString("N")
        ' The draft button stores the message with IsDraft = 1 and lands on the draft box.
        Send(sender, "sendmessage.aspx", recipientName, subject, "Draft text", "draft")
        Assert.EndsWith("/member/message/draftbox.aspx", sender.LastUrl)
        Dim id = site.Scalar("SELECT MessageId FROM tordevik_PrivateMessages WHERE Subject = @p0 AND IsDraft = 1", subject)
        Assert.Contains("<a href=""editmessage.aspx?id=" & id & """>" & subject & "</a>", sender.Get(Folder & "draftbox.aspx"))
        Dim edit = "editmessage.aspx?id=" & id
        Assert.Contains(">Draft text</textarea>", sender.Get(Folder & edit))
        ' The draft names the recipient, who can neither open nor send it.
        Assert.Equal("草稿不存在", recipient.Get(Folder & edit))
        Assert.Equal("短消息不存在", recipient.Get(Folder & "viewmessage.aspx?id=" & id))

        ' Sending a draft with empty content is refused.
        Assert.Contains("<p>短消息内容不能为空。</p>", Send(sender, edit, recipientName, subject & " sent", "", "send"))
        ' Sending from the edit page removes the draft row (its id is gone) and delivers a message
        ' under the new subject.
        Send(sender, edit, recipientName, subject & " sent", "Edited text", "send")
        Assert.EndsWith("/member/message/draftbox.aspx", sender.LastUrl)
        Assert.DoesNotContain(subject, sender.Get(Folder & "draftbox.aspx"))
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_PrivateMessages WHERE MessageId = @p0", id))
        Assert.Contains(">" & subject & " sent</a>", recipient.Get(Folder & "inbox.aspx"))
    End Sub

    <Fact>
    Public Sub InboxIsPagedNewestFirst()
        Dim recipientName As String = Nothing
        Dim sender = Member(Nothing), recipient = Member(recipientName)
        Dim subject = "Page " & Guid.NewGuid().ToString("N")
        ' Eleven messages to one recipient, numbered 1 to 11.
        For i = 1 To 11
            Send(sender, "sendmessage.aspx", recipientName, subject & "-" & i, "Text", "send")
        Next
        Dim first = recipient.Get(Folder & "inbox.aspx")
        ' The page says 11 in all, page 1 of 2: ten rows, newest (-11) first, so -1 moves to page
        ' 2. "-1</a>" cannot match "-11</a>".
        Assert.Contains("共 11 条，第 1/2 页", first)
        Assert.Contains(">" & subject & "-11</a>", first)
        Assert.DoesNotContain(">" & subject & "-1</a>", first)
        Dim second = recipient.Get(Folder & "inbox.aspx?page=2")
        ' Exactly one message, the oldest, is left for page 2.
        Assert.Single(Regex.Matches(second, "viewmessage\.aspx\?id="))
        Assert.Contains(">" & subject & "-1</a>", second)
    End Sub

End Class
