' Builds the page that lists content surveys for administrators, on top of the contentlist base
' class. The page fills four placeholders of the list.master master page. They hold a breadcrumb,
' a toolbar (select-all checkbox, add link and bulk-delete button), a six-column grid of surveys,
' and a script block. The constructor fills shared fields once: the string resource and the file
' dependency list. FrameworkInitialize then points each instance at that resource, builds the
' control tree and registers the dependencies, so it relies on the constructor having run first.
' Column templates are instantiated once per grid row, their DataBinding handlers read the current
' row through Eval, and clicks and row events go to handlers on the base class.
Imports Tordevik.Web
Namespace Global.ASP
    ''' <summary>
    ''' Serves ~/admin/ContentSurvey/contentlist.aspx; IRequiresSessionState makes ASP.NET give the
    ''' request read/write session state before any base-class code runs.
    ''' </summary>
    Public Class admin_contentsurvey_contentlist_aspx
        Inherits Global.Tordevik.Web.Manage.ContentSurvey.contentlist
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Becomes True once the first instance has filled the two shared fields below; every later
        ''' instance skips that work and reuses the stored values.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Holds the string resource returned by ReadStringResource; FrameworkInitialize hands it
        ''' to each instance, and __RenderContent5 writes part of the page's script from it.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Wrapped form of the four paths listed in the constructor, so that a change to the page,
        ''' either master page or the footer control is tracked as a change to this page.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            ' Set before anything resolves a relative path; for example MasterPageFile
            ' "../list.master" resolves against this path to ~/admin/list.master.
            MyBase.AppRelativeVirtualPath = "~/admin/ContentSurvey/contentlist.aspx"
            ' Only the first construction in the application domain enters this block; the shared
            ' fields keep their values for all later requests.
            If Not admin_contentsurvey_contentlist_aspx.__initialized Then
                admin_contentsurvey_contentlist_aspx.__stringResource = MyBase.ReadStringResource()
                ' VB array bounds are upper indexes, so New String(3) gives the four slots 0 to 3
                ' that are filled below.
                Dim dependencies() As String = New String(3) {}
                dependencies(0) = "~/admin/ContentSurvey/contentlist.aspx"
                dependencies(1) = "~/admin/list.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                admin_contentsurvey_contentlist_aspx.__fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                ' The flag is set last, after both shared fields hold their values, so later
                ' instances never see it True with the fields unset.
                admin_contentsurvey_contentlist_aspx.__initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Gives typed access to the current request's profile by casting Context.Profile to
        ''' DefaultProfile.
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

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            ' Fills the "navigator" placeholder with a fixed breadcrumb (home > content survey
            ' management) inside the m_position div; it has no server controls.
            Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; 内容调查管理</div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlAddContentSurvey() As System.Web.UI.HtmlControls.HtmlAnchor
            ' Builds the link to contentadd.aspx for the toolbar; the base class field
            ' AddContentSurvey is pointed at it so base code can reach the instance.
            Dim anchor As System.Web.UI.HtmlControls.HtmlAnchor = New System.Web.UI.HtmlControls.HtmlAnchor()
            AddContentSurvey = anchor
            anchor.TemplateControl = Me
            anchor.ID = "AddContentSurvey"
            ' The anchor's HRef carries the current request URL as the return address.
            anchor.HRef = "contentadd.aspx?ReturnUrl=" & System.Web.HttpUtility.UrlEncode(Me.Request.Url.ToString())
            Dim parser As System.Web.UI.IParserAccessor = CType(anchor, System.Web.UI.IParserAccessor)
            ' The link text means "add survey".
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("新增调查"))
            Return anchor
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnDel() As System.Web.UI.WebControls.LinkButton
            ' Builds the bulk-delete button and stores it in the base class field btnDel.
            Dim button As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
            btnDel = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnDel"
            ' On cancel the browser's confirm returns false, which stops the postback, so
            ' btnDel_Click runs only after the user agrees.
            button.OnClientClick = "return confirm('确定要删除选中的调查吗')"
            Dim parser As System.Web.UI.IParserAccessor = CType(button, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除调查"))
            ' Removing before adding leaves exactly one subscription of btnDel_Click on the
            ' button's Click event.
            RemoveHandler button.Click, AddressOf MyBase.btnDel_Click
            AddHandler button.Click, AddressOf MyBase.btnDel_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent3(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            ' The select-all checkbox calls checkFan, which the script written by __RenderContent5
            ' defines, passing the checkbox itself.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "     <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label>┊"))
            ' Children render in the order they are added: checkbox and label, add link,
            ' separator, delete button.
            Dim addAnchor As System.Web.UI.HtmlControls.HtmlAnchor = Me.__BuildControlAddContentSurvey()
            parser.AddParsedSubObject(addAnchor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("┊"))
            Dim deleteButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControlbtnDel()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As System.Web.UI.WebControls.CheckBox
            ' Each grid row gets its own CheckBox1; the row acts as naming container, so the same
            ' ID is unique per row and base code can find it with FindControl on a row.
            Dim checkBox As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
            checkBox.TemplateControl = Me
            checkBox.ApplyStyleSheetSkin(Me)
            checkBox.ID = "CheckBox1"
            Return checkBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control4(ByVal __ctrl As System.Web.UI.Control)
            ' Item template of the selection column; the grid calls it once for each data row,
            ' producing one checkbox per row.
            Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim checkBox As System.Web.UI.WebControls.CheckBox = Me.__BuildControl__control5()
            parser.AddParsedSubObject(checkBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control6(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            ' Keeps the selection column narrow at 30 pixels.
            __ctrl.Width = New System.Web.UI.WebControls.Unit(30.0R, System.Web.UI.WebControls.UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control7(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            __ctrl.CssClass = "head"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.TemplateField
            Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
            ' The extract-values method is Nothing, so this template binds one way only and gives
            ' back no values on update.
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control4), Nothing)
            field.HeaderText = "选择"
            Me.__BuildControl__control6(field.ItemStyle)
            Me.__BuildControl__control7(field.HeaderStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control10() As System.Web.UI.WebControls.Label
            ' Builds the label that shows the survey name in each row and also serves as the
            ' target of the drop-down menu.
            Dim nameLabel As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            nameLabel.TemplateControl = Me
            nameLabel.ApplyStyleSheetSkin(Me)
            nameLabel.ID = "labelSurveryName"
            nameLabel.CssClass = "ContextMenuLabel"
            ' The label's text is filled only when the row is data-bound, through
            ' __DataBinding__control10.
            AddHandler nameLabel.DataBinding, AddressOf Me.__DataBinding__control10
            Return nameLabel
        End Function

        Public Sub __DataBinding__control10(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.WebControls.Label = CType(sender, System.Web.UI.WebControls.Label)
            Dim container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
            ' Me.Eval reads SurveyName from the data item currently being bound, that is the grid
            ' row; Convert.ToString turns a DBNull or Nothing into an empty string.
            target.Text = System.Convert.ToString(Me.Eval("SurveyName"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control11() As Global.AjaxControlToolkit.DropDownExtender
            ' The AjaxControlToolkit DropDownExtender attaches DropPanel to the name label as a
            ' drop-down menu; both IDs are server IDs, and the label, extender and panel are added
            ' to the same cell so the IDs are looked up side by side.
            Dim extender As Global.AjaxControlToolkit.DropDownExtender = New Global.AjaxControlToolkit.DropDownExtender()
            extender.TemplateControl = Me
            extender.ApplyStyleSheetSkin(Me)
            extender.ID = "DDE"
            extender.TargetControlID = "labelSurveryName"
            extender.DropDownControlID = "DropPanel"
            Return extender
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control13() As System.Web.UI.WebControls.LinkButton
            ' The view link raises the command "ViewItem", which bubbles up to the grid as a
            ' RowCommand and reaches contentSurveyList_RowCommand.
            Dim viewLink As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
            viewLink.ApplyStyleSheetSkin(Me)
            viewLink.ID = "LinkView"
            viewLink.CommandName = "ViewItem"
            ' The class is set as a raw attribute through IAttributeAccessor rather than through
            ' CssClass.
            CType(viewLink, System.Web.UI.IAttributeAccessor).SetAttribute("class", "ContextMenuItem")
            Dim parser As System.Web.UI.IParserAccessor = CType(viewLink, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("查看选项"))
            Return viewLink
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control12() As System.Web.UI.WebControls.Panel
            ' Builds the drop-down panel for each row; it holds only the view link.
            Dim dropPanel As System.Web.UI.WebControls.Panel = New System.Web.UI.WebControls.Panel()
            dropPanel.TemplateControl = Me
            dropPanel.ApplyStyleSheetSkin(Me)
            dropPanel.ID = "DropPanel"
            dropPanel.CssClass = "ContextMenuPanel"
            ' The panel starts hidden with both display and visibility, so it shows only when the
            ' extender opens it.
            CType(dropPanel, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "display: none;" & vbCrLf & "                        text-align: left; visibility: hidden;")
            Dim parser As System.Web.UI.IParserAccessor = CType(dropPanel, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim viewLink As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control13()
            parser.AddParsedSubObject(viewLink)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Return dropPanel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control9(ByVal __ctrl As System.Web.UI.Control)
            ' Item template of the name column: label, then extender, then panel, all as siblings
            ' in one cell.
            Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim nameLabel As System.Web.UI.WebControls.Label = Me.__BuildControl__control10()
            parser.AddParsedSubObject(nameLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim extender As Global.AjaxControlToolkit.DropDownExtender = Me.__BuildControl__control11()
            parser.AddParsedSubObject(extender)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim dropPanel As System.Web.UI.WebControls.Panel = Me.__BuildControl__control12()
            parser.AddParsedSubObject(dropPanel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control14(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control15(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            __ctrl.CssClass = "head"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control8() As System.Web.UI.WebControls.TemplateField
            Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control9), Nothing)
            ' The header means "survey name"; cells are centered and the header uses the head CSS
            ' class.
            field.HeaderText = "调查名称"
            Me.__BuildControl__control14(field.ItemStyle)
            Me.__BuildControl__control15(field.HeaderStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control16() As System.Web.UI.WebControls.BoundField
            ' A plain bound column: MaxElectionCount is shown as the data source gives it, in an
            ' 80-pixel centered cell.
            Dim field As System.Web.UI.WebControls.BoundField = New System.Web.UI.WebControls.BoundField()
            field.HeaderStyle.CssClass = "head"
            field.DataField = "MaxElectionCount"
            field.ItemStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            field.ItemStyle.Width = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
            field.HeaderText = "最多可选项"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control19() As System.Web.UI.DataBoundLiteralControl
            ' The two arguments mean two static strings and one data-bound string; rendering
            ' interleaves them as static 0, bound 0, static 1.
            Dim literal As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    ")
            literal.SetStaticString(1, vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control19
            Return literal
        End Function

        Public Sub __DataBind__control19(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
            ' Shows AllowMultiElection as 是 (yes) or 否 (no): a value whose text is "True" gives 是
            ' and "False" gives 否. Boolean.Parse throws FormatException for any other text,
            ' including the empty string that a DBNull yields, and ToString on Nothing throws
            ' NullReferenceException.
            target.SetDataBoundString(0, System.Convert.ToString(If(Boolean.Parse(Me.Eval("AllowMultiElection").ToString()), "是", "否"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control18(ByVal __ctrl As System.Web.UI.Control)
            ' Item template of the multi-select column; it holds only the yes/no literal built
            ' above.
            Dim literal As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control19()
            Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control20(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            __ctrl.Width = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control21(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            __ctrl.CssClass = "head"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control17() As System.Web.UI.WebControls.TemplateField
            Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control18), Nothing)
            ' The header means "allow multiple selection"; cells are 80 pixels wide.
            field.HeaderText = "是否允许多选"
            Me.__BuildControl__control20(field.ItemStyle)
            Me.__BuildControl__control21(field.HeaderStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control24() As System.Web.UI.DataBoundLiteralControl
            Dim literal As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    ")
            literal.SetStaticString(1, vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control24
            Return literal
        End Function

        Public Sub __DataBind__control24(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
            ' Same yes/no rendering as the multi-select column, read from IsEnable; the same parse
            ' rules and exceptions apply.
            target.SetDataBoundString(0, System.Convert.ToString(If(Boolean.Parse(Me.Eval("IsEnable").ToString()), "是", "否"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control23(ByVal __ctrl As System.Web.UI.Control)
            Dim literal As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control24()
            Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control25(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            ' The enabled column is 50 pixels wide and centered.
            __ctrl.Width = New System.Web.UI.WebControls.Unit(50.0R, System.Web.UI.WebControls.UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control26(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            __ctrl.CssClass = "head"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control22() As System.Web.UI.WebControls.TemplateField
            Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control23), Nothing)
            field.HeaderText = "是否启用"
            Me.__BuildControl__control25(field.ItemStyle)
            Me.__BuildControl__control26(field.HeaderStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control29() As System.Web.UI.DataBoundLiteralControl
            Dim literal As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            ' The two static strings wrap the bound value in a showHtml call; for a SurveyID of 42
            ' the cell starts with <a href="javascript:showHtml('42')"> followed by the link text
            ' and a non-breaking space.
            literal.SetStaticString(0, vbCrLf & "                    <a href=""javascript:showHtml('")
            literal.SetStaticString(1, "')"">调用代码</a>&nbsp;" & vbCrLf & "                    ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control29
            Return literal
        End Function

        Public Sub __DataBind__control29(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
            ' SurveyID is converted with the current culture and placed between the two static
            ' strings of the literal.
            target.SetDataBoundString(0, System.Convert.ToString(Me.Eval("SurveyID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control30() As System.Web.UI.WebControls.LinkButton
            ' Builds the edit link; its "EditItem" command reaches contentSurveyList_RowCommand as
            ' a RowCommand.
            Dim editLink As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
            editLink.TemplateControl = Me
            editLink.ApplyStyleSheetSkin(Me)
            editLink.ID = "LinkEdit"
            editLink.CommandName = "EditItem"
            Dim parser As System.Web.UI.IParserAccessor = CType(editLink, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("修改"))
            Return editLink
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control31() As System.Web.UI.WebControls.LinkButton
            ' Builds the per-row delete link; its "DeleteItem" command also goes to
            ' contentSurveyList_RowCommand.
            Dim deleteLink As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
            deleteLink.TemplateControl = Me
            deleteLink.ApplyStyleSheetSkin(Me)
            deleteLink.ID = "LinkDelete"
            deleteLink.CommandName = "DeleteItem"
            ' Cancelling the confirm returns false and stops the postback, so no DeleteItem
            ' command is raised.
            deleteLink.OnClientClick = "return window.confirm('确定要该调查吗');"
            Dim parser As System.Web.UI.IParserAccessor = CType(deleteLink, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除"))
            Return deleteLink
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control28(ByVal __ctrl As System.Web.UI.Control)
            ' The action cell renders the call-code link, then the edit link, then the delete
            ' link.
            Dim literal As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control29()
            Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(literal)
            Dim editLink As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control30()
            parser.AddParsedSubObject(editLink)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim deleteLink As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control31()
            parser.AddParsedSubObject(deleteLink)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control32(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            __ctrl.CssClass = "head"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control33(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
            ' The empty CssClass leaves item cells without a class; the column is 180 pixels wide
            ' and centered.
            __ctrl.CssClass = ""
            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            __ctrl.Width = New System.Web.UI.WebControls.Unit(180.0R, System.Web.UI.WebControls.UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control27() As System.Web.UI.WebControls.TemplateField
            Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control28), Nothing)
            ' The header means "actions"; the header style is set before the item style, and the
            ' two are independent.
            field.HeaderText = "操作"
            Me.__BuildControl__control32(field.HeaderStyle)
            Me.__BuildControl__control33(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
            ' Columns are added in display order, so their indexes are 0 select, 1 name, 2 max
            ' count, 3 multi-select, 4 enabled, 5 actions; reordering these calls shifts every
            ' index that other code may use.
            Dim selectField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control3()
            __ctrl.Add(selectField)
            Dim nameField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control8()
            __ctrl.Add(nameField)
            Dim maxCountField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control16()
            __ctrl.Add(maxCountField)
            Dim multiField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control17()
            __ctrl.Add(multiField)
            Dim enabledField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control22()
            __ctrl.Add(enabledField)
            Dim actionField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control27()
            __ctrl.Add(actionField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlcontentSurveyList() As Global.Tordevik.Control.GridView
            ' Builds the survey grid and stores it in the base class field contentSurveyList,
            ' which __RenderContent5 reads later for its client ID.
            Dim grid As Global.Tordevik.Control.GridView = New Global.Tordevik.Control.GridView()
            contentSurveyList = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "contentSurveyList"
            ' With auto-generation off, the grid shows only the six columns added by
            ' __BuildControl__control2.
            grid.AutoGenerateColumns = False
            Dim keyNames() As String = New String(0) {}
            keyNames(0) = "SurveyId"
            ' The grid keeps each row's SurveyId in its DataKeys, so row handlers can read the key
            ' back on postback without a hidden column.
            grid.DataKeyNames = keyNames
            grid.CssClass = "tab"
            grid.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
            Me.__BuildControl__control2(grid.Columns)
            ' Each handler is removed before it is added, so each of RowCommand and RowDataBound
            ' has exactly one subscription to its base-class handler.
            RemoveHandler grid.RowCommand, AddressOf MyBase.contentSurveyList_RowCommand
            AddHandler grid.RowCommand, AddressOf MyBase.contentSurveyList_RowCommand
            RemoveHandler grid.RowDataBound, AddressOf MyBase.contentSurveyList_RowDataBound
            AddHandler grid.RowDataBound, AddressOf MyBase.contentSurveyList_RowDataBound
            Return grid
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent4(ByVal __ctrl As System.Web.UI.Control)
            ' Fills the "contentlist" placeholder with the grid, surrounded by whitespace
            ' literals.
            Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim grid As Global.Tordevik.Control.GridView = Me.__BuildControlcontentSurveyList()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent5(ByVal __ctrl As System.Web.UI.Control)
            ' The "pages" placeholder has no child controls; it renders through __RenderContent5
            ' instead.
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent5))
        End Sub

        Private Sub __RenderContent5(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            ' Writes the start of the script block that defines checkFan; the opening $get(" call
            ' is completed by the grid's client ID written next.
            __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "        function checkFan(obj) {" & vbCrLf & "            var table = $get(""")
            ' The client ID is read at render time, once the grid sits inside the master page's
            ' naming containers, so the script finds the table under the ID it is rendered with.
            __w.Write(contentSurveyList.ClientID)
            ' Writes the rest of the script block as a UTF-8 slice of the shared string resource,
            ' given by offset and length.
            MyBase.WriteUTF8ResourceString(__w, 572896, 297, False)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As admin_contentsurvey_contentlist_aspx)
            ' The master page path is relative to AppRelativeVirtualPath and is set while the tree
            ' is built, before the master page is applied.
            __ctrl.MasterPageFile = "../list.master"
            __ctrl.Title = "无标题页"
            ' Culture is set up before the content templates are registered and before any control
            ' is bound.
            Me.InitializeCulture()
            ' Each key must match a ContentPlaceHolder ID in the master page; the templates run
            ' only when the master instantiates those placeholders, not here.
            MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            MyBase.AddContentTemplate("menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent3)))
            MyBase.AddContentTemplate("contentlist", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent4)))
            MyBase.AddContentTemplate("pages", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent5)))
            ' Only whitespace literals sit outside the content regions, and they are added
            ' directly to the page.
            Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            ' Base initialisation runs first; the string resource pointer is then set before the
            ' tree is built, so any render method in the tree can read from it.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(admin_contentsurvey_contentlist_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            ' Dependencies are attached after the tree is built, using the list the first
            ' constructor prepared.
            MyBase.AddWrappedFileDependencies(admin_contentsurvey_contentlist_aspx.__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed value that identifies this page type to ASP.NET's view state
            ' handling.
            Return -63663820
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Hands the request straight to the base page's processing pipeline.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
