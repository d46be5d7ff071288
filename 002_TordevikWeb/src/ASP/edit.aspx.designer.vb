Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class admin_accessoriefile_edit_aspx
    Inherits Tordevik.Web.Manage.AccessorieFile.edit
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/AccessorieFile/edit.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/AccessorieFile/edit.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltempFileA() As HtmlAnchor
        Dim anchor As New HtmlAnchor()
        tempFileA = anchor
        anchor.TemplateControl = Me
        anchor.HRef = "#"
        anchor.ID = "tempFileA"
        Dim parser As IParserAccessor = anchor
        parser.AddParsedSubObject(New LiteralControl("附件管理"))
        Return anchor
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlshowTemName() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        showTemName = span
        span.TemplateControl = Me
        span.ID = "showTemName"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt; "))
        Dim anchor As HtmlAnchor = __BuildControltempFileA()
        parser.AddParsedSubObject(anchor)
        parser.AddParsedSubObject(New LiteralControl(" &gt; "))
        Dim span As HtmlGenericControl = __BuildControlshowTemName()
        parser.AddParsedSubObject(span)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFileContent() As TextBox
        Dim textBox As New TextBox()
        txtFileContent = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtFileContent"
        textBox.Width = New Unit(100.0R, UnitType.Percentage)
        textBox.Height = New Unit(400.0R, UnitType.Pixel)
        textBox.TextMode = TextBoxMode.MultiLine
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        btnOk = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnOk"
        button.EnableClientValidate = True
        button.Text = "提 交"
        RemoveHandler button.Click, AddressOf btnOk_Click
        AddHandler button.Click, AddressOf btnOk_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnReturn() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        btnReturn = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnReturn"
        button.EnableClientValidate = False
        button.Text = "返 回"
        RemoveHandler button.Click, AddressOf btnReturn_Click
        AddHandler button.Click, AddressOf btnReturn_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim textBox As TextBox = __BuildControltxtFileContent()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(textBox)
        Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        Dim returnButton As Tordevik.Control.Button = __BuildControlbtnReturn()
        parser.AddParsedSubObject(returnButton)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        MyBase.WriteUTF8ResourceString(__w, 161546, 324, False)
        __w.Write(txtFileContent.ClientID)
        __w.Write(""");" & vbCrLf & "            savePos(textObj);" & vbCrLf & "            var oldValue = textObj.value;" & vbCrLf & vbCrLf & "            $get(""")
        __w.Write(txtFileContent.ClientID)
        __w.Write(""").value = oldValue.substring(0, start) + value + oldValue.substring(end);" & vbCrLf & vbCrLf & "            //        if (typeof initData == ""undefined"" || initData == null)" & vbCrLf & "            //            return;" & vbCrLf & "            //            " & vbCrLf & "            //        $get(""")
        __w.Write(txtFileContent.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 161870, 3249, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "    <div class=""submitWrap"">" & vbCrLf & "        ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "        ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "    </div>" & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_accessoriefile_edit_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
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
        Return 2027502267
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
