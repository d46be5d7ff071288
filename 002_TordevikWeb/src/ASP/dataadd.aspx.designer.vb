Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Public Class admin_personalizedform_dataadd_aspx
    Inherits Global.Tordevik.Web.Manage.PersonalizedForm.dataadd
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/PersonalizedForm/dataadd.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/PersonalizedForm/dataadd.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return DirectCast(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlshowTableName() As HtmlGenericControl
        Dim tableNameSpan As HtmlGenericControl = New HtmlGenericControl("span")
        showTableName = tableNameSpan
        tableNameSpan.TemplateControl = Me
        tableNameSpan.ID = "showTableName"
        Return tableNameSpan
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt; <a href=""schemalist.aspx"">" & vbCrLf & "        自定义表管理</a> &gt; "))
        Dim tableNameSpan As HtmlGenericControl = __BuildControlshowTableName()
        parser.AddParsedSubObject(tableNameSpan)
        parser.AddParsedSubObject(New LiteralControl("&gt;&gt; 添加数据" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <table cellpadding=""3"" cellspacing=""1"" width=""100%"" border=""0"" align=""center"" class=""tab1"">" & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As Literal
        Dim nameLiteral As Literal = New Literal()
        nameLiteral.TemplateControl = Me
        nameLiteral.ID = "labName"
        Return nameLiteral
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Literal
        Dim contentLiteral As Literal = New Literal()
        contentLiteral.TemplateControl = Me
        contentLiteral.ID = "labCon"
        Return contentLiteral
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""textright"" style=""width: 100"">" & vbCrLf & "                        "))
        Dim nameLiteral As Literal = __BuildControl__control4()
        parser.AddParsedSubObject(nameLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim contentLiteral As Literal = __BuildControl__control5()
        parser.AddParsedSubObject(contentLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </table>" & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrepAddItem() As Repeater
        Dim addItemRepeater As Repeater = New Repeater()
        repAddItem = addItemRepeater
        addItemRepeater.TemplateControl = Me
        addItemRepeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control2))
        addItemRepeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control3))
        addItemRepeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control6))
        addItemRepeater.ID = "repAddItem"
        RemoveHandler addItemRepeater.ItemDataBound, AddressOf MyBase.repAddItem_ItemDataBound
        AddHandler addItemRepeater.ItemDataBound, AddressOf MyBase.repAddItem_ItemDataBound
        Return addItemRepeater
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Global.Tordevik.Control.Button
        Dim saveButton As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        btnSave = saveButton
        saveButton.TemplateControl = Me
        saveButton.ApplyStyleSheetSkin(Me)
        saveButton.ID = "btnSave"
        saveButton.EnableClientValidate = True
        saveButton.Text = "提 交"
        RemoveHandler saveButton.Click, AddressOf MyBase.btnSave_Click1
        AddHandler saveButton.Click, AddressOf MyBase.btnSave_Click1
        Return saveButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnReturn() As Global.Tordevik.Control.Button
        Dim returnButton As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        btnReturn = returnButton
        returnButton.TemplateControl = Me
        returnButton.ApplyStyleSheetSkin(Me)
        returnButton.ID = "btnReturn"
        returnButton.EnableClientValidate = False
        returnButton.Text = "返 回"
        RemoveHandler returnButton.Click, AddressOf MyBase.btnReturn_Click
        AddHandler returnButton.Click, AddressOf MyBase.btnReturn_Click
        Return returnButton
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""m_form"">" & vbCrLf & "        "))
        Dim addItemRepeater As Repeater = __BuildControlrepAddItem()
        parser.AddParsedSubObject(addItemRepeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim saveButton As Global.Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim returnButton As Global.Tordevik.Control.Button = __BuildControlbtnReturn()
        parser.AddParsedSubObject(returnButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(__ctrl As admin_personalizedform_dataadd_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -994242160
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
