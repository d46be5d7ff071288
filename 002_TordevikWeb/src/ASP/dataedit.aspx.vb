' Builds the control tree of the admin page that edits one record of a personalized form, then
' hands request processing to the inherited dataedit page. It points the page at its master page
' and fills the "navigator" and "content" placeholders. The first holds a breadcrumb; the second
' holds a repeater of label/value rows plus save and return buttons. Their events go to handlers
' in the base class. The first constructor reads a string resource and a file-dependency list into
' shared fields, and every later instance reuses them. FrameworkInitialize runs the tree build,
' which assigns the inherited fields showTableName, repEditItem, btnSave and btnReturn.
Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_personalizedform_dataedit_aspx
    Inherits Tordevik.Web.Manage.PersonalizedForm.dataedit
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared across all instances: once the first constructor sets it to True, later instances
    ''' skip reading the resource and dependency list.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Read once in New and handed to SetStringResourcePointer with offset 0 by each instance in
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped form of the four dependency paths, built once and attached to every instance in
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Set outside the initialization check because each new instance needs its own path, while
        ' the shared values are built only once.
        MyBase.AppRelativeVirtualPath = "~/admin/PersonalizedForm/dataedit.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' New String(3) allocates four slots, indexes 0 to 3: the page, its two master pages
            ' and the footer user control.
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/PersonalizedForm/dataedit.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Shadows the inherited Profile with one typed as DefaultProfile, cast from the current
    ''' context's profile.
    ''' </summary>
    Protected Shadows ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Shadows ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlshowTableName() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim span As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        showTableName = span
        span.TemplateControl = Me
        span.ID = "showTableName"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt; <a href=""schemalist.aspx"">" & vbCrLf & "        自定义表单管理</a> &gt; "))
        Dim tableNameSpan As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControlshowTableName()
        parser.AddParsedSubObject(tableNameSpan)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&gt; 修改数据" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                <table cellpadding=""3"" cellspacing=""1"" width=""100%"" border=""0"" align=""center"" class=""tab1"">" & vbCrLf & "            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.WebControls.Literal
        Dim literal As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        literal.TemplateControl = Me
        literal.ID = "labName"
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.WebControls.Literal
        Dim literal As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        literal.TemplateControl = Me
        literal.ID = "labCon"
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""textright"" style=""width: 100"">" & vbCrLf & "                        "))
        Dim nameLiteral As System.Web.UI.WebControls.Literal = __BuildControl__control4()
        parser.AddParsedSubObject(nameLiteral)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim contentLiteral As System.Web.UI.WebControls.Literal = __BuildControl__control5()
        parser.AddParsedSubObject(contentLiteral)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </table>" & vbCrLf & "            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrepEditItem() As System.Web.UI.WebControls.Repeater
        Dim repeater As System.Web.UI.WebControls.Repeater = New System.Web.UI.WebControls.Repeater()
        repEditItem = repeater
        repeater.TemplateControl = Me
        repeater.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control2))
        repeater.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control3))
        repeater.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control6))
        repeater.ID = "repEditItem"
        ' Removing the handler before adding it keeps repEditItem_ItemDataBound attached exactly
        ' once to this repeater.
        RemoveHandler repeater.ItemDataBound, AddressOf MyBase.repEditItem_ItemDataBound
        AddHandler repeater.ItemDataBound, AddressOf MyBase.repEditItem_ItemDataBound
        Return repeater
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        Dim button As Tordevik.Control.Button = New Tordevik.Control.Button()
        btnSave = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSave"
        button.EnableClientValidate = True
        button.Text = "提 交"
        ' The same remove-then-add pattern attaches btnSave_Click1 exactly once.
        RemoveHandler button.Click, AddressOf MyBase.btnSave_Click1
        AddHandler button.Click, AddressOf MyBase.btnSave_Click1
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnReturn() As Tordevik.Control.Button
        Dim button As Tordevik.Control.Button = New Tordevik.Control.Button()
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div class=""m_form"">" & vbCrLf & "        "))
        Dim itemRepeater As System.Web.UI.WebControls.Repeater = __BuildControlrepEditItem()
        parser.AddParsedSubObject(itemRepeater)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim returnButton As Tordevik.Control.Button = __BuildControlbtnReturn()
        parser.AddParsedSubObject(returnButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_personalizedform_dataedit_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' These newline literals sit outside any content template.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -994242160
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
