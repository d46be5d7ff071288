' Builds the user-log admin page's control tree on top of the userlog base class and fills five
' content regions of the list master page: a breadcrumb, a search bar, a select-all and
' bulk-delete menu, the log grid and a pager. The constructor reads the page's string resource and
' file dependencies into shared fields once per type. FrameworkInitialize then uses those fields
' on every instance before it builds the tree. Each builder creates a control, stores it in the
' inherited field of the same name when one exists, sets its properties and wires its events to
' handlers in the base class. The grid's region renders through a custom delegate, which also
' writes the select-all script keyed to the grid's client ID.
Imports Tordevik.Web
Namespace Global.ASP

Public Class admin_log_userlog_aspx
    Inherits Tordevik.Web.Manage.Log.userlog
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by all instances; it becomes True once the first constructor has filled the two
    ''' cached fields below, so later instances skip reading them again.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Opaque handle to the page's string resource, read once and passed to
    ''' SetStringResourcePointer in FrameworkInitialize.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Wrapped list of the files this page depends on; FrameworkInitialize registers it on every
    ''' instance, not only the first.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        ' Set outside the shared check so every instance knows its own virtual path; relative
        ' paths such as the master page's are resolved against it.
        Me.AppRelativeVirtualPath = "~/admin/Log/userlog.aspx"
        ' Only the first instance created in the application domain runs this block; every later
        ' request reuses the shared values it stores.
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' VB array bounds are inclusive, so (3) gives four slots, indexes 0 to 3; adding a
            ' dependency means raising this bound as well.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Log/userlog.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' The list covers the page itself, both master pages and the footer user control, so
            ' each file that shapes this page's output is tracked.
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            ' Set only after both cached fields are filled, so a later instance never sees the
            ' flag without the data.
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException if the configured profile is not a DefaultProfile.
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
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Breadcrumb text meaning "Home > User log management"; the entity &gt; is already escaped
        ' because LiteralControl writes its text without encoding.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt;用户日志管理" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
        Dim item As New System.Web.UI.WebControls.ListItem()
        ' The Values "0", "1" and "2" are what the server reads back from the posted selection,
        ' and the Texts are labels for user name, log title and log content.
        item.Value = "0"
        item.Text = "用户名"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As System.Web.UI.WebControls.ListItem
        Dim item As New System.Web.UI.WebControls.ListItem()
        item.Value = "1"
        item.Text = "日志标题"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As System.Web.UI.WebControls.ListItem
        Dim item As New System.Web.UI.WebControls.ListItem()
        item.Value = "2"
        item.Text = "日志内容"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
        ' Add order sets the on-screen order. With no item marked selected, the first item ("0",
        ' user name) is the default search field.
        Dim userNameItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control3()
        __ctrl.Add(userNameItem)
        Dim titleItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control4()
        __ctrl.Add(titleItem)
        Dim contentItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control5()
        __ctrl.Add(contentItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControldrpSearchType() As System.Web.UI.WebControls.DropDownList
        Dim ctrl As New System.Web.UI.WebControls.DropDownList()
        ' The inherited field is assigned before configuration, so base-class code works with the
        ' same instance that goes into the tree.
        drpSearchType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpSearchType"
        Me.__BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtKey() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtKey = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtKey"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnSearch() As System.Web.UI.WebControls.Button
        Dim ctrl As New System.Web.UI.WebControls.Button()
        btnSearch = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSearch"
        ' Caption means "Search"; the "submit" class comes from the site stylesheet.
        ctrl.Text = "查询"
        ctrl.CssClass = "submit"
        ' Removing before adding leaves exactly one Click subscription to the base handler, even
        ' if one were already attached.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnSearch_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnSearch_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Opens the search markup. The closing literal at the end shuts both divs, so the
        ' drop-down, key box and button land inside the content div in that order.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div class=""m_contentSearch"">" & vbCrLf & "        <div class=""subject"">" & vbCrLf & "            <a href=""#"" class=""searchBtnFoldUp""></a>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""content"">" & vbCrLf & "            "))
        Dim searchType As System.Web.UI.WebControls.DropDownList = Me.__BuildControldrpSearchType()
        parser.AddParsedSubObject(searchType)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            &nbsp;" & vbCrLf & "            "))
        Dim keyBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtKey()
        parser.AddParsedSubObject(keyBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim searchButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnSearch()
        parser.AddParsedSubObject(searchButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnDelete() As System.Web.UI.WebControls.LinkButton
        Dim ctrl As New System.Web.UI.WebControls.LinkButton()
        btnDelete = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnDelete"
        ' The prompt asks whether to delete; returning false from confirm cancels the postback, so
        ' btnDelete_Click runs only after the user agrees.
        ctrl.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除"))
        RemoveHandler ctrl.Click, AddressOf MyBase.btnDelete_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnDelete_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent3(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Plain HTML checkbox rather than a server control; its onclick calls checkFan, which
        ' __RenderContent4 writes, to copy its state to every checkbox in the grid. The label
        ' reads "Select all".
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "     <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label> ┊" & vbCrLf & "    "))
        Dim deleteButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControlbtnDelete()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control9() As System.Web.UI.WebControls.CheckBox
        Dim ctrl As New System.Web.UI.WebControls.CheckBox()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' No field is assigned, so server code can reach each row's box only by this ID within
        ' that row. Each grid row builds its own copy, and the row acts as naming container, so
        ' the repeated ID does not clash.
        ctrl.ID = "CheckBox1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control8(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim checkBox As System.Web.UI.WebControls.CheckBox = Me.__BuildControl__control9()
        parser.AddParsedSubObject(checkBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control10(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        ' Keeps the select column narrow: 30 pixels wide, contents centered.
        __ctrl.Width = New System.Web.UI.WebControls.Unit(30.0R, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control7() As System.Web.UI.WebControls.TemplateField
        Dim field As New System.Web.UI.WebControls.TemplateField()
        ' The builder gets no extraction method, so the template is instantiated once per row but
        ' supports no two-way binding.
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control8), Nothing)
        field.HeaderText = "选择"
        Me.__BuildControl__control10(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control13() As System.Web.UI.WebControls.Literal
        Dim ctrl As New System.Web.UI.WebControls.Literal()
        ctrl.TemplateControl = Me
        ' No binding expression is attached, so this literal's text has to come from server code,
        ' for example a RowDataBound handler that finds it by ID.
        ctrl.ID = "literalTitle"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control12(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim titleLiteral As System.Web.UI.WebControls.Literal = Me.__BuildControl__control13()
        parser.AddParsedSubObject(titleLiteral)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control11() As System.Web.UI.WebControls.TemplateField
        Dim field As New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control12), Nothing)
        field.HeaderText = "日志标题"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control14() As System.Web.UI.WebControls.BoundField
        Dim field As New System.Web.UI.WebControls.BoundField()
        ' Reads the UserName column of each bound record; the header means "operator".
        field.DataField = "UserName"
        field.HeaderText = "操作者"
        field.SortExpression = "UserName"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control17() As System.Web.UI.WebControls.Literal
        Dim ctrl As New System.Web.UI.WebControls.Literal()
        ctrl.TemplateControl = Me
        ' Empty per-row literal for the column headed "operation location"; like literalTitle, it
        ' is filled only by server code that finds it by ID.
        ctrl.ID = "literalIsManage"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control16(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim manageLiteral As System.Web.UI.WebControls.Literal = Me.__BuildControl__control17()
        parser.AddParsedSubObject(manageLiteral)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control18(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        ' The location, result and action columns share this 80-pixel centered style through
        ' separate builder methods, so a width change must be made in each one.
        __ctrl.Width = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control15() As System.Web.UI.WebControls.TemplateField
        Dim field As New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control16), Nothing)
        field.HeaderText = "操作位置"
        Me.__BuildControl__control18(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control21() As System.Web.UI.WebControls.Literal
        Dim ctrl As New System.Web.UI.WebControls.Literal()
        ctrl.TemplateControl = Me
        ' Per-row literal for the "operation result" column, also left empty here.
        ctrl.ID = "literalResult"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control20(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                     "))
        Dim resultLiteral As System.Web.UI.WebControls.Literal = Me.__BuildControl__control21()
        parser.AddParsedSubObject(resultLiteral)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control22(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.Width = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control19() As System.Web.UI.WebControls.TemplateField
        Dim field As New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control20), Nothing)
        field.HeaderText = "操作结果"
        Me.__BuildControl__control22(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control23() As System.Web.UI.WebControls.BoundField
        Dim field As New System.Web.UI.WebControls.BoundField()
        field.DataField = "LogDate"
        field.HeaderText = "日志时间"
        ' HH is the 24-hour clock, so an entry at 2:05 PM shows as 14:05 and seconds are dropped.
        ' The pattern applies only if LogDate arrives as a date value; a string value is shown as
        ' it is.
        field.DataFormatString = "{0:yyyy-MM-dd HH:mm}"
        field.SortExpression = "LogDate"
        field.ItemStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        ' The 120-pixel width fits the 16-character "yyyy-MM-dd HH:mm" text on one line.
        field.ItemStyle.Width = New System.Web.UI.WebControls.Unit(120.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control26() As System.Web.UI.WebControls.HyperLink
        Dim ctrl As New System.Web.UI.WebControls.HyperLink()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' The link text means "View". NavigateUrl is not set here, so any target must be assigned
        ' per row by server code.
        ctrl.ID = "hyperLinkView"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("查看"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control27() As System.Web.UI.WebControls.LinkButton
        Dim ctrl As New System.Web.UI.WebControls.LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnDel"
        ' A click raises the grid's RowCommand with this CommandName; a handler tells this button
        ' apart from others by the name "DelItem". Renaming it here requires the same change
        ' wherever the name is compared.
        ctrl.CommandName = "DelItem"
        ' Same confirmation as the bulk delete: cancelling it stops the postback, so no RowCommand
        ' is raised.
        ctrl.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control25(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim viewLink As System.Web.UI.WebControls.HyperLink = Me.__BuildControl__control26()
        parser.AddParsedSubObject(viewLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control27()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control28(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.Width = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control24() As System.Web.UI.WebControls.TemplateField
        Dim field As New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control25), Nothing)
        field.HeaderText = "操作"
        Me.__BuildControl__control28(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control6(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
        ' Add order fixes the column order from left to right: select, title, operator, location,
        ' result, time, actions.
        Dim selectField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control7()
        __ctrl.Add(selectField)
        Dim titleField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control11()
        __ctrl.Add(titleField)
        Dim userNameField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control14()
        __ctrl.Add(userNameField)
        Dim manageField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control15()
        __ctrl.Add(manageField)
        Dim resultField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control19()
        __ctrl.Add(resultField)
        Dim dateField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control23()
        __ctrl.Add(dateField)
        Dim actionField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control24()
        __ctrl.Add(actionField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlgrdUserLog() As Tordevik.Control.GridView
        Dim ctrl As New Tordevik.Control.GridView()
        grdUserLog = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grdUserLog"
        ' Only the columns declared below appear; without this setting the grid would also add one
        ' column per data field.
        ctrl.AutoGenerateColumns = False
        Dim keyNames(0) As String
        ' Each bound row's LogId is kept in DataKeys, so row commands can identify the log entry
        ' without a visible key column.
        keyNames(0) = "LogId"
        ctrl.DataKeyNames = keyNames
        ctrl.CssClass = "tab"
        ctrl.HeaderStyle.CssClass = "head"
        ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
        Me.__BuildControl__control6(ctrl.Columns)
        ' RowCommand receives the per-row "DelItem" clicks. RowDataBound fires once per row as
        ' data binds, which is where the empty per-row literals and the link can be filled.
        RemoveHandler ctrl.RowCommand, AddressOf MyBase.grdUserLog_RowCommand
        AddHandler ctrl.RowCommand, AddressOf MyBase.grdUserLog_RowCommand
        RemoveHandler ctrl.RowDataBound, AddressOf MyBase.grdUserLog_RowDataBound
        AddHandler ctrl.RowDataBound, AddressOf MyBase.grdUserLog_RowDataBound
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent4(ByVal __ctrl As System.Web.UI.Control)
        Dim grid As Tordevik.Control.GridView = Me.__BuildControlgrdUserLog()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(grid)
        ' The delegate replaces the container's normal rendering, so only what __RenderContent4
        ' writes is output. The grid is still added as a child, so it takes part in view state and
        ' events.
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent4))
    End Sub

    Private Sub __RenderContent4(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        __w.Write(vbCrLf & "    ")
        ' Controls(0) is the grid because it is the only child __BuildControlContent4 adds;
        ' putting any control before it would shift this index.
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "      function checkFan(obj)" & vbCrLf & "     {" & vbCrLf & "         var table = $get(""")
        ' ClientID carries the prefixes of the master and content naming containers, so the script
        ' looks up the actual rendered table id rather than the bare "grdUserLog".
        __w.Write(grdUserLog.ClientID)
        ' The script returns early when the table is absent, for example when the grid renders
        ' nothing. Otherwise it sets each checkbox inside the grid's table, including the per-row
        ' CheckBox1 boxes, to the clicked box's state.
        __w.Write(""");" & vbCrLf & "         if (table == null) {" & vbCrLf & "             return;" & vbCrLf & "         }" & vbCrLf & "         $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "             $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "         });" & vbCrLf & "    }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluserLogPage() As Wuqi.Webdiyer.AspNetPager
        Dim ctrl As New Wuqi.Webdiyer.AspNetPager()
        userLogPage = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "userLogPage"
        ' Thirty records per page: with 95 log rows the pager shows four pages, and the last page
        ' holds 5.
        ctrl.PageSize = 30
        ' URL paging carries the page number in links rather than in postbacks, so pages can be
        ' bookmarked.
        ctrl.UrlPaging = True
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        ' Paging events go to the base-class handler with the same single-subscription pattern as
        ' the buttons.
        RemoveHandler ctrl.PageChanging, AddressOf MyBase.userLogPage_PageChanging
        AddHandler ctrl.PageChanging, AddressOf MyBase.userLogPage_PageChanging
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent5(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim pager As Wuqi.Webdiyer.AspNetPager = Me.__BuildControluserLogPage()
        parser.AddParsedSubObject(pager)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As admin_log_userlog_aspx)
        ' Resolved against ~/admin/Log/, this gives ~/admin/list.master, the same file listed
        ' among the constructor's dependencies.
        __ctrl.MasterPageFile = "../list.master"
        ' Culture is set before any template is built, so culture-dependent formatting applies to
        ' everything created below.
        Me.InitializeCulture()
        ' Each name must match a ContentPlaceHolder ID in the master page, or the page fails at
        ' run time; "seahchbox" has to stay spelled as it is.
        Me.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("seahchbox", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Me.AddContentTemplate("menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent3)))
        Me.AddContentTemplate("contentlist", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent4)))
        Me.AddContentTemplate("pages", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent5)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' A page with a master may hold only whitespace outside its content regions, so these
        ' literals carry nothing but line breaks.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        ' The base runs first; then the string resource pointer is set before the tree is built,
        ' and the file dependencies are added last.
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        ' Fixed value the framework uses to identify this page type, for example when it validates
        ' view state; leave it unchanged.
        Return 770995866
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Passes straight to the base page, which runs the whole page lifecycle, including
        ' FrameworkInitialize above.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
