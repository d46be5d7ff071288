' Builds the admin page that edits one named variable: a literal showing its name, a multi-line
' content box inside a placeholder, a description box, submit and back buttons, and a validation
' summary. The constructor loads the string resource and the file-dependency list once for the
' type. FrameworkInitialize attaches them to each instance and calls __BuildControlTree, which
' sets the master page and registers builders for the "navigator" and "content" regions. Each
' builder stores its control in the field inherited from variables.edit. That base class's
' btnOk_Click and btnBack_Click handle the buttons.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Tordevik.Web.Manage

Namespace Global.ASP
Public Class admin_variables_edit_aspx
    Inherits variables.edit
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' These are Shared: the first page instance fills them, and every later instance reuses them
    ''' without reading the resource again.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/variables/edit.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' The four entries are this page, both master files and the footer control; editing
            ' any of them is treated as a change to this page.
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/variables/edit.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException if the configured profile object is not a
            ' DefaultProfile.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = __ctrl
        ' Fills the "navigator" region with a fixed breadcrumb that links back to list.aspx.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""list.aspx"">常量管理</a> &gt; 编辑常量" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteralName() As Literal
        ' A Literal renders its Text without a wrapper element, so the name appears as inline text
        ' in the first row rather than as an editable field.
        Dim nameLiteral As New Literal()
        LiteralName = nameLiteral
        nameLiteral.TemplateControl = Me
        nameLiteral.ID = "LiteralName"
        Return nameLiteral
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtContent() As WebControls.TextBox
        Dim contentBox As New WebControls.TextBox()
        txtContent = contentBox
        contentBox.ApplyStyleSheetSkin(Me)
        contentBox.ID = "txtContent"
        ' The box is multi-line, 150 pixels tall, and takes 98% of the table cell that p1 places
        ' it in.
        contentBox.TextMode = TextBoxMode.MultiLine
        contentBox.Width = New Unit(98.0R, UnitType.Percentage)
        contentBox.Height = New Unit(150.0R, UnitType.Pixel)
        Return contentBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlp1() As PlaceHolder
        ' The placeholder wraps the whole content row, including its opening and closing tr.
        ' Hiding p1 therefore removes the row and txtContent together, while the name and
        ' description rows stay.
        Dim holder As New PlaceHolder()
        p1 = holder
        holder.TemplateControl = Me
        holder.ID = "p1"
        Dim parser As IParserAccessor = holder
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                        内容" & vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim contentBox As WebControls.TextBox = __BuildControltxtContent()
        parser.AddParsedSubObject(contentBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            "))
        Return holder
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxDescription() As WebControls.TextBox
        Dim descriptionBox As New WebControls.TextBox()
        TextBoxDescription = descriptionBox
        descriptionBox.TemplateControl = Me
        descriptionBox.ApplyStyleSheetSkin(Me)
        descriptionBox.ID = "TextBoxDescription"
        ' The width matches txtContent's 98%, so both edit boxes line up in the shared second
        ' column.
        descriptionBox.Width = New Unit(98.0R, UnitType.Percentage)
        Return descriptionBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As Tordevik.Control.Button
        Dim okButton As New Tordevik.Control.Button()
        btnOk = okButton
        okButton.TemplateControl = Me
        okButton.ApplyStyleSheetSkin(Me)
        okButton.ID = "btnOk"
        okButton.EnableClientValidate = True
        okButton.Text = "提 交"
        ' Removing the handler before adding it keeps btnOk_Click attached exactly once, even if
        ' it was already present.
        RemoveHandler okButton.Click, AddressOf MyBase.btnOk_Click
        AddHandler okButton.Click, AddressOf MyBase.btnOk_Click
        Return okButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Tordevik.Control.Button
        Dim backButton As New Tordevik.Control.Button()
        btnBack = backButton
        backButton.TemplateControl = Me
        backButton.ApplyStyleSheetSkin(Me)
        backButton.ID = "btnBack"
        backButton.Text = "返 回"
        RemoveHandler backButton.Click, AddressOf MyBase.btnBack_Click
        AddHandler backButton.Click, AddressOf MyBase.btnBack_Click
        Return backButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
        Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
        summary1 = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "summary1"
        Return summary
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = __ctrl
        ' The opening table markup comes from the shared string resource, which
        ' FrameworkInitialize points this instance at before the tree is built.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(518135, 307, False))
        Dim nameLiteral As Literal = __BuildControlLiteralName()
        parser.AddParsedSubObject(nameLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            "))
        ' The literal just before p1 closes the name row. Because p1 brings its own tr, the table
        ' stays well formed whether p1 renders or not.
        Dim holder As PlaceHolder = __BuildControlp1()
        parser.AddParsedSubObject(holder)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    备注" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim descriptionBox As WebControls.TextBox = __BuildControlTextBoxDescription()
        parser.AddParsedSubObject(descriptionBox)
        ' Both buttons render inside the submitWrap div in one centred cell spanning three
        ' columns.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""3"" align=""center"">" & vbCrLf & "                    <div class=""submitWrap"">" & vbCrLf & "                        "))
        Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        &nbsp;" & vbCrLf & "                        "))
        Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsummary1()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_variables_edit_aspx)
        ' Resolved from ~/admin/variables/, this path gives ~/admin/form.master, the second
        ' dependency listed in the constructor.
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        ' The keys must match content placeholder IDs in the master page; the builders are stored
        ' now and run when the master instantiates them.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The pointer must be set before the tree is built, because the content builder reads
        ' literal markup from this resource.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 731928808
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Adds nothing; the request goes straight to the inherited handler.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
