' Builds the server control tree for the admin page that lists comment replies and connects its
' buttons and list to handlers defined in the inherited commentreplylist class. On first
' construction it caches the page's string resource and its file dependency list in shared fields,
' and every later instance reuses them. FrameworkInitialize sets the resource pointer, builds the
' tree and registers the dependencies. The tree holds five content templates that fill named
' placeholders of the master page: a breadcrumb, an empty search box, a toolbar of bulk actions,
' the reply list, and a paging area. The list is a Repeater whose item template writes two table
' rows per reply and sends its per-row commands to Repeater1_ItemCommand.
Imports Tordevik.Web
Imports Tordevik.Web.Manage.Comment

Namespace Global.ASP
''' <summary>
''' Only the markup and event wiring live here; every handler it attaches (btnDelete_Click,
''' Repeater1_ItemDataBound and so on) comes from the base class, and the fields it assigns, such as
''' btnDelete and Repeater1, are declared there.
''' </summary>
Public Class admin_comment_commentreplylist_aspx
    Inherits Tordevik.Web.Manage.Comment.commentreplylist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared across all instances, so the resource read and dependency wrapping in the constructor
    ''' run for the first instance and are skipped afterward.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Set by the first constructor call and handed to SetStringResourcePointer in
    ''' FrameworkInitialize; the resource-based literals in the header and list templates read from
    ''' it.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped form of the four dependency paths, registered on each page instance in
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set for every instance, outside the once-only block, because it is per-instance state
        ' and not cached.
        MyBase.AppRelativeVirtualPath = "~/admin/Comment/commentreplylist.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' VB array bounds are inclusive, so dependencies(3) has four slots, indexes 0 through
            ' 3, one for each path below.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Comment/commentreplylist.aspx"
            ' Matches the MasterPageFile "../list.master" set in __BuildControlTree, resolved
            ' against this page's folder ~/admin/Comment/.
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' CType throws InvalidCastException if Context.Profile is not a DefaultProfile.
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

    ''' <summary>
    ''' Breadcrumb for the "navigator" placeholder, linking back to commentlist.aspx; the &amp;gt;
    ''' entities render as "&gt;" separators.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt;<a href=""commentlist.aspx"">评论管理</a>&gt;查看回帖" & vbCrLf))
    End Sub

    ''' <summary>
    ''' The "seahchbox" placeholder gets only whitespace, so this page shows no search controls.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "   " & vbCrLf))
    End Sub

    ''' <summary>
    ''' Creates the toolbar's bulk delete button and stores it in the base-class field btnDelete, so
    ''' base code can reach it as a member rather than through a control search.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnDelete() As System.Web.UI.WebControls.LinkButton
        Dim button As New System.Web.UI.WebControls.LinkButton()
        Me.btnDelete = button
        button.TemplateControl = Me
        ' Applies the theme's stylesheet skin for LinkButton, if any, before the ID and content
        ' are set.
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDelete"
        Dim parser As System.Web.UI.IParserAccessor = button
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除"))
        ' Removing before adding ensures btnDelete_Click is attached to this button's Click
        ' exactly once.
        RemoveHandler button.Click, AddressOf Me.btnDelete_Click
        AddHandler button.Click, AddressOf Me.btnDelete_Click
        Return button
    End Function

    ''' <summary>
    ''' Same pattern as btnDelete, bound to btnCheckPass_Click; the label is the text shown in the
    ''' toolbar.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnCheckPass() As System.Web.UI.WebControls.LinkButton
        Dim button As New System.Web.UI.WebControls.LinkButton()
        Me.btnCheckPass = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnCheckPass"
        Dim parser As System.Web.UI.IParserAccessor = button
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("审核"))
        RemoveHandler button.Click, AddressOf Me.btnCheckPass_Click
        AddHandler button.Click, AddressOf Me.btnCheckPass_Click
        Return button
    End Function

    ''' <summary>
    ''' Same pattern, bound to btnCheckFalse_Click and stored in btnCheckFalse.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnCheckFalse() As System.Web.UI.WebControls.LinkButton
        Dim button As New System.Web.UI.WebControls.LinkButton()
        Me.btnCheckFalse = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnCheckFalse"
        Dim parser As System.Web.UI.IParserAccessor = button
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("反审核"))
        RemoveHandler button.Click, AddressOf Me.btnCheckFalse_Click
        AddHandler button.Click, AddressOf Me.btnCheckFalse_Click
        Return button
    End Function

    ''' <summary>
    ''' Same pattern, bound to LinkButtonWonderful_Click; the opposite action comes from the next
    ''' builder.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonWonderful() As System.Web.UI.WebControls.LinkButton
        Dim button As New System.Web.UI.WebControls.LinkButton()
        Me.LinkButtonWonderful = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "LinkButtonWonderful"
        Dim parser As System.Web.UI.IParserAccessor = button
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("设为精彩"))
        RemoveHandler button.Click, AddressOf Me.LinkButtonWonderful_Click
        AddHandler button.Click, AddressOf Me.LinkButtonWonderful_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonUnWonderful() As System.Web.UI.WebControls.LinkButton
        Dim button As New System.Web.UI.WebControls.LinkButton()
        Me.LinkButtonUnWonderful = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "LinkButtonUnWonderful"
        Dim parser As System.Web.UI.IParserAccessor = button
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("取消精彩"))
        RemoveHandler button.Click, AddressOf Me.LinkButtonUnWonderful_Click
        AddHandler button.Click, AddressOf Me.LinkButtonUnWonderful_Click
        Return button
    End Function

    ''' <summary>
    ''' The back link gets only its text here; it has no NavigateUrl until something else sets one.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkBack() As System.Web.UI.WebControls.HyperLink
        Dim link As New System.Web.UI.WebControls.HyperLink()
        Me.HyperLinkBack = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "HyperLinkBack"
        link.Text = "返回"
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' The select-all box is plain HTML, not a server control, so its state never posts back;
        ' its onclick calls the client function checkFan.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "     <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label> ┊" & vbCrLf & "    "))
        ' Toolbar order is select-all, delete, pass, un-pass, mark wonderful, unmark wonderful,
        ' back, each separated by a ┊ literal.
        Dim deleteButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControlbtnDelete()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim checkPassButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControlbtnCheckPass()
        parser.AddParsedSubObject(checkPassButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim checkFalseButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControlbtnCheckFalse()
        parser.AddParsedSubObject(checkFalseButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    ┊" & vbCrLf & "     "))
        Dim wonderfulButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControlLinkButtonWonderful()
        parser.AddParsedSubObject(wonderfulButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim unWonderfulButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControlLinkButtonUnWonderful()
        parser.AddParsedSubObject(unWonderfulButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim backLink As System.Web.UI.WebControls.HyperLink = Me.__BuildControlHyperLinkBack()
        parser.AddParsedSubObject(backLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' Header template for Repeater1, read from the cached string resource by offset and length
    ''' instead of an inline string.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(415414, 908, False))
    End Sub

    ''' <summary>
    ''' Builds the row selection box; each repeater item gets its own instance, and none is stored
    ''' in a field, so a specific row's box is reachable only through that item's controls by the ID
    ''' CheckBox1.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.WebControls.CheckBox
        Dim checkBox As New System.Web.UI.WebControls.CheckBox()
        checkBox.TemplateControl = Me
        checkBox.ApplyStyleSheetSkin(Me)
        checkBox.ID = "CheckBox1"
        Return checkBox
    End Function

    ''' <summary>
    ''' Per-row hidden field holding a value that posts back with the form; it is also found by ID
    ''' within the item, beside CheckBox1 in the same cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.WebControls.HiddenField
        Dim hidden As New System.Web.UI.WebControls.HiddenField()
        hidden.TemplateControl = Me
        hidden.ID = "HiddenFieldCommentId"
        Return hidden
    End Function

    ''' <summary>
    ''' Per-row literal with no text set here; Repeater1_ItemDataBound, attached to the repeater
    ''' below, runs for each item after this template is instantiated.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As System.Web.UI.WebControls.Literal
        Dim literal As New System.Web.UI.WebControls.Literal()
        literal.TemplateControl = Me
        literal.ID = "LiteralUserName"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As System.Web.UI.WebControls.Literal
        Dim literal As New System.Web.UI.WebControls.Literal()
        literal.TemplateControl = Me
        literal.ID = "LiteralIP"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As System.Web.UI.WebControls.Literal
        Dim literal As New System.Web.UI.WebControls.Literal()
        literal.TemplateControl = Me
        literal.ID = "LiteralReply"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As System.Web.UI.WebControls.Literal
        Dim literal As New System.Web.UI.WebControls.Literal()
        literal.TemplateControl = Me
        literal.ID = "LiteralVotes"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As System.Web.UI.WebControls.Literal
        Dim literal As New System.Web.UI.WebControls.Literal()
        literal.TemplateControl = Me
        literal.ID = "LiteralInputDate"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As System.Web.UI.WebControls.Literal
        Dim literal As New System.Web.UI.WebControls.Literal()
        literal.TemplateControl = Me
        literal.ID = "LiteralWonderful"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As System.Web.UI.WebControls.Literal
        Dim literal As New System.Web.UI.WebControls.Literal()
        literal.TemplateControl = Me
        literal.ID = "LiteralState"
        Return literal
    End Function

    ''' <summary>
    ''' This button has no Click handler; inside a Repeater its click bubbles up as ItemCommand, and
    ''' Repeater1_ItemCommand tells it apart by CommandName "Public".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As System.Web.UI.WebControls.LinkButton
        Dim button As New System.Web.UI.WebControls.LinkButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnStatePass"
        button.CommandName = "Public"
        button.Text = "审核"
        Return button
    End Function

    ''' <summary>
    ''' Bubbles to Repeater1_ItemCommand with CommandName "NotPublic", the per-row counterpart of
    ''' the toolbar's un-pass button.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As System.Web.UI.WebControls.LinkButton
        Dim button As New System.Web.UI.WebControls.LinkButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnStateFalse"
        button.CommandName = "NotPublic"
        button.Text = "反审核"
        Return button
    End Function

    ''' <summary>
    ''' Per-row link carrying only text here; its target is left unset by this builder.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As System.Web.UI.WebControls.HyperLink
        Dim link As New System.Web.UI.WebControls.HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkViewReply"
        link.Text = "查看回复"
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As System.Web.UI.WebControls.LinkButton
        Dim button As New System.Web.UI.WebControls.LinkButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDel"
        ' "Delete" reaches Repeater1_ItemCommand like the two state buttons; unlike them its label
        ' is a parsed child literal rather than the Text property.
        button.CommandName = "Delete"
        Dim parser As System.Web.UI.IParserAccessor = button
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除"))
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As System.Web.UI.WebControls.Literal
        Dim literal As New System.Web.UI.WebControls.Literal()
        literal.TemplateControl = Me
        literal.ID = "LiteralContent"
        Return literal
    End Function

    ''' <summary>
    ''' Builds one reply as two table rows: a visible summary row and a hidden detail row holding
    ''' LiteralContent.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' The checkbox cell spans both rows, so the second row has one cell fewer than the first.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            <tr>" & vbCrLf & "                <td align=""center"" style=""width: 30px;"" rowspan=""2"">" & vbCrLf & "                    "))
        Dim selectBox As System.Web.UI.WebControls.CheckBox = Me.__BuildControl__control4()
        parser.AddParsedSubObject(selectBox)
        Dim commentIdField As System.Web.UI.WebControls.HiddenField = Me.__BuildControl__control5()
        parser.AddParsedSubObject(commentIdField)
        ' The plus.gif image's onclick calls the client function toggleViewDetail on itself; no
        ' server round trip is involved in showing the detail row.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td style=""width: 80px;"">" & vbCrLf & "                    <img src=""../images/plus.gif"" onclick=""toggleViewDetail(this)"" alt=""显示/隐藏内容"" tag=""detail"" style=""cursor: pointer;"" />" & vbCrLf & "                    "))
        Dim userNameLiteral As System.Web.UI.WebControls.Literal = Me.__BuildControl__control6()
        parser.AddParsedSubObject(userNameLiteral)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td style=""width: 120px;"">" & vbCrLf & "                    "))
        Dim ipLiteral As System.Web.UI.WebControls.Literal = Me.__BuildControl__control7()
        parser.AddParsedSubObject(ipLiteral)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td style=""width: 50px;"" align=""center"">" & vbCrLf & "                    "))
        Dim replyLiteral As System.Web.UI.WebControls.Literal = Me.__BuildControl__control8()
        parser.AddParsedSubObject(replyLiteral)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>              " & vbCrLf & "                <td >" & vbCrLf & "                    "))
        Dim votesLiteral As System.Web.UI.WebControls.Literal = Me.__BuildControl__control9()
        parser.AddParsedSubObject(votesLiteral)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                  <td style=""width: 120px;"">" & vbCrLf & "                    "))
        Dim inputDateLiteral As System.Web.UI.WebControls.Literal = Me.__BuildControl__control10()
        parser.AddParsedSubObject(inputDateLiteral)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                 <td style=""width: 50px;"" align=""center"">" & vbCrLf & "                    "))
        Dim wonderfulLiteral As System.Web.UI.WebControls.Literal = Me.__BuildControl__control11()
        parser.AddParsedSubObject(wonderfulLiteral)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td style=""width: 100px;"" align=""center"">" & vbCrLf & "                    "))
        Dim stateLiteral As System.Web.UI.WebControls.Literal = Me.__BuildControl__control12()
        parser.AddParsedSubObject(stateLiteral)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td align=""center"" style=""width: 150px;"">" & vbCrLf & "                    "))
        Dim statePassButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control13()
        parser.AddParsedSubObject(statePassButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim stateFalseButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control14()
        parser.AddParsedSubObject(stateFalseButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim viewReplyLink As System.Web.UI.WebControls.HyperLink = Me.__BuildControl__control15()
        parser.AddParsedSubObject(viewReplyLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim delButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control16()
        parser.AddParsedSubObject(delButton)
        ' The first row has nine cells; removing the checkbox cell, which spans both rows, leaves
        ' eight, so colspan="8" makes the detail cell cover the full width.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr style=""display:none;"">" & vbCrLf & "                <td  colspan=""8"">" & vbCrLf & "                    "))
        Dim contentLiteral As System.Web.UI.WebControls.Literal = Me.__BuildControl__control17()
        parser.AddParsedSubObject(contentLiteral)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        "))
    End Sub

    ''' <summary>
    ''' Footer template closes the table that the item rows are written into.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control18(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </table>" & vbCrLf & "        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRepeater1() As System.Web.UI.WebControls.Repeater
        Dim repeater As New System.Web.UI.WebControls.Repeater()
        ' Stored in the base-class field Repeater1 so base code can bind data to it.
        Me.Repeater1 = repeater
        repeater.TemplateControl = Me
        ' Each template wraps a build method; the Repeater calls it once per header, per item and
        ' for the footer when it creates its items, so the item builders above run many times per
        ' page.
        repeater.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
        repeater.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
        repeater.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control18))
        repeater.ID = "Repeater1"
        ' Both handlers are attached once: ItemDataBound fills each item's literals and buttons,
        ' and ItemCommand receives the Public, NotPublic and Delete commands from the rows.
        RemoveHandler repeater.ItemDataBound, AddressOf Me.Repeater1_ItemDataBound
        AddHandler repeater.ItemDataBound, AddressOf Me.Repeater1_ItemDataBound
        RemoveHandler repeater.ItemCommand, AddressOf Me.Repeater1_ItemCommand
        AddHandler repeater.ItemCommand, AddressOf Me.Repeater1_ItemCommand
        Return repeater
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        ' The repeater is placed between a leading whitespace literal and a resource-based block
        ' that follows it in the "contentlist" placeholder.
        Dim repeater As System.Web.UI.WebControls.Repeater = Me.__BuildControlRepeater1()
        parser.AddParsedSubObject(repeater)
        ' Second chunk of cached markup, read from the same string resource as the header with its
        ' own offset and length.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(416322, 1427, True))
    End Sub

    ''' <summary>
    ''' The "pages" placeholder gets only whitespace here.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("  " & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_comment_commentreplylist_aspx)
        __ctrl.Title = ""
        ' The relative path resolves from ~/admin/Comment/ to ~/admin/list.master, which is the
        ' second entry in the dependency list.
        __ctrl.MasterPageFile = "../list.master"
        ' Culture is initialized before the content templates are registered and before any
        ' control is built.
        Me.InitializeCulture()
        ' Each name must match a ContentPlaceHolder ID in the master page; a template whose name
        ' has no match is not shown.
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("seahchbox", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        MyBase.AddContentTemplate("menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent5)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' With a master page, the page may hold only Content templates and whitespace at top
        ' level, so only newline literals are added here.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base setup runs first, then the resource pointer is set, and only then is the tree
        ' built, because the resource-based literals read through that pointer.
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        ' Dependencies are registered after the tree so the compiled page is invalidated when any
        ' of the four files changes.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Returns a fixed value, so every instance of this page type reports the same hash.
        Return -1730955404
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Passes the request straight to the base Page pipeline, which runs the page lifecycle and
        ' raises the handlers wired above.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
