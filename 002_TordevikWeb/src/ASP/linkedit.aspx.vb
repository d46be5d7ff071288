' Builds the admin page for editing a friend link on top of the linkedit base class, using the
' same shared resource and dependency setup as the category-add page. The "navigator" placeholder
' gets a breadcrumb ending in the empty showClassName span. The "content" placeholder is built as
' a flat list of 13 controls, and __RenderContent2 renders them, writing markup between them and
' fetching each one by its index, 0 to 12. Build order in __BuildControlContent2 and the indexes
' in __RenderContent2 must therefore change together. The rendered script reacts to clicks on the
' link-type radio items by hiding the logo row when the value is 0.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Tordevik.Web.Manage.FriendLink

Namespace Global.ASP
Public Class admin_link_linkedit_aspx
    Inherits linkedit
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Set only after the string resource and dependencies are stored, so later instances skip
    ''' reading them.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Holds the four wrapped paths listed in the constructor, attached to every instance in
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Per-instance, so it is set outside the shared-initialization guard.
        MyBase.AppRelativeVirtualPath = "~/admin/Link/linkedit.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' Four slots, indexes 0 to 3. The bound must grow with the list.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Link/linkedit.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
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
    Private Function __BuildControlshowClassName() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        showClassName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "showClassName"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Breadcrumb: Home > friend-link management (links to classlist.aspx) > edit friend link
        ' >, followed by the span.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt; <a href=""classlist.aspx"">" & vbCrLf & "        友情链接管理</a> &gt; 修改友情链接 &gt; "))
        Dim classNameSpan As HtmlGenericControl = __BuildControlshowClassName()
        parser.AddParsedSubObject(classNameSpan)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Dim item As New ListItem()
        item.Text = "文字链接"
        item.Value = "0"
        item.Selected = True
        CType(item, IAttributeAccessor).SetAttribute("onclick", "selectedLinkType(this)")
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Dim item As New ListItem()
        item.Text = "图片链接"
        item.Value = "1"
        CType(item, IAttributeAccessor).SetAttribute("onclick", "selectedLinkType(this)")
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        Dim textItem As ListItem = __BuildControl__control3()
        __ctrl.Add(textItem)
        Dim imageItem As ListItem = __BuildControl__control4()
        __ctrl.Add(imageItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControllinkType() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        linkType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "linkType"
        ctrl.RepeatColumns = 2
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSiteName() As TextBox
        Dim ctrl As New TextBox()
        txtSiteName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' Rendered as index 1, in the "link name" row.
        ctrl.ID = "txtSiteName"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhiddenLinkId() As HiddenField
        ' Rendered at index 2, right after the name box in the same cell. It has no skin or width
        ' because a hidden field has no visual presentation.
        Dim ctrl As New HiddenField()
        hiddenLinkId = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hiddenLinkId"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSiteUrl() As TextBox
        Dim ctrl As New TextBox()
        txtSiteUrl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSiteUrl"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        ctrl.Text = "http://"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSiteUrlTip() As HtmlGenericControl
        ' Empty tip span beside the URL box, rendered at index 4.
        Dim ctrl As New HtmlGenericControl("span")
        txtSiteUrlTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtSiteUrlTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "链接地址不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control6()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer2"
        ctrl.Width = New Unit(150.0, UnitType.Pixel)
        ctrl.ContainerId = "sumMenu"
        ' Nullable is false on both validator containers in this form.
        ctrl.Nullable = False
        ctrl.ControlToValidate = "txtSiteUrl"
        __BuildControl__control5(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As HtmlTableCell
        ' Label cell reading "link image", styled like the other label cells with class textright
        ' and a width of 100px.
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "textright")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 100px")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    链接图片" & vbCrLf & "                "))
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtLogoUrl() As TextBox
        Dim ctrl As New TextBox()
        txtLogoUrl = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtLogoUrl"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        ctrl.Text = ""
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim logoUrlBox As TextBox = __BuildControltxtLogoUrl()
        parser.AddParsedSubObject(logoUrlBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControl__control8()
        __ctrl.Add(labelCell)
        Dim inputCell As HtmlTableCell = __BuildControl__control9()
        __ctrl.Add(inputCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControllogoTR() As HtmlTableRow
        Dim row As New HtmlTableRow()
        logoTR = row
        row.TemplateControl = Me
        ' Hidden on first render, matching the default "text link" selection.
        CType(row, IAttributeAccessor).SetAttribute("style", "display: none")
        row.ID = "logoTR"
        __BuildControl__control7(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrder() As TextBox
        Dim ctrl As New TextBox()
        txtShowOrder = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtShowOrder"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        ' Display order starts at "0".
        ctrl.Text = "0"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrderTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        ' Tip span for the order box, rendered at index 8.
        txtShowOrderTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtShowOrderTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As Tordevik.Control.Validator.InputNumberClientValidator
        ' Message means "display order should be a number".
        Dim validator As New Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "显示顺序应为数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control11()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer4() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer4 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer4"
        ctrl.Width = New Unit(150.0, UnitType.Pixel)
        ctrl.ContainerId = "sumMenu"
        ctrl.Nullable = False
        ' Description text means "the larger the number, the later the item".
        ctrl.Description = "数字越大越靠后。"
        ' Validates txtShowOrder by ID and reports into sumMenu, the same summary as the URL
        ' validator.
        ctrl.ControlToValidate = "txtShowOrder"
        __BuildControl__control10(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ' Only the submit button has client validation turned on. The return button below has it
        ' off.
        ctrl.EnableClientValidate = True
        ctrl.Text = "提 交"
        ' The remove-then-add pair leaves a single Click subscription to btnSave_Click1.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnSave_Click1
        AddHandler ctrl.Click, AddressOf MyBase.btnSave_Click1
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnReturn() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        btnReturn = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnReturn"
        ctrl.EnableClientValidate = False
        ctrl.Text = "返 回"
        ' Same single-subscription pattern for btnReturn_Click.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnReturn_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnReturn_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsumMenu() As Tordevik.Control.Validator.ValidatorSummary
        ' Summary rendered last, at index 12. Both validator containers name it through
        ' ContainerId.
        Dim ctrl As New Tordevik.Control.Validator.ValidatorSummary()
        sumMenu = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "sumMenu"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        ' Adds children in index order 0 to 12: link type, name, hidden ID, URL, URL tip, URL
        ' validator, logo row, order, order tip, order validator, save, return, summary.
        Dim linkTypeList As RadioButtonList = __BuildControllinkType()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(linkTypeList)
        Dim siteNameBox As TextBox = __BuildControltxtSiteName()
        parser.AddParsedSubObject(siteNameBox)
        Dim linkIdField As HiddenField = __BuildControlhiddenLinkId()
        parser.AddParsedSubObject(linkIdField)
        Dim siteUrlBox As TextBox = __BuildControltxtSiteUrl()
        parser.AddParsedSubObject(siteUrlBox)
        Dim siteUrlTip As HtmlGenericControl = __BuildControltxtSiteUrlTip()
        parser.AddParsedSubObject(siteUrlTip)
        Dim siteUrlValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
        parser.AddParsedSubObject(siteUrlValidator)
        Dim logoRow As HtmlTableRow = __BuildControllogoTR()
        parser.AddParsedSubObject(logoRow)
        Dim showOrderBox As TextBox = __BuildControltxtShowOrder()
        parser.AddParsedSubObject(showOrderBox)
        Dim showOrderTip As HtmlGenericControl = __BuildControltxtShowOrderTip()
        parser.AddParsedSubObject(showOrderTip)
        Dim showOrderValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer4()
        parser.AddParsedSubObject(showOrderValidator)
        Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        Dim returnButton As Tordevik.Control.Button = __BuildControlbtnReturn()
        parser.AddParsedSubObject(returnButton)
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumMenu()
        parser.AddParsedSubObject(summary)
        ' From here the container renders through __RenderContent2 instead of rendering its
        ' children in sequence. Any child added above must also be rendered there by index.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' Writes the selectedLinkType script before the form. The if branch hides the element
        ' found by logoTR's ClientID when the clicked value equals 0.
        __w.Write(vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "    function selectedLinkType(obj)" & vbCrLf & "    {" & vbCrLf & "        if(obj.value == 0)" & vbCrLf & "        {" & vbCrLf & "            $get(""")
        __w.Write(logoTR.ClientID)
        __w.Write(""").style.display = ""none"";" & vbCrLf & "        }" & vbCrLf & "        else" & vbCrLf & "        {" & vbCrLf & "            $get(""")
        ' The ClientID is written a second time for the else branch. The rest of that branch and
        ' the opening form markup come from the string resource.
        __w.Write(logoTR.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 160877, 364, False)
        ' Index 0 is the linkType radio list, which sits in the markup taken from the resource.
        parameterContainer.Controls(0).RenderControl(__w)
        ' "Link name" row: index 1 (name box), then index 2 (hidden link ID) in the same cell.
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100"">" & vbCrLf & "                    链接名称" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        ' "Link address" row: URL box at index 3, tip at 4 and validator container at 5.
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    链接地址" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            ")
        ' Index 6 is logoTR, a full table row. It writes its own tr element between the address
        ' row and the order row.
        parameterContainer.Controls(6).RenderControl(__w)
        ' "Display order" row: order box at index 7, tip at 8 and validator at 9.
        __w.Write(vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    显示顺序" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(9).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        ' Save (index 10) and return (index 11) buttons inside the submitWrap div.
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(11).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        ' Index 12, the validator summary, goes after the form's closing div.
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_link_linkedit_aspx)
        ' Relative to ~/admin/Link, this resolves to ~/admin/form.master, which matches
        ' dependencies(1).
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        ' Placeholder keys must match the master page's ContentPlaceHolder IDs.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must precede __BuildControlTree, because __RenderContent2 writes markup from this
        ' resource.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Constant value shared by all instances of this page type.
        Return -585184206
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
