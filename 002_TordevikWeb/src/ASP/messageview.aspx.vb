' Builds the control tree for the admin message-view page on top of the messageview base class,
' with the same once-per-type caching of string resource and dependencies as the list page.
' __BuildControlTree selects form.master and registers two templates: an empty navigator and the
' content template. The content template places four literals and three buttons between blocks of
' markup. Some blocks come from the cached string resource, which is why FrameworkInitialize sets
' the resource pointer before building the tree. Each literal and button is stored in its
' base-class field, and each button's Click is wired to a base-class handler.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class admin_privatemessage_messageview_aspx
    Inherits Tordevik.Web.Manage.PrivateMessage.messageview
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared first-instance flag guarding the one-time fill of the two cached fields below.
    ''' </summary>
    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/PrivateMessage/messageview.aspx"
        If Not __initialized Then
            ' Read once here because __BuildControlContent2 pulls markup chunks from this resource
            ' on every request.
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/PrivateMessage/messageview.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            ' The footer control and both masters are listed alongside the page itself.
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile 属性。
    '''</summary>
    '''<remarks>
    '''自动生成的属性。
    '''</remarks>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance 属性。
    '''</summary>
    '''<remarks>
    '''自动生成的属性。
    '''</remarks>
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The navigator placeholder receives only an empty literal, so it renders nothing.
        parser.AddParsedSubObject(New LiteralControl(""))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlliteralSender() As Literal
        Dim literal As New Literal()
        ' Stored in the base-class field so base-class code can set the sender text once the
        ' content template has been built.
        literalSender = literal
        literal.TemplateControl = Me
        literal.ID = "literalSender"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlliteralSubject() As Literal
        Dim literal As New Literal()
        literalSubject = literal
        literal.TemplateControl = Me
        literal.ID = "literalSubject"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlliteralAccessorie() As Literal
        Dim literal As New Literal()
        literalAccessorie = literal
        literal.TemplateControl = Me
        literal.ID = "literalAccessorie"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlliteralContent() As Literal
        Dim literal As New Literal()
        literalContent = literal
        literal.TemplateControl = Me
        literal.ID = "literalContent"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnReply() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        btnReply = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnReply"
        ' The reply and back buttons set EnableClientValidate to False, while btnDel sets it to
        ' True.
        button.EnableClientValidate = False
        button.Text = "�� ��"
        RemoveHandler button.Click, AddressOf MyBase.btnReply_Click
        ' The remove-then-add pair leaves exactly one btnReply_Click subscription.
        AddHandler button.Click, AddressOf MyBase.btnReply_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnDel() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        btnDel = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDel"
        button.EnableClientValidate = True
        button.Text = "ɾ ��"
        RemoveHandler button.Click, AddressOf MyBase.btnDel_Click
        ' Delete clicks go to the base-class btnDel_Click.
        AddHandler button.Click, AddressOf MyBase.btnDel_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        btnBack = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnBack"
        button.EnableClientValidate = False
        button.Text = "�� ��"
        RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
        AddHandler button.Click, AddressOf MyBase.btnBack_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsumSiteSetting() As Tordevik.Control.Validator.ValidatorSummary
        Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
        ' The summary is stored in sumSiteSetting and placed after the button block.
        sumSiteSetting = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumSiteSetting"
        Return summary
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Markup taken by offset and length from the string resource set in FrameworkInitialize.
        ' The second chunk starts at 158081, which is 157780 plus 301, so the two chunks are
        ' contiguous.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(157780, 301, False))
        Dim senderLiteral As Literal = __BuildControlliteralSender()
        parser.AddParsedSubObject(senderLiteral)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(158081, 288, False))
        Dim subjectLiteral As Literal = __BuildControlliteralSubject()
        parser.AddParsedSubObject(subjectLiteral)
        ' Closes the subject row and opens the next row, whose value cell holds literalAccessorie.
        parser.AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    ����" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim accessorieLiteral As Literal = __BuildControlliteralAccessorie()
        parser.AddParsedSubObject(accessorieLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    ����" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim contentLiteral As Literal = __BuildControlliteralContent()
        parser.AddParsedSubObject(contentLiteral)
        ' Closes the table and opens the submitWrap block that holds the three buttons.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim replyButton As Tordevik.Control.Button = __BuildControlbtnReply()
        parser.AddParsedSubObject(replyButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim deleteButton As Tordevik.Control.Button = __BuildControlbtnDel()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_privatemessage_messageview_aspx)
        ' Resolves to ~/admin/form.master, matching a dependency entry.
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "�ޱ���ҳ"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        ' Like navigator, the content key has to match a ContentPlaceHolder ID in the master.
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must come before __BuildControlTree, because the content template reads its
        ' resource-based chunks through this pointer.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -251786593
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Delegates to the base ProcessRequest.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
