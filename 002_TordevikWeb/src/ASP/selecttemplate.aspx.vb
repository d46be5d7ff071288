' Builds a file-browsing dialog on ../blank.Master with a link back to the parent directory and a
' DataList, framed by three markup blocks from the page's string resource. Clicking the link posts
' back and runs the base class's linkReturnForder_Click. For each item it creates, the list
' instantiates __BuildControl__control2, which gives the item an icon image and a hyperlink, so
' those two IDs repeat once per item. The shared fields are filled by the first constructed
' instance and reused by later ones.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
    Public Class admin_dialog_selecttemplate_aspx
        Inherits Tordevik.Web.Manage.Dialog.selectTemplate
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Dialog/selectTemplate.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/admin/Dialog/selectTemplate.aspx"
                dependencies(1) = "~/admin/blank.Master"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControllinkReturnForder() As LinkButton
            Dim returnLink As New LinkButton()
            ' Kept in the inherited field so code-behind can reach the link.
            linkReturnForder = returnLink
            returnLink.TemplateControl = Me
            returnLink.ApplyStyleSheetSkin(Me)
            returnLink.ID = "linkReturnForder"
            Dim parser As IParserAccessor = returnLink
            ' The link text means "return to parent directory".
            parser.AddParsedSubObject(New LiteralControl("返回上级目录"))
            ' Removing before adding leaves the base handler attached to this link exactly once.
            RemoveHandler returnLink.Click, AddressOf MyBase.linkReturnForder_Click
            AddHandler returnLink.Click, AddressOf MyBase.linkReturnForder_Click
            Return returnLink
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Image
            ' Not kept in a field because every list item gets its own image; each DataList item
            ' is a naming container, so the repeated ID stays unique per item.
            Dim itemImage As New Image()
            itemImage.TemplateControl = Me
            itemImage.ApplyStyleSheetSkin(Me)
            itemImage.ID = "fileItemImg"
            ' If the image fails to load it switches to unknown.gif; clearing onerror first stops
            ' an endless retry loop if that file also fails.
            CType(itemImage, IAttributeAccessor).SetAttribute("onerror", "this.onerror = null; this.src = '../images/file/unknown.gif';")
            Return itemImage
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HyperLink
            Dim itemLink As New HyperLink()
            itemLink.TemplateControl = Me
            itemLink.ApplyStyleSheetSkin(Me)
            itemLink.ID = "fileItemText"
            Return itemLink
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim itemImage As Image = __BuildControl__control3()
            parser.AddParsedSubObject(itemImage)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim itemLink As HyperLink = __BuildControl__control4()
            parser.AddParsedSubObject(itemLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlfileList() As DataList
            Dim list As New DataList()
            fileList = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            ' Every item gets whitespace, the image, whitespace, the hyperlink and whitespace, in
            ' that order.
            list.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control2))
            list.ID = "fileList"
            ' The list spans the full width of its container.
            list.Width = New Unit(100.0R, UnitType.Percentage)
            Return list
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Three resource spans, each located by offset and length, surround the link and the
            ' list in document order.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(443796, 515, False))
            Dim returnLink As LinkButton = __BuildControllinkReturnForder()
            parser.AddParsedSubObject(returnLink)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(444311, 356, False))
            Dim list As DataList = __BuildControlfileList()
            parser.AddParsedSubObject(list)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(444667, 258, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_dialog_selecttemplate_aspx)
            __ctrl.Title = ""
            ' Resolves to ~/admin/blank.Master, the second dependency listed in the constructor.
            __ctrl.MasterPageFile = "../blank.Master"
            Me.InitializeCulture()
            ' Binds __BuildControlContent1 to the master page's "content" placeholder.
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The pointer is set before the tree is built so that the resource literals can be
            ' created from it.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -881183999
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
