' Assembles the control tree for an admin page that shows one record's detail data for a
' personalized form, on top of the datainfo base class. The constructor reads a string resource
' and a list of file dependencies once and keeps them in shared fields; each instance then reuses
' them in FrameworkInitialize. The page uses a master page and fills two content regions. The
' "navigator" region holds a path-style header with a span named showTableName. The "content"
' region holds a repeater that lays out label pairs as a two-column table, followed by a return
' button. Item binding and the button click are handled by methods inherited from datainfo.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Tordevik.Web.Manage.PersonalizedForm

Namespace Global.ASP
Public Class admin_personalizedform_datainfo_aspx
    Inherits datainfo
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by every instance of the page, so the one-time setup in the constructor runs only for
    ''' the first instance that is constructed.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/PersonalizedForm/datainfo.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' A bound of 3 gives four slots, indexes 0 to 3, which covers the page, both master
            ' files and the footer user control.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/PersonalizedForm/datainfo.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' The wrapped result is stored in a shared field and attached to each instance later,
            ' in FrameworkInitialize.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' CType throws InvalidCastException if the context's profile is not a DefaultProfile.
    ''' </summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlshowTableName() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        ' Assigning the inherited field gives datainfo code a reference to the span, so it can
        ' fill in the table name shown in the header.
        showTableName = span
        span.TemplateControl = Me
        span.ID = "showTableName"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The span built next is inserted between this literal and the closing literal, so the
        ' table name appears inside the header text.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & " 首页 &gt; <a href=""schemalist.aspx"">" & vbCrLf & "        自定义表单管理</a> &gt; "))
        Dim tableNameSpan As HtmlGenericControl = __BuildControlshowTableName()
        parser.AddParsedSubObject(tableNameSpan)
        parser.AddParsedSubObject(New LiteralControl("&gt; 详细数据" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The header template only opens the table and the footer template closes it. The item
        ' rows are valid HTML only when both of these templates render around them.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <table cellpadding=""3"" cellspacing=""1"" width=""100%"" border=""0"" align=""center"" class=""tab1"">" & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As Label
        ' These labels are not stored in page fields because the item template creates a new copy
        ' for each data item. Code has to find them inside each item by the IDs "labName" and
        ' "labCon".
        Dim nameLabel As New Label()
        nameLabel.TemplateControl = Me
        nameLabel.ApplyStyleSheetSkin(Me)
        nameLabel.ID = "labName"
        Return nameLabel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Label
        Dim contentLabel As New Label()
        contentLabel.TemplateControl = Me
        contentLabel.ApplyStyleSheetSkin(Me)
        contentLabel.ID = "labCon"
        Return contentLabel
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Each data item becomes one table row: a 150px right-aligned cell for the name label and
        ' a second cell for the content label.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""textright"" style=""width: 150px"">" & vbCrLf & "                        "))
        Dim nameLabel As Label = __BuildControl__control4()
        parser.AddParsedSubObject(nameLabel)
        parser.AddParsedSubObject(New LiteralControl("&nbsp;" & vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim contentLabel As Label = __BuildControl__control5()
        parser.AddParsedSubObject(contentLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </table>" & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrepEditItem() As Repeater
        Dim itemRepeater As New Repeater()
        repEditItem = itemRepeater
        itemRepeater.TemplateControl = Me
        ' CompiledTemplateBuilder calls the given method each time the template is instantiated,
        ' so control3 runs once per bound item.
        itemRepeater.HeaderTemplate = New CompiledTemplateBuilder(AddressOf __BuildControl__control2)
        itemRepeater.ItemTemplate = New CompiledTemplateBuilder(AddressOf __BuildControl__control3)
        itemRepeater.FooterTemplate = New CompiledTemplateBuilder(AddressOf __BuildControl__control6)
        itemRepeater.ID = "repEditItem"
        ' Removing the handler before adding it keeps the base handler subscribed at most once on
        ' this repeater.
        RemoveHandler itemRepeater.ItemDataBound, AddressOf MyBase.repEditItem_ItemDataBound
        AddHandler itemRepeater.ItemDataBound, AddressOf MyBase.repEditItem_ItemDataBound
        Return itemRepeater
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnReturn() As Tordevik.Control.Button
        Dim returnButton As New Tordevik.Control.Button()
        ' Stored in the inherited field so base code can reach the button.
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
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""m_form"">" & vbCrLf & "        "))
        Dim itemRepeater As Repeater = __BuildControlrepEditItem()
        parser.AddParsedSubObject(itemRepeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim returnButton As Tordevik.Control.Button = __BuildControlbtnReturn()
        parser.AddParsedSubObject(returnButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_personalizedform_datainfo_aspx)
        ' The path resolves against the page's folder, so "../form.master" from
        ' ~/admin/PersonalizedForm becomes ~/admin/form.master, the same file listed in the
        ' dependencies.
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        ' The names "navigator" and "content" must match placeholder IDs in the master page, or
        ' the page fails when the master page is applied.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(AddressOf __BuildControlContent1))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(AddressOf __BuildControlContent2))
        Dim parser As IParserAccessor = __ctrl
        ' These whitespace literals sit outside the content regions.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The order matters here: base initialization first, then the resource pointer, then the
        ' control tree, and last the shared file dependencies.
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1809396109
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Passes the request to the base implementation unchanged.
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
