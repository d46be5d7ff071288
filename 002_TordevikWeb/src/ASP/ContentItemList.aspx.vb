' Builds the server-side control tree for an admin page that lists the items of one content
' survey, and wires its controls into fields and event handlers of the inherited contentitemlist
' class. When the page object is set up, FrameworkInitialize calls __BuildControlTree, which
' registers four content templates for placeholders of the list.master master page. Each template
' fills its part when instantiated: a breadcrumb with the survey-name literal, a toolbar with
' select-all, add and bulk-delete links, the item grid, and an inline script. The grid's columns
' are built once, while their item templates run for each data row; row events and the bulk-delete
' click go to handlers in the base class. Shared fields cache the string resource and file
' dependencies on first construction, so later instances reuse them.
Imports Tordevik.Web
Imports Tordevik.Web.Manage.ContentSurvey
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports System.Web.SessionState
Imports System.Web.Profile
Imports System.Globalization

Namespace Global.ASP
    ''' <summary>
    ''' The runtime creates one instance of this class per request; page logic comes from
    ''' contentitemlist, and IRequiresSessionState makes session state load before the page runs.
    ''' </summary>
    Public Class admin_contentsurvey_contentitemlist_aspx
        Inherits contentitemlist
        Implements IRequiresSessionState, IHttpHandler

        ''' <summary>
        ''' Shared by all instances: it is set once the constructor has filled the two cached fields
        ''' below, so later instances skip re-reading the resource and the dependency list.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, outside the one-time block, because each page object needs
            ' its own virtual path.
            MyBase.AppRelativeVirtualPath = "~/admin/ContentSurvey/contentitemlist.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' VB array bounds are upper indices, so dependencies(3) holds four paths: the
                ' page, both master pages and the footer user control; a change to any of them
                ' makes the compiled page stale.
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/ContentSurvey/contentitemlist.aspx"
                dependencies(1) = "~/admin/list.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' DirectCast throws InvalidCastException if the configured profile is not a
        ''' DefaultProfile.
        ''' </summary>
        Protected ReadOnly Property Profile As DefaultProfile
            Get
                Return DirectCast(Me.Context.Profile, DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        ''' <summary>
        ''' Creates the breadcrumb's survey-name literal and stores it in the inherited
        ''' LiteralSurveyName field, so base-class code that sets its text sees this same instance.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLiteralSurveyName() As Literal
            Dim ctrl As New Literal()
            LiteralSurveyName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "LiteralSurveyName"
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the navigator placeholder; the survey-name literal sits between the two static
        ''' strings, so it appears as the third breadcrumb step.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""contentlist.aspx"">内容调查管理</a> &gt;"))
            Dim child As Literal = __BuildControlLiteralSurveyName()
            parser.AddParsedSubObject(child)
            parser.AddParsedSubObject(New LiteralControl("&gt; 内容调查选项管理</div>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlAddContentItem() As HtmlAnchor
            Dim ctrl As New HtmlAnchor()
            ' Assigning the inherited field gives base-class code a reference to this anchor.
            AddContentItem = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "AddContentItem"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("新增调查项"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnDel() As LinkButton
            Dim ctrl As New LinkButton()
            btnDel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnDel"
            ' The value returned by confirm decides the postback: cancelling returns false, so the
            ' click never reaches btnDel_Click.
            ctrl.OnClientClick = "return confirm('确定要删除所选中的内容调查选项吗')"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("删除调查项"))
            ' Detaching before attaching keeps exactly one subscription of the base-class handler.
            RemoveHandler ctrl.Click, AddressOf MyBase.btnDel_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnDel_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent3(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The select-all checkbox is plain HTML, not a server control; its onclick calls
            ' checkFan, which __RenderContent5 writes into the page.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label>┊"))
            Dim anchor As HtmlAnchor = __BuildControlAddContentItem()
            parser.AddParsedSubObject(anchor)
            parser.AddParsedSubObject(New LiteralControl("┊"))
            Dim button As LinkButton = __BuildControlbtnDel()
            parser.AddParsedSubObject(button)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Builds the per-row selection checkbox; the ID CheckBox1 repeats in every row, which
        ''' works because each GridView row is its own naming container and gives the box a distinct
        ''' ClientID.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As CheckBox
            Dim ctrl As New CheckBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "CheckBox1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim child As CheckBox = __BuildControl__control5()
            parser.AddParsedSubObject(child)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(__ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.Width = New Unit(30.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(__ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.CssClass = "head"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As TemplateField
            Dim field As New TemplateField()
            ' The item template runs once per data row and calls __BuildControl__control4 to fill
            ' that row's cell; Nothing means no two-way value extraction.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4), Nothing)
            field.HeaderText = "选择"
            __BuildControl__control6(field.ItemStyle)
            __BuildControl__control7(field.HeaderStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As BoundField
            Dim field As New BoundField()
            ' BoundField reads ItemName from each data item and renders it as HTML-encoded text.
            field.DataField = "ItemName"
            field.HeaderStyle.CssClass = "head"
            field.HeaderText = "调查项名称"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As DataBoundLiteralControl
            ' Two static strings and one data-bound slot: rendering alternates static 0, bound 0,
            ' static 1, so the yes/no label sits between the whitespace strings.
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                    ")
            ctrl.SetStaticString(1, vbCrLf & "                ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control11
            Return ctrl
        End Function

        ''' <summary>
        ''' Runs on DataBinding of each row's literal: Eval reads IsEnable from the current row's
        ''' data item, Boolean.Parse turns its text into a Boolean, and the result picks one of two
        ''' labels. For example, True gives the first label. Parse accepts only True or False text,
        ''' trimmed and case-insensitive, and throws FormatException on any other text.
        ''' </summary>
        Public Sub __DataBind__control11(sender As Object, e As EventArgs)
            Dim target As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = DirectCast(target.BindingContainer, IDataItemContainer)
            target.SetDataBoundString(0, Convert.ToString(If(Boolean.Parse(Eval("IsEnable").ToString()), "是", "否"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(__ctrl As Control)
            Dim child As DataBoundLiteralControl = __BuildControl__control11()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(child)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(__ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.Width = New Unit(60.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(__ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.CssClass = "head"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10), Nothing)
            field.HeaderText = "是否启用"
            __BuildControl__control12(field.ItemStyle)
            __BuildControl__control13(field.HeaderStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As LinkButton
            Dim ctrl As New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LinkEdit"
            ' EditItem is not a built-in GridView command, so clicking only raises RowCommand and
            ' leaves the edit decision to the base-class handler; no automatic edit mode starts.
            ctrl.CommandName = "EditItem"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("修改"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As LinkButton
            Dim ctrl As New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LinkDelete"
            ' DeleteItem likewise avoids the built-in Delete command, so no data-source delete
            ' fires; the confirm prompt can cancel the postback before RowCommand.
            ctrl.CommandName = "DeleteItem"
            ctrl.OnClientClick = "return window.confirm('确定要删除该内容调查选项吗');"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("删除"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim editButton As LinkButton = __BuildControl__control16()
            parser.AddParsedSubObject(editButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = __BuildControl__control17()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control18(__ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.CssClass = "head"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control19(__ctrl As TableItemStyle)
            ' An empty CssClass leaves this column's item cells without a class, while its header
            ' gets head.
            __ctrl.CssClass = ""
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.Width = New Unit(80.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control15), Nothing)
            field.HeaderText = "操作"
            __BuildControl__control18(field.HeaderStyle)
            __BuildControl__control19(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(__ctrl As DataControlFieldCollection)
            Dim selectField As TemplateField = __BuildControl__control3()
            __ctrl.Add(selectField)
            Dim nameField As BoundField = __BuildControl__control8()
            __ctrl.Add(nameField)
            Dim enableField As TemplateField = __BuildControl__control9()
            __ctrl.Add(enableField)
            Dim actionField As TemplateField = __BuildControl__control14()
            __ctrl.Add(actionField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlcontentSurveyItemList() As Tordevik.Control.GridView
            Dim grid As New Tordevik.Control.GridView()
            contentSurveyItemList = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "contentSurveyItemList"
            ' Columns come only from __BuildControl__control2, never from the data item's
            ' properties.
            grid.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "ItemId"
            ' Each bound row's ItemId goes into the grid's DataKeys, so handlers can find a row's
            ' record key from its index without showing it as a column.
            grid.DataKeyNames = keyNames
            grid.CssClass = "tab"
            grid.Width = New Unit(100.0, UnitType.Percentage)
            __BuildControl__control2(grid.Columns)
            ' Commands from the edit and delete links bubble up to RowCommand; RowDataBound fires
            ' for each row after its templates are bound.
            RemoveHandler grid.RowCommand, AddressOf MyBase.contentSurveyItemList_RowCommand
            AddHandler grid.RowCommand, AddressOf MyBase.contentSurveyItemList_RowCommand
            RemoveHandler grid.RowDataBound, AddressOf MyBase.contentSurveyItemList_RowDataBound
            AddHandler grid.RowDataBound, AddressOf MyBase.contentSurveyItemList_RowDataBound
            Return grid
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent4(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim grid As Tordevik.Control.GridView = __BuildControlcontentSurveyItemList()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent5(__ctrl As Control)
            ' This content has no child controls and renders through a delegate at render time,
            ' when the grid's ClientID is final.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent5))
        End Sub

        Private Sub __RenderContent5(__w As HtmlTextWriter, parameterContainer As Control)
            ' The script calls $get from ASP.NET AJAX and jQuery's $, so both must be loaded on
            ' the rendered page.
            __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "function checkFan(obj)" & vbCrLf & "     {" & vbCrLf & "        var table =  $get(""")
            ' Embedding ClientID lets the script find the rendered grid table even though naming
            ' containers prefix its ID.
            __w.Write(contentSurveyItemList.ClientID)
            ' checkFan copies the select-all box's checked state onto every checkbox inside the
            ' grid table, including the per-row CheckBox1 boxes.
            __w.Write(""");" & vbCrLf & "        $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "            $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "        });" & vbCrLf & "    }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As admin_contentsurvey_contentitemlist_aspx)
            ' The path is relative to this page's folder and resolves to ~/admin/list.master, the
            ' same file as in the dependency list.
            __ctrl.MasterPageFile = "../list.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            ' Each name must match a ContentPlaceHolder ID in the master page; the template
            ' builders are only registered here and run when the master page builds its
            ' placeholders.
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent3)))
            MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent4)))
            MyBase.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent5)))
            Dim parser As IParserAccessor = __ctrl
            ' On a page with a master page, only whitespace may sit outside the content templates.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Order matters: base setup runs first, the string resource pointer is set before the
            ' tree is built, and file dependencies are registered last.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1522709206
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            ' Hands the whole page life cycle to the base Page implementation.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
