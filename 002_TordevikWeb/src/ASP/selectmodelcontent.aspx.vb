' Serves an admin dialog in the blank master page for searching content items and ticking some of
' them in a grid. __BuildControlContent1 lays out, in order, a column drop-down, a search-type
' drop-down, a key text box and a search button. Below them come the grid, a pager, client submit
' and return buttons, and a hidden module field, with stored markup between them. The search
' button, the grid's row binding and the pager's page change all call handlers in the base class.
' When the grid binds, each row's template literals pull Id and Title from the current data item.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
    Public Class admin_dialog_selectmodelcontent_aspx
        Inherits Tordevik.Web.Manage.Dialog.selectmodelcontent
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' These are shared by every instance. The first constructor loads them, and later
        ''' instances reuse them.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Dialog/selectmodelcontent.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' The page file and the blank master page are recorded together as the page's
                ' dependencies.
                Dim dependencies(1) As String
                dependencies(0) = "~/admin/Dialog/selectmodelcontent.aspx"
                dependencies(1) = "~/admin/blank.Master"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        '''<summary>
        '''Profile 属性。
        '''</summary>
        '''<remarks>
        '''自动生成。
        '''</remarks>
        Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                ' This is Nothing without a profile, and it throws InvalidCastException if the
                ' profile is not a DefaultProfile.
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        '''<summary>
        '''ApplicationInstance 属性。
        '''</summary>
        '''<remarks>
        '''自动生成。
        '''</remarks>
        Protected Shadows ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpChangeColumn() As DropDownList
            Dim ctrl As New DropDownList()
            ' No items are added here, so this list starts empty; any entries must be added from
            ' code.
            drpChangeColumn = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpChangeColumn"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            ' The list value "1" stands for a title search. The visible text is what users see,
            ' and the value is what the server reads back.
            item.Value = "1"
            item.Text = "标题"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As ListItem
            Dim item As New ListItem()
            ' The value "2" pairs with the creator option; handlers that read drpSearchType get
            ' "1" or "2".
            item.Value = "2"
            item.Text = "创建者"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            ' The title option is added first, so it is the default selection when nothing else is
            ' chosen.
            Dim titleItem As ListItem = __BuildControl__control3()
            __ctrl.Add(titleItem)
            Dim creatorItem As ListItem = __BuildControl__control4()
            __ctrl.Add(creatorItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpSearchType() As DropDownList
            Dim ctrl As New DropDownList()
            drpSearchType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpSearchType"
            ' Items are filled in while the control is built, so they exist before view state and
            ' the posted selection are applied.
            __BuildControl__control2(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtKey() As TextBox
            Dim ctrl As New TextBox()
            txtKey = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtKey"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSearch() As Button
            Dim ctrl As New Button()
            btnSearch = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSearch"
            ctrl.Text = "查 询"
            ctrl.CssClass = "submit"
            ' Removing the handler before adding it leaves exactly one subscription of
            ' btnSearch_Click, even if this runs again for the same button.
            RemoveHandler ctrl.Click, AddressOf MyBase.btnSearch_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnSearch_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As DataBoundLiteralControl
            ' There are 3 static strings and 2 bound strings, interleaved as static 0, bound 0,
            ' static 1, bound 1, static 2. For an Id of 42, this renders <input type="checkbox"
            ' id="check_42"  value="42" />.
            Dim ctrl As New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                        <input type=""checkbox"" id=""check_")
            ctrl.SetStaticString(1, """  value=""")
            ctrl.SetStaticString(2, """ />" & vbCrLf & "                    ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control8
            Return ctrl
        End Function

        Public Sub __DataBind__control8(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            ' Both bound slots take the same Id, so the checkbox's element ID and its value always
            ' match. The value is converted with the current culture.
            target.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("Id"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(MyBase.Eval("Id"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control8()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.Width = New Unit(30.0, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As TemplateField
            Dim field As New TemplateField()
            ' With Nothing as the extract method, the template binds one way only; no values are
            ' read back out of it.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control7), Nothing)
            field.HeaderText = "选择"
            ' The select column is centred and 30 pixels wide.
            __BuildControl__control9(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As DataBoundLiteralControl
            ' There are two static strings and one bound string, so the output is whitespace, the
            ' title text, then whitespace.
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                        ")
            ctrl.SetStaticString(1, vbCrLf & "                    ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control12
            Return ctrl
        End Function

        Public Sub __DataBind__control12(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            ' Title is written as converted text, with no HTML encoding in this step.
            target.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("Title"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control12()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As TemplateField
            Dim field As New TemplateField()
            ' This is also a one-way template; the title column does not feed values back.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11), Nothing)
            field.HeaderText = "标题"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As BoundField
            Dim field As New BoundField()
            ' A bound field shows the Creator value directly in an 80-pixel column, without a
            ' template.
            field.DataField = "Creator"
            field.HeaderText = "创建人"
            field.ItemStyle.Width = New Unit(80.0, UnitType.Pixel)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As BoundField
            Dim field As New BoundField()
            field.DataField = "CreateDate"
            field.HeaderText = "创建日期"
            ' Setting SortExpression makes this the only sortable column of the four.
            field.SortExpression = "CreateDate"
            ' The format keeps only year, month and day, with a two-digit month and day. Any time
            ' part of CreateDate is dropped.
            field.DataFormatString = "{0:yyyy-MM-dd}"
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            field.ItemStyle.Width = New Unit(80.0, UnitType.Pixel)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal __ctrl As DataControlFieldCollection)
            ' The columns appear in the order they are added: select, title, creator, create date.
            Dim selectField As TemplateField = __BuildControl__control6()
            __ctrl.Add(selectField)
            Dim titleField As TemplateField = __BuildControl__control10()
            __ctrl.Add(titleField)
            Dim creatorField As BoundField = __BuildControl__control13()
            __ctrl.Add(creatorField)
            Dim dateField As BoundField = __BuildControl__control14()
            __ctrl.Add(dateField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrdNews() As Tordevik.Control.GridView
            Dim ctrl As New Tordevik.Control.GridView()
            grdNews = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdNews"
            ' Because automatic columns are off, the grid shows only the four columns added below.
            ctrl.AutoGenerateColumns = False
            ctrl.Width = New Unit(100.0, UnitType.Percentage)
            ctrl.CssClass = "tab"
            ctrl.HeaderStyle.CssClass = "head"
            ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Center
            Dim keyNames(0) As String
            keyNames(0) = "Id"
            ' Id is the row key, so each row's key can be read back from the grid's data keys.
            ctrl.DataKeyNames = keyNames
            __BuildControl__control5(ctrl.Columns)
            RemoveHandler ctrl.RowDataBound, AddressOf MyBase.grdNews_RowDataBound
            ' The remove-then-add pair keeps a single grdNews_RowDataBound subscription, which
            ' runs for each bound row.
            AddHandler ctrl.RowDataBound, AddressOf MyBase.grdNews_RowDataBound
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlNewPage() As Wuqi.Webdiyer.AspNetPager
            Dim ctrl As New Wuqi.Webdiyer.AspNetPager()
            NewPage = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "NewPage"
            ' With URL paging on, the page number travels in the query string rather than in a
            ' postback.
            ctrl.UrlPaging = True
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            RemoveHandler ctrl.PageChanging, AddressOf MyBase.NewPage_PageChanging
            ' Page changes reach the base class's NewPage_PageChanging through one subscription.
            AddHandler ctrl.PageChanging, AddressOf MyBase.NewPage_PageChanging
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhiddenModuleId() As HiddenField
            Dim ctrl As New HiddenField()
            hiddenModuleId = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hiddenModuleId"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Stored markup opens the search area before the first drop-down; the resource pointer
            ' set in FrameworkInitialize must already be in place.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(474737, 297, False))
            Dim columnList As DropDownList = __BuildControldrpChangeColumn()
            parser.AddParsedSubObject(columnList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim searchTypeList As DropDownList = __BuildControldrpSearchType()
            parser.AddParsedSubObject(searchTypeList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            &nbsp;" & vbCrLf & "            "))
            Dim keyBox As TextBox = __BuildControltxtKey()
            parser.AddParsedSubObject(keyBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim searchButton As Button = __BuildControlbtnSearch()
            parser.AddParsedSubObject(searchButton)
            ' This literal closes the search block and opens the showTable div that holds the
            ' grid.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    <br />" & vbCrLf & "    <div class=""m_handle"" id=""showTable"">" & vbCrLf & "        "))
            Dim grid As Tordevik.Control.GridView = __BuildControlgrdNews()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""showAspNetPager"" style=""text-align: center"">" & vbCrLf & "        "))
            Dim pager As Wuqi.Webdiyer.AspNetPager = __BuildControlNewPage()
            parser.AddParsedSubObject(pager)
            ' The submit and return buttons are plain client inputs; they call submitdata() and
            ' cancel() without posting back.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div class=""submitWrap"">" & vbCrLf & "        <input type=""button"" class=""button"" value=""提 交"" onclick=""submitdata()"" />" & vbCrLf & "        <input type=""button"" class=""button"" value=""返 回"" onclick=""cancel()""  />" & vbCrLf & "    </div>" & vbCrLf))
            Dim moduleField As HiddenField = __BuildControlhiddenModuleId()
            ' The hidden field comes after the buttons and is followed by a final stored markup
            ' block.
            parser.AddParsedSubObject(moduleField)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(475034, 1153, False))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_dialog_selectmodelcontent_aspx)
            __ctrl.MasterPageFile = "../blank.Master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            ' The content builder is deferred until the master page creates its "content"
            ' placeholder.
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The pointer must be set before the tree is built, since
            ' CreateResourceBasedLiteralControl reads from it.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' This constant identifies the page type and is the same for every instance.
            Return -1729510010
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal requestContext As System.Web.HttpContext)
            ' This forwards to the base handler. Session state is read-write because the class
            ' implements IRequiresSessionState.
            MyBase.ProcessRequest(requestContext)
        End Sub
    End Class
End Namespace
