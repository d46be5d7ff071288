' Builds the control tree for an admin page that lists point cards: a search bar with a
' card-number box and three status filters, bulk action links, a ten-column grid and a pager, each
' placed into a named content region of the list master page. The constructor loads shared
' resources once per application domain. FrameworkInitialize then calls the tree builder, which
' registers one template per region, and each template builder calls smaller builders that create
' and configure single controls. Click, row and paging events go to handlers inherited from the
' base class, and the controls those handlers need are stored in inherited fields. The grid's
' region renders through a delegate that also writes a client script, which finds the grid by its
' client ID.
Imports Tordevik.Web
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
''' <summary>
''' Derives from the cardlist class, so every event handler and every stored control field lives in
''' the base; this class only constructs and wires controls. IRequiresSessionState makes session
''' state available to those handlers.
''' </summary>
Public Class admin_pointcard_cardlist_aspx
    Inherits Tordevik.Web.Manage.PointCard.cardlist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Set after the first constructor run; the two shared fields below are filled once and then
    ''' reused by every later instance.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the page's string resource; FrameworkInitialize hands it to the base with
    ''' SetStringResourcePointer, and __RenderContent4 writes part of it.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped list of the four files the page depends on, attached to every instance in
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every instance, before the shared-state check, so relative paths such as
        ' ../list.master and cardcreat.aspx resolve from ~/admin/PointCard/.
        MyBase.AppRelativeVirtualPath = "~/admin/PointCard/cardlist.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' VB array sizes are upper bounds, so dependencies(3) has four slots, indices 0
            ' through 3, one per file below.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/PointCard/cardlist.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            ' Set last, so an exception while reading the resource or wrapping the dependencies
            ' leaves the flag False and the next constructor tries again.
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
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        ' The navigator region holds only this one literal, the breadcrumb Home > point card
        ' management.
        Dim parser As IParserAccessor = __ctrl
        ' &gt; is the escaped form of >, needed because this literal is written out as raw HTML.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;点卡管理" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtKey() As TextBox
        Dim textBox As TextBox = New TextBox()
        ' Stored in the inherited txtKey field so base-class code can read the entered card
        ' number; the control joins the tree later, in __BuildControlContent2.
        txtKey = textBox
        textBox.TemplateControl = Me
        ' Any theme skin for TextBox is applied before the ID is set and before the control joins
        ' the tree.
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtKey"
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Dim item As ListItem = New ListItem()
        ' Empty-valued prompt item showing the filter's name, lock state. As the first entry it is
        ' the default selection when nothing else has been chosen.
        item.Value = ""
        item.Text = "锁定状态"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Dim item As ListItem = New ListItem()
        ' The values 0 and 1 are what base code sees as SelectedValue for not locked and locked.
        item.Value = "0"
        item.Text = "未锁定"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "1"
        item.Text = "已锁定"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        ' Items go in the order prompt, 0, 1; the prompt must stay first to remain the default
        ' selection.
        Dim item1 As ListItem = __BuildControl__control3()
        __ctrl.Add(item1)
        Dim item2 As ListItem = __BuildControl__control4()
        __ctrl.Add(item2)
        Dim item3 As ListItem = __BuildControl__control5()
        __ctrl.Add(item3)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListLockState() As DropDownList
        Dim list As DropDownList = New DropDownList()
        ' Stored in the inherited field so base-class code can read the chosen lock filter.
        DropDownListLockState = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "DropDownListLockState"
        ' The Items collection is filled directly, before the list is attached to the page.
        __BuildControl__control2(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ListItem
        Dim item As ListItem = New ListItem()
        ' Same prompt-then-0/1 pattern as the lock filter, here for expiry: 0 is not expired and 1
        ' is expired.
        item.Value = ""
        item.Text = "到期状态"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "0"
        item.Text = "未到期"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "1"
        item.Text = "已到期"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = __BuildControl__control7()
        __ctrl.Add(item1)
        Dim item2 As ListItem = __BuildControl__control8()
        __ctrl.Add(item2)
        Dim item3 As ListItem = __BuildControl__control9()
        __ctrl.Add(item3)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListExpired() As DropDownList
        Dim list As DropDownList = New DropDownList()
        DropDownListExpired = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "DropDownListExpired"
        __BuildControl__control6(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As ListItem
        Dim item As ListItem = New ListItem()
        ' Third filter, for usage: the empty-valued prompt, then 0 for not used and 1 for used.
        item.Value = ""
        item.Text = "使用状态"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "0"
        item.Text = "未使用"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "1"
        item.Text = "已使用"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = __BuildControl__control11()
        __ctrl.Add(item1)
        Dim item2 As ListItem = __BuildControl__control12()
        __ctrl.Add(item2)
        Dim item3 As ListItem = __BuildControl__control13()
        __ctrl.Add(item3)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListUsed() As DropDownList
        Dim list As DropDownList = New DropDownList()
        DropDownListUsed = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "DropDownListUsed"
        __BuildControl__control10(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSearch() As Button
        Dim button As Button = New Button()
        btnSearch = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSearch"
        button.Text = "查 询"
        button.CssClass = "submit"
        ' The remove-then-add pair leaves the base class's btnSearch_Click subscribed exactly once
        ' on this new button; it runs on the postback raised by this button.
        RemoveHandler button.Click, AddressOf MyBase.btnSearch_Click
        AddHandler button.Click, AddressOf MyBase.btnSearch_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButtonExport() As Button
        Dim button As Button = New Button()
        ButtonExport = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "ButtonExport"
        button.Text = "导 出"
        button.CssClass = "submit"
        ' Wired the same way as search, to the inherited ButtonExport_Click.
        RemoveHandler button.Click, AddressOf MyBase.ButtonExport_Click
        AddHandler button.Click, AddressOf MyBase.ButtonExport_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Opening markup of the search box. The folding anchor points at #, and the card-number
        ' label comes before the text box built next.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""m_contentSearch"">" & vbCrLf & "        <div class=""subject"">" & vbCrLf & "            <a href=""#"" class=""searchBtnFoldUp""></a>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""content"">" & vbCrLf & "            卡号" & vbCrLf & "            "))
        ' Controls are added in display order (text box, three filters, search, export), with
        ' whitespace literals between them so the rendered HTML keeps its layout.
        Dim keyBox As TextBox = __BuildControltxtKey()
        parser.AddParsedSubObject(keyBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim lockList As DropDownList = __BuildControlDropDownListLockState()
        parser.AddParsedSubObject(lockList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim expiredList As DropDownList = __BuildControlDropDownListExpired()
        parser.AddParsedSubObject(expiredList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim usedList As DropDownList = __BuildControlDropDownListUsed()
        parser.AddParsedSubObject(usedList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim searchButton As Button = __BuildControlbtnSearch()
        parser.AddParsedSubObject(searchButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim exportButton As Button = __BuildControlButtonExport()
        parser.AddParsedSubObject(exportButton)
        ' Closes the two div elements opened in the first literal; moving controls out of this
        ' sequence would leave the markup unbalanced.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnDelete() As LinkButton
        Dim link As LinkButton = New LinkButton()
        btnDelete = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "btnDelete"
        ' confirm returns false when the user cancels, and that stops the postback, so
        ' btnDelete_Click runs only after the user agrees.
        link.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        Dim parser As IParserAccessor = link
        ' The link's visible text is added as a child literal rather than through its Text
        ' property.
        parser.AddParsedSubObject(New LiteralControl("删除"))
        RemoveHandler link.Click, AddressOf MyBase.btnDelete_Click
        AddHandler link.Click, AddressOf MyBase.btnDelete_Click
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnUnlock() As LinkButton
        Dim link As LinkButton = New LinkButton()
        ' Unlike delete, unlock and lock have no client-side confirm, so a click posts back at
        ' once to the inherited handler.
        btnUnlock = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "btnUnlock"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("解锁"))
        RemoveHandler link.Click, AddressOf MyBase.btnUnlock_Click
        AddHandler link.Click, AddressOf MyBase.btnUnlock_Click
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnLock() As LinkButton
        Dim link As LinkButton = New LinkButton()
        btnLock = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "btnLock"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("锁定"))
        RemoveHandler link.Click, AddressOf MyBase.btnLock_Click
        AddHandler link.Click, AddressOf MyBase.btnLock_Click
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllinkAdd() As HtmlAnchor
        Dim anchor As HtmlAnchor = New HtmlAnchor()
        linkAdd = anchor
        ' HtmlAnchor is an HTML control, so no skin is applied here, unlike the web controls
        ' above.
        anchor.TemplateControl = Me
        anchor.ID = "linkAdd"
        ' Relative href, resolved against the page's own folder: from
        ' ~/admin/PointCard/cardlist.aspx it leads to ~/admin/PointCard/cardcreat.aspx.
        anchor.HRef = "cardcreat.aspx"
        Dim parser As IParserAccessor = anchor
        parser.AddParsedSubObject(New LiteralControl("新增"))
        Return anchor
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllinkAddBatch() As HtmlAnchor
        Dim anchor As HtmlAnchor = New HtmlAnchor()
        linkAddBatch = anchor
        anchor.TemplateControl = Me
        anchor.ID = "linkAddBatch"
        ' Batch creation page, in the same folder as single creation.
        anchor.HRef = "cardcreatbatch.aspx"
        Dim parser As IParserAccessor = anchor
        parser.AddParsedSubObject(New LiteralControl("批量新增"))
        Return anchor
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The select-all checkbox calls checkFan, the script function that __RenderContent4 writes
        ' into the contentlist region, so renaming either side breaks select-all.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <input type=""checkbox"" id=""checkAll"" onclick=""checkFan(this);"" /><label for=""checkAll"">全选</label>" & vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim deleteLink As LinkButton = __BuildControlbtnDelete()
        parser.AddParsedSubObject(deleteLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim unlockLink As LinkButton = __BuildControlbtnUnlock()
        parser.AddParsedSubObject(unlockLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim lockLink As LinkButton = __BuildControlbtnLock()
        parser.AddParsedSubObject(lockLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊ "))
        Dim addAnchor As HtmlAnchor = __BuildControllinkAdd()
        parser.AddParsedSubObject(addAnchor)
        parser.AddParsedSubObject(New LiteralControl(" ┊"))
        Dim addBatchAnchor As HtmlAnchor = __BuildControllinkAddBatch()
        parser.AddParsedSubObject(addBatchAnchor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As CheckBox
        Dim box As CheckBox = New CheckBox()
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        ' Each grid row gets its own CheckBox1. The ID repeats on every row but stays unique
        ' within each row's naming container, and no page field holds it, so code can reach it
        ' only through the row.
        box.ID = "CheckBox1"
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim box As CheckBox = __BuildControl__control17()
        parser.AddParsedSubObject(box)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    ''' <summary>
    ''' Centres the select column and fixes it at 30 pixels.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control18(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As TemplateField
        Dim field As TemplateField = New TemplateField()
        ' Nothing as the second argument means the template extracts no two-way bound values; the
        ' builder method runs once per data row to fill that row's cell.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control16), Nothing)
        field.HeaderText = "选择"
        __BuildControl__control18(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As BoundField
        Dim field As BoundField = New BoundField()
        ' The card-number column shows the CardGuid field, and its SortExpression uses the same
        ' name, so sorting passes CardGuid.
        field.DataField = "CardGuid"
        field.HeaderText = "卡号"
        field.SortExpression = "CardGuid"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As BoundField
        Dim field As BoundField = New BoundField()
        ' No SortExpression is set, so this column is never offered for sorting.
        field.DataField = "CardPassword"
        field.HeaderText = "密码"
        field.ItemStyle.Width = New Unit(120.0R, UnitType.Pixel)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As Literal
        Dim lit As Literal = New Literal()
        lit.TemplateControl = Me
        ' literalMoney has no text or binding of its own here, and no page field holds it, so any
        ' per-row value must be set through the row.
        lit.ID = "literalMoney"
        Return lit
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control22(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim lit As Literal = __BuildControl__control23()
        parser.AddParsedSubObject(lit)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As TemplateField
        Dim field As TemplateField = New TemplateField()
        ' The amount column is a template rather than a bound field, so it shows only what is put
        ' into literalMoney during row binding.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control22), Nothing)
        field.HeaderText = "金额"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As BoundField
        Dim field As BoundField = New BoundField()
        ' Point is bound directly and can be sorted by the same name.
        field.DataField = "Point"
        field.HeaderText = "点数"
        field.SortExpression = "Point"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As Literal
        Dim lit As Literal = New Literal()
        lit.TemplateControl = Me
        lit.ID = "literalClass"
        Return lit
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control26(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim lit As Literal = __BuildControl__control27()
        parser.AddParsedSubObject(lit)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As TemplateField
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control26), Nothing)
        field.HeaderText = "类型"
        ' Type column, 100 pixels wide and centred, holding the per-row literalClass.
        field.ItemStyle.Width = New Unit(100.0R, UnitType.Pixel)
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As Literal
        Dim lit As Literal = New Literal()
        lit.TemplateControl = Me
        lit.ID = "literalScoreName"
        Return lit
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control29(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim lit As Literal = __BuildControl__control30()
        parser.AddParsedSubObject(lit)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As TemplateField
        Dim field As TemplateField = New TemplateField()
        ' Score column, built the same way around literalScoreName.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control29), Nothing)
        field.HeaderText = "积分"
        field.ItemStyle.Width = New Unit(100.0R, UnitType.Pixel)
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As BoundField
        Dim field As BoundField = New BoundField()
        ' Recharge user column, bound to UserName and sortable by it.
        field.DataField = "UserName"
        field.ItemStyle.Width = New Unit(100.0R, UnitType.Pixel)
        field.HeaderText = "充值用户"
        field.SortExpression = "UserName"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As Literal
        Dim lit As Literal = New Literal()
        lit.TemplateControl = Me
        lit.ID = "literalIsLock"
        Return lit
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As Literal
        Dim lit As Literal = New Literal()
        lit.TemplateControl = Me
        lit.ID = "literalInDate"
        Return lit
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As Literal
        Dim lit As Literal = New Literal()
        lit.TemplateControl = Me
        lit.ID = "literalIsUse"
        Return lit
    End Function

    ''' <summary>
    ''' The status cell holds three literals in the order lock, expiry, usage, the same order as the
    ''' three search filters; none has text of its own.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control33(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim lockLiteral As Literal = __BuildControl__control34()
        parser.AddParsedSubObject(lockLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim dateLiteral As Literal = __BuildControl__control35()
        parser.AddParsedSubObject(dateLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim useLiteral As Literal = __BuildControl__control36()
        parser.AddParsedSubObject(useLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control37(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(120.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As TemplateField
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control33), Nothing)
        field.HeaderText = "状态"
        __BuildControl__control37(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As HyperLink
        Dim link As HyperLink = New HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        ' The edit and use links carry only IDs; NavigateUrl and text are not set here, so a row
        ' shows nothing for them unless row-binding code sets them.
        link.ID = "hyperLinkUpdateCard"
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As HyperLink
        Dim link As HyperLink = New HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkUseCard"
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As LinkButton
        Dim link As LinkButton = New LinkButton()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "btnDel"
        ' A click bubbles from the row up to the grid's RowCommand event with CommandName DelItem,
        ' which grdCard_RowCommand receives; the confirm works as on the bulk delete link.
        link.CommandName = "DelItem"
        link.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("删除"))
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control39(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim updateLink As HyperLink = __BuildControl__control40()
        parser.AddParsedSubObject(updateLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim useLink As HyperLink = __BuildControl__control41()
        parser.AddParsedSubObject(useLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteLink As LinkButton = __BuildControl__control42()
        parser.AddParsedSubObject(deleteLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control43(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(110.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As TemplateField
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control39), Nothing)
        field.HeaderText = "操作"
        __BuildControl__control43(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As DataControlFieldCollection)
        ' Column order fixes cell indexes: 0 select, 1 card number, 2 password, 3 amount, 4
        ' points, 5 type, 6 score, 7 user, 8 status, 9 actions. Any code that reads cells by index
        ' depends on this order.
        Dim selectField As TemplateField = __BuildControl__control15()
        __ctrl.Add(selectField)
        Dim guidField As BoundField = __BuildControl__control19()
        __ctrl.Add(guidField)
        Dim passwordField As BoundField = __BuildControl__control20()
        __ctrl.Add(passwordField)
        Dim moneyField As TemplateField = __BuildControl__control21()
        __ctrl.Add(moneyField)
        Dim pointField As BoundField = __BuildControl__control24()
        __ctrl.Add(pointField)
        Dim classField As TemplateField = __BuildControl__control25()
        __ctrl.Add(classField)
        Dim scoreField As TemplateField = __BuildControl__control28()
        __ctrl.Add(scoreField)
        Dim userField As BoundField = __BuildControl__control31()
        __ctrl.Add(userField)
        Dim stateField As TemplateField = __BuildControl__control32()
        __ctrl.Add(stateField)
        Dim actionField As TemplateField = __BuildControl__control38()
        __ctrl.Add(actionField)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrdCard() As Tordevik.Control.GridView
        Dim grid As Tordevik.Control.GridView = New Tordevik.Control.GridView()
        grdCard = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "grdCard"
        ' With automatic generation off, only the ten columns added below appear; other fields in
        ' the data source do not show.
        grid.AutoGenerateColumns = False
        Dim keys(0) As String
        keys(0) = "CardId"
        ' CardId is the single data key, so each row's key value is kept in DataKeys, indexed by
        ' row.
        grid.DataKeyNames = keys
        grid.CssClass = "tab"
        grid.HeaderStyle.CssClass = "head"
        grid.Width = New Unit(100.0R, UnitType.Percentage)
        __BuildControl__control14(grid.Columns)
        ' Row commands and row binding both go to inherited handlers, each attached once, like the
        ' buttons.
        RemoveHandler grid.RowCommand, AddressOf MyBase.grdCard_RowCommand
        AddHandler grid.RowCommand, AddressOf MyBase.grdCard_RowCommand
        RemoveHandler grid.RowDataBound, AddressOf MyBase.grdCard_RowDataBound
        AddHandler grid.RowDataBound, AddressOf MyBase.grdCard_RowDataBound
        Return grid
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal __ctrl As Control)
        ' The grid is the region's only child, and __RenderContent4 depends on that when it
        ' renders Controls(0).
        Dim grid As Tordevik.Control.GridView = __BuildControlgrdCard()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(grid)
        ' With a render delegate set, the region renders only through __RenderContent4 instead of
        ' walking its children.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent4))
    End Sub

    Private Sub __RenderContent4(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' Writes whitespace, the grid, then a script block. The script text is split around the
        ' grid's ClientID so that checkFan can find the table with $get.
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & vbCrLf & "        function checkFan(obj) {" & vbCrLf & "            var table = $get(""")
        ' ClientID includes naming-container prefixes from the master pages, so the script must
        ' take it at render time instead of using the plain ID grdCard.
        __w.Write(grdCard.ClientID)
        ' The rest of the script comes from the shared string resource, a slice chosen by the
        ' offset and length arguments and read through the pointer set in FrameworkInitialize.
        MyBase.WriteUTF8ResourceString(__w, 574068, 263, True)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlcardPage() As Wuqi.Webdiyer.AspNetPager
        Dim pager As Wuqi.Webdiyer.AspNetPager = New Wuqi.Webdiyer.AspNetPager()
        cardPage = pager
        pager.TemplateControl = Me
        pager.ApplyStyleSheetSkin(Me)
        pager.ID = "cardPage"
        ' With UrlPaging on, the pager changes pages through links that carry the page number in
        ' the query string, instead of through postbacks.
        pager.UrlPaging = True
        ' Thirty records per page: page 3, for example, covers records 61 to 90.
        pager.PageSize = 30
        Dim parser As IParserAccessor = pager
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ' PageChanging goes to the inherited cardPage_PageChanging, attached once.
        RemoveHandler pager.PageChanging, AddressOf MyBase.cardPage_PageChanging
        AddHandler pager.PageChanging, AddressOf MyBase.cardPage_PageChanging
        Return pager
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim pager As Wuqi.Webdiyer.AspNetPager = __BuildControlcardPage()
        parser.AddParsedSubObject(pager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_pointcard_cardlist_aspx)
        ' Relative to ~/admin/PointCard/, ../list.master resolves to ~/admin/list.master, the
        ' second dependency listed in the constructor.
        __ctrl.MasterPageFile = "../list.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        ' Each key must match a ContentPlaceHolder ID in the master pages, taken exactly as it
        ' stands, seahchbox included. Renaming one side alone makes the page fail to load.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("seahchbox", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent5)))
        Dim parser As IParserAccessor = __ctrl
        ' Only whitespace literals sit beside the content templates, since a content page may hold
        ' no other top-level markup.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' Order matters: the base initializes first, the string resource pointer is set before any
        ' rendering needs it, the tree is built, and the file dependencies are attached last.
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Returns a fixed constant; no instance state affects it.
        Return 1705373107
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        ' Delegates to the base page, which runs the full lifecycle, including FrameworkInitialize
        ' and the handlers wired above.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
