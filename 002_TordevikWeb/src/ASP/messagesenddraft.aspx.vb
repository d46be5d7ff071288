' Builds the admin page for sending a private message that was saved as a draft, on top of the
' messagesenddraft base class, which supplies the control fields and the two click handlers. The
' constructor loads a shared string resource and a file-dependency list once, and the results are
' kept in shared fields. FrameworkInitialize then points the page at that resource, builds the
' control tree and registers the dependencies. The tree sets the master page and two content
' templates, "navigator" and "content", whose builder methods add literal HTML and controls in
' rendering order. Three validator containers, for recipient, subject and content, all name the
' summary control "sumSiteSetting".
Imports Tordevik.Web
Imports Tordevik
Imports Tordevik.Web.Manage
Imports Tordevik.Web.Manage.PrivateMessage
Imports Tordevik.Web.UI

Namespace Global.ASP
''' <summary>
''' Implementing IRequiresSessionState gives this handler read/write session state during the
''' request; the class adds markup and controls only, and all behaviour comes from the base page.
''' </summary>
Public Class admin_privatemessage_messagesenddraft_aspx
    Inherits Tordevik.Web.Manage.PrivateMessage.messagesenddraft
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared across every instance in the application domain, so the work guarded in New runs on
    ''' the first construction only.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Holds the page's static HTML text; CreateResourceBasedLiteralControl later cuts literal
    ''' chunks out of it, which only works once SetStringResourcePointer has been called with it.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Wrapped form of the four dependency paths built in New, handed to AddWrappedFileDependencies
    ''' on every FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' The path is set on every construction, before the one-time block, so each instance knows
        ' its own virtual location.
        MyBase.AppRelativeVirtualPath = "~/admin/PrivateMessage/messagesenddraft.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' New String(3) allocates four slots, indexes 0 to 3, matching the four assignments
            ' below; adding a dependency means enlarging this bound too.
            Dim dependencies() As String = New String(3) {}
            dependencies(0) = "~/admin/PrivateMessage/messagesenddraft.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' The page file, both master pages and the footer user control are tracked, so an edit
            ' to any of them makes the compiled page stale.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' The cast assumes the request's profile is a DefaultProfile; a different profile type would
    ''' make CType throw InvalidCastException here.
    ''' </summary>
    Protected Overloads ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Shadows hides the base member and returns the HttpApplication that is serving the current
    ''' request through the page's own Context.
    ''' </summary>
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Breadcrumb text for the "navigator" placeholder: home, then a link back to
        ' messagedraft.aspx (the drafts folder), then "send message"; &gt; renders as a >
        ' separator.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt;<a href=""messagedraft.aspx"">草稿箱</a>&gt;发送短消息" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSendToUser() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        ' The new box is stored in the inherited txtSendToUser field before it is configured, so
        ' base-class code can reach it by that field.
        Me.txtSendToUser = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtSendToUser"
        ' Fixed width of 370 pixels, the same width that the subject box uses.
        textBox.Width = New System.Web.UI.WebControls.Unit(370.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSendToUserTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        ' An empty span that gets only an ID here; it is a placeholder for tip text next to the
        ' recipient box.
        Dim tip As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        Me.txtSendToUserTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtSendToUserTip"
        Return tip
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        ' Message reads that the recipient must not be empty and must be 1 to 100 characters;
        ' LowerBound and UpperBound below carry those same limits, so changing one means changing
        ' the text too.
        validator.ErrorMessage = "收件人不能为空，长度在1-100个字符。"
        validator.LowerBound = 1
        validator.UpperBound = 100
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        ' Adds the single string validator built by __BuildControl__control3 to the container's
        ' Validators collection.
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer19() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer19 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer19"
        ' Tells the user to fill in recipients and to separate several of them with a comma, which
        ' is wrapped between two ChrW characters.
        container.Description = "请填写收件人，多个收件人请用" & ChrW(&H201D) & "," & ChrW(&H201C) & "分割。"
        ' ControlToValidate is matched by ID string, so it must stay equal to the ID set on the
        ' recipient box; ContainerId must equal the summary control's ID.
        container.ControlToValidate = "txtSendToUser"
        container.ContainerId = "sumSiteSetting"
        Me.__BuildControl__control2(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSubject() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        Me.txtSubject = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtSubject"
        textBox.Width = New System.Web.UI.WebControls.Unit(370.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSubjectTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim tip As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        Me.txtSubjectTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtSubjectTip"
        Return tip
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        ' Same 1 to 100 character rule as the recipient validator, with the message worded for the
        ' subject.
        validator.ErrorMessage = "主题不能为空，长度在1-100个字符。"
        validator.LowerBound = 1
        validator.UpperBound = 100
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control5()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer1"
        ' Asks the user to fill in the subject; this container is wired to txtSubject and reports
        ' to the same summary as the other two.
        container.Description = "请填写主题。"
        container.ControlToValidate = "txtSubject"
        container.ContainerId = "sumSiteSetting"
        Me.__BuildControl__control4(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtContent() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        Me.txtContent = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtContent"
        ' Multi-line mode makes this a text area of 150 by 600 pixels, with MaxLength capped at
        ' 500.
        textBox.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
        textBox.Height = New System.Web.UI.WebControls.Unit(150.0R, System.Web.UI.WebControls.UnitType.Pixel)
        textBox.Width = New System.Web.UI.WebControls.Unit(600.0R, System.Web.UI.WebControls.UnitType.Pixel)
        textBox.MaxLength = 500
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtContentTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim tip As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.txtContentTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtContentTip"
        Dim parser As System.Web.UI.IParserAccessor = tip
        ' The content tip is a div whose only child is a whitespace literal; unlike the two span
        ' tips, it starts with content.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Return tip
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        ' Only an error message is set ("message content must not be empty"); no LowerBound or
        ' UpperBound is given here, unlike the recipient and subject validators.
        validator.ErrorMessage = "短消息内容不能为空。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control7()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer3() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer3 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer3"
        container.Description = "请填写短消息内容。"
        container.ControlToValidate = "txtContent"
        container.ContainerId = "sumSiteSetting"
        Me.__BuildControl__control6(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlFileUpload1() As System.Web.UI.WebControls.FileUpload
        Dim upload As New System.Web.UI.WebControls.FileUpload()
        Me.FileUpload1 = upload
        upload.TemplateControl = Me
        upload.ApplyStyleSheetSkin(Me)
        upload.ID = "FileUpload1"
        ' Width of 575 pixels, a size that no other control on the form uses.
        upload.Width = New System.Web.UI.WebControls.Unit(575.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return upload
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlliteralAccessorieCue() As System.Web.UI.WebControls.Literal
        Dim literal As New System.Web.UI.WebControls.Literal()
        ' Its text is not set here; it renders inside the Span1 element right after the "Note:"
        ' label in the attachment row.
        Me.literalAccessorieCue = literal
        literal.TemplateControl = Me
        literal.ID = "literalAccessorieCue"
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkSave() As System.Web.UI.WebControls.CheckBox
        Dim checkBox As New System.Web.UI.WebControls.CheckBox()
        Me.chkSave = checkBox
        checkBox.TemplateControl = Me
        checkBox.ApplyStyleSheetSkin(Me)
        checkBox.ID = "chkSave"
        ' Label means "save to outbox"; the box starts unchecked because Checked is never set.
        checkBox.Text = "保存到发件箱"
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSend() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        Me.btnSend = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSend"
        ' Client validation is switched on for sending, while btnBack sets it False, so only this
        ' button is tied to the validators on the client.
        button.EnableClientValidate = True
        button.Text = "发 送"
        ' The button was just created and has no handler yet, so RemoveHandler removes nothing;
        ' the pair leaves exactly one btnSend_Click subscription.
        RemoveHandler button.Click, AddressOf Me.btnSend_Click
        AddHandler button.Click, AddressOf Me.btnSend_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        Me.btnBack = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnBack"
        button.EnableClientValidate = False
        button.Text = "返 回"
        ' Same remove-then-add pattern as btnSend, leaving one btnBack_Click subscription.
        RemoveHandler button.Click, AddressOf Me.btnBack_Click
        AddHandler button.Click, AddressOf Me.btnBack_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsumSiteSetting() As Tordevik.Control.Validator.ValidatorSummary
        Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
        ' Rendered after the submit buttons, outside the form table; its ID is the ContainerId
        ' used by all three validator containers, so renaming it breaks that link.
        Me.sumSiteSetting = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumSiteSetting"
        Return summary
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Opening markup of the content template is taken from the shared string resource by
        ' offset and length, so the resource pointer must be set before this runs; False marks the
        ' chunk as not ASCII-only.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(158369, 528, False))
        ' The order of AddParsedSubObject calls is the render order: each field's box comes first,
        ' then its tip and its validator container, separated by whitespace literals.
        Dim sendToUserBox As Tordevik.Control.TextBox = Me.__BuildControltxtSendToUser()
        parser.AddParsedSubObject(sendToUserBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim sendToUserTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtSendToUserTip()
        parser.AddParsedSubObject(sendToUserTip)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim sendToUserValidator As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer19()
        parser.AddParsedSubObject(sendToUserValidator)
        ' Closes the recipient row and opens the subject row, whose label cell reads "subject".
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    主题" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim subjectBox As Tordevik.Control.TextBox = Me.__BuildControltxtSubject()
        parser.AddParsedSubObject(subjectBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim subjectTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtSubjectTip()
        parser.AddParsedSubObject(subjectTip)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim subjectValidator As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer1()
        parser.AddParsedSubObject(subjectValidator)
        ' Closes the subject row and opens the content row, labelled "content".
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    内容" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim contentBox As Tordevik.Control.TextBox = Me.__BuildControltxtContent()
        parser.AddParsedSubObject(contentBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim contentTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtContentTip()
        parser.AddParsedSubObject(contentTip)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim contentValidator As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer3()
        parser.AddParsedSubObject(contentValidator)
        ' Opens the attachment row, labelled "attachment", which holds the file upload control.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    附件" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim upload As System.Web.UI.WebControls.FileUpload = Me.__BuildControlFileUpload1()
        parser.AddParsedSubObject(upload)
        ' The span with class msgNone wraps the "Note:" label together with the attachment cue
        ' literal that follows.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <span id=""Span1"" class=""msgNone"">注意："))
        Dim accessorieCue As System.Web.UI.WebControls.Literal = Me.__BuildControlliteralAccessorieCue()
        parser.AddParsedSubObject(accessorieCue)
        ' Opens the options row, which holds only the save-to-outbox check box.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </span>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    选项" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim saveCheckBox As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkSave()
        parser.AddParsedSubObject(saveCheckBox)
        ' Ends the table and opens the submitWrap div that holds the send and back buttons.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim sendButton As Tordevik.Control.Button = Me.__BuildControlbtnSend()
        parser.AddParsedSubObject(sendButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim backButton As Tordevik.Control.Button = Me.__BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        ' Closes the submit div and the outer div, so the summary control that follows sits
        ' outside both.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsumSiteSetting()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_privatemessage_messagesenddraft_aspx)
        ' The path is relative to ~/admin/PrivateMessage/, so it resolves to ~/admin/form.master,
        ' the master listed among the file dependencies.
        __ctrl.MasterPageFile = "../form.master"
        ' Title text means "untitled page".
        __ctrl.Title = "无标题页"
        ' Culture is set up before the templates are registered, so content built later uses the
        ' request's culture.
        Me.InitializeCulture()
        ' The keys must match ContentPlaceHolder IDs in the master; each builder method runs when
        ' the master instantiates its template, not at this point.
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Only whitespace literals are added at page level; all visible content goes through the
        ' two content templates.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' Order matters: the base runs first, then the resource pointer is set, because the
        ' content builder reads literal chunks from that resource.
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        ' Dependencies are registered after the tree is built, from the list prepared once in New.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -668650325
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Passes the request straight to the base page, which runs the normal page life cycle with
        ' the tree built above.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
