' Builds the server control tree for an admin page that lists comments. It fills five content
' regions of the list.master layout: a breadcrumb, a search bar, a bulk-action menu, a repeater of
' comment rows and a pager. Controls the page needs later are stored in fields inherited from
' commentlist as they are created, and their events go to handlers in that base class.
' FrameworkInitialize drives it all: it points the page at a shared string resource, runs
' __BuildControlTree, which registers one template builder per region, then attaches file
' dependencies. The first constructed instance fills the shared fields, and later instances reuse
' them.
Imports Tordevik.Web
Imports Wuqi.Webdiyer
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
''' <summary>
''' Implements IRequiresSessionState so session state is loaded before the page runs, and
''' IHttpHandler so the runtime can pass requests to ProcessRequest.
''' </summary>
Public Class admin_comment_commentlist_aspx
    Inherits Tordevik.Web.Manage.Comment.commentlist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Becomes True once the first instance has filled the two shared fields below, so later
    ''' constructions skip that work.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Shared string resource from which the repeater header and the markup after the repeater are
    ''' read by position. Every instance points at it in FrameworkInitialize before its tree is
    ''' built.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Wrapped list of the files this page depends on, computed once and attached to each instance
    ''' in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        ' Set on every instance, outside the guard, because it is per-instance state rather than
        ' shared.
        Me.AppRelativeVirtualPath = "~/admin/Comment/commentlist.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' VB array bounds are inclusive, so dependencies(3) holds four entries, indexes 0 to
            ' 3: the page, both master pages and the footer user control.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Comment/commentlist.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            ' The flag is set only after both shared fields are assigned, so a constructor that
            ' throws earlier leaves the next instance to redo the work.
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            ' The profile comes from the current request context, so this property is only
            ' meaningful while a request is being processed.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        ' Navigator region: one static literal reading Home > Comment management, with no server
        ' controls.
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;评论管理" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As ListItem
        Dim item As New ListItem()
        ' Search type 0 means content. No item is marked Selected, so the list starts on this
        ' first option.
        item.Value = "0"
        item.Text = "内容"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As ListItem
        Dim item As New ListItem()
        ' Search type 1 means user name. These two options are the only ones drpSearchType offers.
        item.Value = "1"
        item.Text = "用户名"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = Me.__BuildControl__control3()
        __ctrl.Add(item1)
        Dim item2 As ListItem = Me.__BuildControl__control4()
        __ctrl.Add(item2)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControldrpSearchType() As DropDownList
        Dim ctrl As New DropDownList()
        ' The inherited field is assigned before the control is configured, so the base class
        ' holds this exact instance once the tree exists.
        Me.drpSearchType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpSearchType"
        ' Fills the list through the Items collection so the options exist before any view state
        ' or posted value is applied.
        Me.__BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtKey() As TextBox
        Dim ctrl As New TextBox()
        Me.txtKey = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtKey"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As ListItem
        Dim item As New ListItem()
        ' An empty value stands for all states. It is the only item marked Selected, so a fresh
        ' page applies no state filter.
        item.Value = ""
        item.Selected = True
        item.Text = "全部"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control7() As ListItem
        Dim item As New ListItem()
        ' Review state 0: awaiting review. States 1 and 2 follow as approved and rejected.
        item.Value = "0"
        item.Text = "待审核"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control8() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "已审核"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control9() As ListItem
        Dim item As New ListItem()
        item.Value = "2"
        item.Text = "审核不通过"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control5(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = Me.__BuildControl__control6()
        __ctrl.Add(item1)
        Dim item2 As ListItem = Me.__BuildControl__control7()
        __ctrl.Add(item2)
        Dim item3 As ListItem = Me.__BuildControl__control8()
        __ctrl.Add(item3)
        Dim item4 As ListItem = Me.__BuildControl__control9()
        __ctrl.Add(item4)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControldrpCheckState() As DropDownList
        Dim ctrl As New DropDownList()
        Me.drpCheckState = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpCheckState"
        ' Adds the four state options in order: all, pending, approved, rejected.
        Me.__BuildControl__control5(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxWonderful() As CheckBox
        Dim ctrl As New CheckBox()
        Me.CheckBoxWonderful = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CheckBoxWonderful"
        ' Label reads "only featured comments". The checkbox state is read by the base class
        ' through CheckBoxWonderful.
        ctrl.Text = "仅精华评论"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnSearch() As Button
        Dim ctrl As New Button()
        Me.btnSearch = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSearch"
        ctrl.Text = "查询"
        ctrl.CssClass = "submit"
        ' Removing before adding keeps at most one subscription of btnSearch_Click, which is
        ' declared in the base class.
        RemoveHandler ctrl.Click, AddressOf Me.btnSearch_Click
        AddHandler ctrl.Click, AddressOf Me.btnSearch_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' Search region. The order of AddParsedSubObject calls is the render order: search type,
        ' key text box, state list, featured checkbox, then the search button, inside the
        ' m_contentSearch div.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""m_contentSearch"">" & vbCrLf & "        <div class=""subject"">" & vbCrLf & "            <a href=""#"" class=""searchBtnFoldUp""></a>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""content"">" & vbCrLf & "            "))
        Dim searchType As DropDownList = Me.__BuildControldrpSearchType()
        parser.AddParsedSubObject(searchType)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            &nbsp;" & vbCrLf & "            "))
        Dim key As TextBox = Me.__BuildControltxtKey()
        parser.AddParsedSubObject(key)
        parser.AddParsedSubObject(New LiteralControl("&nbsp;" & vbCrLf & "            "))
        Dim checkState As DropDownList = Me.__BuildControldrpCheckState()
        parser.AddParsedSubObject(checkState)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim wonderful As CheckBox = Me.__BuildControlCheckBoxWonderful()
        parser.AddParsedSubObject(wonderful)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim search As Button = Me.__BuildControlbtnSearch()
        parser.AddParsedSubObject(search)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnDelete() As LinkButton
        Dim ctrl As New LinkButton()
        Me.btnDelete = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnDelete"
        ' LinkButton caption is added as a child literal rather than through Text; the button
        ' renders its children as the link body.
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl("删除"))
        RemoveHandler ctrl.Click, AddressOf Me.btnDelete_Click
        AddHandler ctrl.Click, AddressOf Me.btnDelete_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnCheckPass() As LinkButton
        Dim ctrl As New LinkButton()
        Me.btnCheckPass = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnCheckPass"
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl("审核"))
        RemoveHandler ctrl.Click, AddressOf Me.btnCheckPass_Click
        AddHandler ctrl.Click, AddressOf Me.btnCheckPass_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnCheckFalse() As LinkButton
        Dim ctrl As New LinkButton()
        Me.btnCheckFalse = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnCheckFalse"
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl("反审核"))
        RemoveHandler ctrl.Click, AddressOf Me.btnCheckFalse_Click
        AddHandler ctrl.Click, AddressOf Me.btnCheckFalse_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLinkButtonWonderful() As LinkButton
        Dim ctrl As New LinkButton()
        Me.LinkButtonWonderful = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "LinkButtonWonderful"
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl("设为精彩"))
        RemoveHandler ctrl.Click, AddressOf Me.LinkButtonWonderful_Click
        AddHandler ctrl.Click, AddressOf Me.LinkButtonWonderful_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLinkButtonUnWonderful() As LinkButton
        Dim ctrl As New LinkButton()
        Me.LinkButtonUnWonderful = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "LinkButtonUnWonderful"
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl("取消精彩"))
        RemoveHandler ctrl.Click, AddressOf Me.LinkButtonUnWonderful_Click
        AddHandler ctrl.Click, AddressOf Me.LinkButtonUnWonderful_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent3(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' checkAll is plain HTML, not a server control, so its state never reaches the server. It
        ' only calls the client function checkFan.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label> ┊" & vbCrLf & "    "))
        ' Bulk-action menu, in order: delete, approve, un-approve, set featured, unset featured,
        ' separated by ┊ literals. Each button posts back to its own Click handler in the base
        ' class.
        Dim deleteButton As LinkButton = Me.__BuildControlbtnDelete()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim checkPassButton As LinkButton = Me.__BuildControlbtnCheckPass()
        parser.AddParsedSubObject(checkPassButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim checkFalseButton As LinkButton = Me.__BuildControlbtnCheckFalse()
        parser.AddParsedSubObject(checkFalseButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊" & vbCrLf & "     "))
        Dim wonderfulButton As LinkButton = Me.__BuildControlLinkButtonWonderful()
        parser.AddParsedSubObject(wonderfulButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim unWonderfulButton As LinkButton = Me.__BuildControlLinkButtonUnWonderful()
        parser.AddParsedSubObject(unWonderfulButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control10(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' Header markup is taken from the shared string resource rather than an inline string. It
        ' therefore depends on SetStringResourcePointer having run in FrameworkInitialize before
        ' the repeater instantiates its templates.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(413079, 908, False))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control12() As CheckBox
        ' Row controls are not stored in page fields. The item template is instantiated once per
        ' data item, and each RepeaterItem is a naming container, so every row gets its own
        ' CheckBox1, HiddenFieldCommentId and so on, reachable by ID within that item.
        Dim ctrl As New CheckBox()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CheckBox1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control13() As HiddenField
        Dim ctrl As New HiddenField()
        ctrl.TemplateControl = Me
        ctrl.ID = "HiddenFieldCommentId"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control14() As Literal
        Dim ctrl As New Literal()
        ctrl.TemplateControl = Me
        ctrl.ID = "LiteralUserName"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control15() As Literal
        Dim ctrl As New Literal()
        ctrl.TemplateControl = Me
        ctrl.ID = "LiteralIP"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control16() As Literal
        Dim ctrl As New Literal()
        ctrl.TemplateControl = Me
        ctrl.ID = "LiteralReply"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control17() As Literal
        Dim ctrl As New Literal()
        ctrl.TemplateControl = Me
        ctrl.ID = "LiteralVotes"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control18() As Literal
        Dim ctrl As New Literal()
        ctrl.TemplateControl = Me
        ctrl.ID = "LiteralInputDate"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control19() As Literal
        Dim ctrl As New Literal()
        ctrl.TemplateControl = Me
        ctrl.ID = "LiteralWonderful"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control20() As Literal
        Dim ctrl As New Literal()
        ctrl.TemplateControl = Me
        ctrl.ID = "LiteralState"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control21() As LinkButton
        Dim ctrl As New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnStatePass"
        ' Row buttons carry a CommandName instead of a Click handler. Their click bubbles up to
        ' the Repeater's ItemCommand, where Repeater1_ItemCommand tells them apart as Public,
        ' NotPublic or Delete.
        ctrl.CommandName = "Public"
        ctrl.Text = "审核"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control22() As LinkButton
        Dim ctrl As New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnStateFalse"
        ' NotPublic is the un-approve command for a single row, the per-row counterpart of
        ' btnCheckFalse in the menu.
        ctrl.CommandName = "NotPublic"
        ctrl.Text = "反审核"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control23() As HyperLink
        Dim ctrl As New HyperLink()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "hyperLinkViewReply"
        ctrl.Text = "查看回复"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control24() As LinkButton
        Dim ctrl As New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnDel"
        ' Delete here acts on one row through ItemCommand, unlike btnDelete in the menu, which has
        ' its own Click handler.
        ctrl.CommandName = "Delete"
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl("删除"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control25() As Literal
        Dim ctrl As New Literal()
        ctrl.TemplateControl = Me
        ctrl.ID = "LiteralContent"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control11(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' Each data item renders as two table rows. The first has nine cells: the checkbox cell
        ' with rowspan 2 plus eight data and action cells. The second holds the content in one
        ' cell with colspan 8, which together with the spanned checkbox column again makes nine.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <tr>" & vbCrLf & "                <td align=""center"" style=""width: 30px;"" rowspan=""2"">" & vbCrLf & "                    "))
        Dim rowCheckBox As CheckBox = Me.__BuildControl__control12()
        parser.AddParsedSubObject(rowCheckBox)
        ' The hidden field sits in the same cell as the row checkbox, so code that walks the items
        ' can pair a ticked box with its comment id inside one RepeaterItem.
        Dim commentId As HiddenField = Me.__BuildControl__control13()
        parser.AddParsedSubObject(commentId)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td style=""width: 80px;"">                     " & vbCrLf & "                    "))
        Dim userName As Literal = Me.__BuildControl__control14()
        parser.AddParsedSubObject(userName)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td style=""width: 120px;"">" & vbCrLf & "                    "))
        Dim ip As Literal = Me.__BuildControl__control15()
        parser.AddParsedSubObject(ip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td style=""width: 50px;"" align=""center"">" & vbCrLf & "                    "))
        Dim reply As Literal = Me.__BuildControl__control16()
        parser.AddParsedSubObject(reply)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "              " & vbCrLf & "                <td >" & vbCrLf & "                    "))
        Dim votes As Literal = Me.__BuildControl__control17()
        parser.AddParsedSubObject(votes)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                  <td style=""width: 120px;"">" & vbCrLf & "                    "))
        Dim inputDate As Literal = Me.__BuildControl__control18()
        parser.AddParsedSubObject(inputDate)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td style=""width: 50px;"" align=""center"">" & vbCrLf & "                    "))
        Dim wonderful As Literal = Me.__BuildControl__control19()
        parser.AddParsedSubObject(wonderful)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td style=""width: 100px;"" align=""center"">" & vbCrLf & "                    "))
        Dim state As Literal = Me.__BuildControl__control20()
        parser.AddParsedSubObject(state)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td align=""center"" style=""width: 150px;"">" & vbCrLf & "                    "))
        ' Action cell, in order: approve, un-approve, view-replies link, delete.
        Dim statePass As LinkButton = Me.__BuildControl__control21()
        parser.AddParsedSubObject(statePass)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim stateFalse As LinkButton = Me.__BuildControl__control22()
        parser.AddParsedSubObject(stateFalse)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim viewReply As HyperLink = Me.__BuildControl__control23()
        parser.AddParsedSubObject(viewReply)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As LinkButton = Me.__BuildControl__control24()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr >" & vbCrLf & "                <td  colspan=""8"">" & vbCrLf & "                    "))
        Dim content As Literal = Me.__BuildControl__control25()
        parser.AddParsedSubObject(content)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control26(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' Footer only closes the table. Items emit bare <tr> rows, so the opening table markup has
        ' to come from the header literal.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </table>" & vbCrLf & "        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRepeater1() As Repeater
        Dim ctrl As New Repeater()
        Me.Repeater1 = ctrl
        ctrl.TemplateControl = Me
        ' Templates are builder delegates. The Repeater calls the header and footer builders once,
        ' and the item builder once per data row during data binding.
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control26))
        ctrl.ID = "Repeater1"
        ' ItemDataBound fires after each row's controls are built and bound, which makes it the
        ' point where per-row literals and buttons can be set.
        RemoveHandler ctrl.ItemDataBound, AddressOf Me.Repeater1_ItemDataBound
        AddHandler ctrl.ItemDataBound, AddressOf Me.Repeater1_ItemDataBound
        RemoveHandler ctrl.ItemCommand, AddressOf Me.Repeater1_ItemCommand
        AddHandler ctrl.ItemCommand, AddressOf Me.Repeater1_ItemCommand
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent4(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim list As Repeater = Me.__BuildControlRepeater1()
        parser.AddParsedSubObject(list)
        ' Markup that follows the repeater is also read from the shared string resource, so the
        ' same pointer ordering applies as for the header.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(413987, 1427, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCommentPage() As AspNetPager
        Dim ctrl As New AspNetPager()
        Me.CommentPage = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CommentPage"
        ' UrlPaging keeps the page number in the query string instead of a postback. With PageSize
        ' 30, page 3 covers records 61 to 90.
        ctrl.UrlPaging = True
        ctrl.PageSize = 30
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ' PageChanging is raised before the pager's current page changes, so its handler in the
        ' base class sees the request for the new page.
        RemoveHandler ctrl.PageChanging, AddressOf Me.CommentPage_PageChanging
        AddHandler ctrl.PageChanging, AddressOf Me.CommentPage_PageChanging
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent5(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim pager As AspNetPager = Me.__BuildControlCommentPage()
        parser.AddParsedSubObject(pager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As admin_comment_commentlist_aspx)
        ' Relative to this page's folder, ../list.master resolves to ~/admin/list.master, matching
        ' the second file dependency. It is set here because a master page must be chosen no later
        ' than PreInit.
        __ctrl.MasterPageFile = "../list.master"
        __ctrl.Title = "无标题页"
        ' Culture is initialized before any content templates are registered, so controls built
        ' later see the request's culture.
        Me.InitializeCulture()
        ' Each key must match a ContentPlaceHolder ID in the master chain, or applying the master
        ' fails at run time. seahchbox is kept as it stands to match its placeholder.
        Me.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("seahchbox", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Me.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent3)))
        Me.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent4)))
        Me.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent5)))
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' Whitespace between the Content blocks. A page with a master may hold only content
        ' regions and such whitespace literals at top level.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        ' The base initializer runs first so the page framework is ready before this page adds its
        ' own tree.
        MyBase.FrameworkInitialize()
        ' Must precede __BuildControlTree, because the resource-based literals in the header and
        ' content list read through this pointer.
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        ' Attaches the shared dependency list from the constructor, so a change to any of the four
        ' files invalidates the page.
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        ' Constant returned for every instance of this page type.
        Return -450158662
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Forwards straight to the base page, which runs the normal page lifecycle, including
        ' FrameworkInitialize above.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
