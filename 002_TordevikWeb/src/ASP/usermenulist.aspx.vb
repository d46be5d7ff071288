' Builds the menu list page at ~/admin/Menu/usermenulist.aspx on the modulelist base class, which
' supplies btnAddRoot_Click. __BuildControlTree fills four areas of list.master: a plain
' breadcrumb, a search box area holding only whitespace, a toolbar and a list. The toolbar has an
' add-root link button and three anchors, and the list is a Repeater that puts a Literal with ID
' "childs" in each item. Shared state and FrameworkInitialize follow the same pattern as the
' shortcut page: the first instance reads the resource and dependencies, and every instance sets
' the resource pointer before building its tree.
Imports Tordevik.Web
Imports System.Web
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Tordevik.Web.Manage.Menu

Namespace Global.ASP
Public Partial Class admin_menu_usermenulist_aspx
    Inherits modulelist
    Implements IRequiresSessionState, IHttpHandler

    ''' <summary>
    ''' Set by the first constructor; later instances reuse the Shared resource and dependency list.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Menu/usermenulist.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' Upper bound 3 gives the four entries below, with list.master in place of
            ' form.master.
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/Menu/usermenulist.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControlContent1(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Breadcrumb reads "Home > Menu management" and is plain text with no link.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        首页 &gt; 菜单管理" & vbCrLf))
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControlContent2(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The "seahchbox" area gets nothing but whitespace.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    " & vbCrLf))
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControlbtnAddRoot() As LinkButton
        Dim button As LinkButton = New LinkButton()
        ' Stored in the inherited field before configuration, so base class code sees this
        ' instance.
        btnAddRoot = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnAddRoot"
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("新增根菜单"))
        ' Removing before adding leaves at most one btnAddRoot_Click subscription on the button.
        RemoveHandler button.Click, AddressOf MyBase.btnAddRoot_Click
        AddHandler button.Click, AddressOf MyBase.btnAddRoot_Click
        Return button
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControllinkLock() As HtmlAnchor
        Dim anchor As HtmlAnchor = New HtmlAnchor()
        linkLock = anchor
        anchor.TemplateControl = Me
        ' Runs getCheckNum('loc') in the browser; no server event is attached to this anchor.
        anchor.HRef = "javascript:getCheckNum('loc');"
        anchor.ID = "linkLock"
        Dim parser As IParserAccessor = anchor
        parser.AddParsedSubObject(New LiteralControl("停用"))
        Return anchor
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControllinkUnLock() As HtmlAnchor
        Dim anchor As HtmlAnchor = New HtmlAnchor()
        linkUnLock = anchor
        anchor.TemplateControl = Me
        ' Same as linkLock but passes 'unloc'.
        anchor.HRef = "javascript:getCheckNum('unloc');"
        anchor.ID = "linkUnLock"
        Dim parser As IParserAccessor = anchor
        parser.AddParsedSubObject(New LiteralControl("启用"))
        Return anchor
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControllinkMenuMove() As HtmlAnchor
        Dim anchor As HtmlAnchor = New HtmlAnchor()
        linkMenuMove = anchor
        anchor.TemplateControl = Me
        ' Relative link, so the browser resolves it against the page's own folder.
        anchor.HRef = "move_user.aspx"
        anchor.ID = "linkMenuMove"
        Dim parser As IParserAccessor = anchor
        parser.AddParsedSubObject(New LiteralControl("移动菜单"))
        Return anchor
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControlContent3(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        Dim addRootButton As LinkButton = Me.__BuildControlbtnAddRoot()
        parser.AddParsedSubObject(addRootButton)
        ' "┊ " separators sit between toolbar items.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "┊ "))
        Dim lockAnchor As HtmlAnchor = Me.__BuildControllinkLock()
        parser.AddParsedSubObject(lockAnchor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "┊ "))
        Dim unlockAnchor As HtmlAnchor = Me.__BuildControllinkUnLock()
        parser.AddParsedSubObject(unlockAnchor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "┊ "))
        Dim moveAnchor As HtmlAnchor = Me.__BuildControllinkMenuMove()
        parser.AddParsedSubObject(moveAnchor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control2(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Header template: a slice of the page string resource, taken by offset and length.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(342830, 667, False))
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControl__control4() As Literal
        Dim childLiteral As Literal = New Literal()
        childLiteral.TemplateControl = Me
        ' Every item gets the same ID "childs"; the Repeater's per-item containers keep them
        ' apart. No field holds it, so code must find it inside each item.
        childLiteral.ID = "childs"
        Return childLiteral
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control3(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "           "))
        Dim childLiteral As Literal = Me.__BuildControl__control4()
        parser.AddParsedSubObject(childLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control5(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The footer only closes the table, so the opening table markup has to come from the
        ' resource-based header.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </table>" & vbCrLf & "        "))
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControlrepeater() As Repeater
        Dim itemRepeater As Repeater = New Repeater()
        repeater = itemRepeater
        itemRepeater.TemplateControl = Me
        ' Each template method runs every time its template is instantiated: the header and footer
        ' once per binding, the item template once per data item.
        itemRepeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
        itemRepeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
        itemRepeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control5))
        itemRepeater.ID = "repeater"
        Return itemRepeater
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControlContent4(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' A large block from the string resource comes before the repeater in the list area.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(343497, 5367, False))
        Dim itemRepeater As Repeater = Me.__BuildControlrepeater()
        parser.AddParsedSubObject(itemRepeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControlTree(__ctrl As admin_menu_usermenulist_aspx)
        __ctrl.MasterPageFile = "../list.master"
        ' Title reads "Untitled page."
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        ' These four names must match ContentPlaceHolder IDs in list.master, or the content has no
        ' place to go.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("seahchbox", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent4)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The resource pointer must be set before __BuildControlTree, because the header and list
        ' builders read markup from it.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Fixed constant for this page type.
        Return 1494746986
    End Function

    <DebuggerNonUserCode>
    Public Overrides Sub ProcessRequest(context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
