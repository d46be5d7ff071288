' Builds the template-file edit page inside the admin list master page and hooks its buttons to
' handlers in the base class. The first construction caches a string resource and a list of file
' dependencies in shared fields. FrameworkInitialize then points each instance at that resource,
' builds the control tree and registers the dependencies. The tree fills three master
' placeholders: a navigation bar with a script proxy and breadcrumb, a blank menu, and an editor
' with a multiline text box and two buttons. The editor is drawn by a custom render method that
' writes its child controls by index, so the order they are added matters.
Imports Tordevik.Web
Imports Tordevik.Web.Manage.TempletFile
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Namespace Global.ASP
Partial Class admin_templetfile_edit_aspx
    Inherits edit
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Set only after the resource and the dependency list have both been stored, so later
    ''' instances skip straight to using the shared values.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        MyBase.AppRelativeVirtualPath = "~/admin/TempletFile/edit.aspx"
        ' Runs only while the shared fields are still unset, so the resource read and the
        ' dependency wrapping are normally done once per application rather than once per request.
        If Not admin_templetfile_edit_aspx.__initialized Then
            admin_templetfile_edit_aspx.__stringResource = MyBase.ReadStringResource()
            ' An upper bound of 3 gives four slots, indices 0 to 3, so adding a dependency means
            ' raising the bound as well.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/TempletFile/edit.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            admin_templetfile_edit_aspx.__fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            admin_templetfile_edit_aspx.__initialized = True
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As ServiceReference
        Dim reference As ServiceReference = New ServiceReference()
        reference.Path = "../service/label.asmx"
        Return reference
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control2(ByVal __ctrl As ServiceReferenceCollection)
        Dim reference As ServiceReference = Me.__BuildControl__control3()
        __ctrl.Add(reference)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlScriptManagerProxy1() As ScriptManagerProxy
        Dim proxy As ScriptManagerProxy = New ScriptManagerProxy()
        ' The page field is assigned before configuration, so page code refers to this same
        ' instance.
        ScriptManagerProxy1 = proxy
        proxy.TemplateControl = Me
        proxy.ID = "ScriptManagerProxy1"
        ' Registers the label.asmx service reference on the proxy, so client script on this page
        ' can call that service.
        Me.__BuildControl__control2(proxy.Services)
        Return proxy
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltempFileA() As HtmlAnchor
        Dim anchor As HtmlAnchor = New HtmlAnchor()
        tempFileA = anchor
        anchor.TemplateControl = Me
        anchor.HRef = "#"
        anchor.ID = "tempFileA"
        Dim parser As IParserAccessor = anchor
        parser.AddParsedSubObject(New LiteralControl("模板文件管理"))
        Return anchor
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlshowTemName() As HtmlGenericControl
        Dim span As HtmlGenericControl = New HtmlGenericControl("span")
        showTemName = span
        span.TemplateControl = Me
        span.ID = "showTemName"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = __ctrl
        ' Writes static markup from a slice of the shared string resource, taken by offset and
        ' length.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(523566, 316, True))
        Dim proxy As ScriptManagerProxy = Me.__BuildControlScriptManagerProxy1()
        parser.AddParsedSubObject(proxy)
        ' Breadcrumb text is plain literal markup, with the anchor and the name span placed
        ' between its pieces.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt; "))
        Dim anchor As HtmlAnchor = Me.__BuildControltempFileA()
        parser.AddParsedSubObject(anchor)
        parser.AddParsedSubObject(New LiteralControl(" &gt; 编辑模板文件 &gt; "))
        Dim span As HtmlGenericControl = Me.__BuildControlshowTemName()
        parser.AddParsedSubObject(span)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent3(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxContent() As TextBox
        Dim textBox As TextBox = New TextBox()
        TextBoxContent = textBox
        textBox.TemplateControl = Me
        ' Applies any theme skin before the page-specific properties below, so those explicit
        ' values win.
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "TextBoxContent"
        textBox.TextMode = TextBoxMode.MultiLine
        textBox.Height = New Unit(350.0R, UnitType.Pixel)
        textBox.Width = New Unit(100.0R, UnitType.Percentage)
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnOk() As Global.Tordevik.Control.Button
        Dim button As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        btnOk = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnOk"
        ' The OK button runs client-side validation. The return button below turns it off, so
        ' leaving the page never depends on valid input.
        button.EnableClientValidate = True
        button.Text = "提 交"
        ' Removing before adding keeps exactly one subscription, even if this builder runs again
        ' on the same button.
        RemoveHandler button.Click, AddressOf MyBase.btnOk_Click
        AddHandler button.Click, AddressOf MyBase.btnOk_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnReturn() As Global.Tordevik.Control.Button
        Dim button As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        btnReturn = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnReturn"
        button.EnableClientValidate = False
        button.Text = "返 回"
        RemoveHandler button.Click, AddressOf MyBase.btnReturn_Click
        AddHandler button.Click, AddressOf MyBase.btnReturn_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim textBox As TextBox = Me.__BuildControlTextBoxContent()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(textBox)
        Dim okButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        Dim returnButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnReturn()
        parser.AddParsedSubObject(returnButton)
        ' With a render delegate set, the container no longer renders its children on its own.
        ' __RenderContent2 must call RenderControl on each child, or that child will not appear.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        __w.Write(vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        $(function () {" & vbCrLf & "            //文本框内容改变时自适应高度" & vbCrLf & "            /*" & vbCrLf & "            var textObj = document.getElementById(""")
        ' The text box ClientID is written between resource segments so the emitted script refers
        ' to the element id the text box actually renders with.
        __w.Write(TextBoxContent.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 523882, 526, False)
        __w.Write(TextBoxContent.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 524408, 1694, False)
        __w.Write(TextBoxContent.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 526102, 741, False)
        __w.Write(TextBoxContent.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 526843, 625, False)
        __w.Write(TextBoxContent.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 527468, 3409, False)
        __w.Write(TextBoxContent.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 530877, 4467, False)
        ' Index 0 is the text box, 1 is btnOk and 2 is btnReturn, matching the add order in
        ' __BuildControlContent2. Reordering those adds changes what renders where.
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                    <div class=""submitWrap"">" & vbCrLf & "                        ")
        parameterContainer.Controls(1).RenderControl(__w)
        ' The copy button is plain HTML that calls the client function copyContent and never posts
        ' back to the server.
        __w.Write(vbCrLf & "                        <input type=""button"" class=""button"" value=""复 制"" onclick=""copyContent()"" />" & vbCrLf & "                        ")
        parameterContainer.Controls(2).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 535344, 326, False)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As admin_templetfile_edit_aspx)
        ' The master path is relative to this page's folder, and setting it here comes before any
        ' content template is added.
        __ctrl.MasterPageFile = "../list.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        ' Each name must match a content placeholder ID in the master page. An unmatched name
        ' raises an error when the master is applied.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        ' These literals hold only the whitespace between the page's content blocks.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must come before building the tree, because the resource-based literals and
        ' WriteUTF8ResourceString read their offsets from this resource.
        MyBase.SetStringResourcePointer(admin_templetfile_edit_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        ' Adds the cached dependency list to this page, so a change to any of the four files marks
        ' the page out of date.
        MyBase.AddWrappedFileDependencies(admin_templetfile_edit_aspx.__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        ' Returns a fixed value that identifies this page type.
        Return 1688033920
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Hands the request to the base page pipeline unchanged.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
