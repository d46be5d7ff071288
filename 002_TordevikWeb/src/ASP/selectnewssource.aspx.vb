' Shows news sources in a dialog as a grid of link buttons. A DataList in the blank master's
' "content" region repeats an item template holding one LinkButton per data item, five items per
' table row. The data source and the item text are not set here. The inherited
' sourceList_ItemDataBound handler runs for each bound item after the template has created that
' item's button. Shared static fields keep the string resource and dependency list across
' instances.
Imports Tordevik.Web
Namespace Global.ASP
    Public Class admin_dialog_selectnewssource_aspx
        Inherits Tordevik.Web.Manage.Dialog.selectnewssource
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Only the first construction reads the resource and wraps the page and master
        ''' dependencies.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Dialog/selectnewssource.aspx"
            If Not admin_dialog_selectnewssource_aspx.__initialized Then
                admin_dialog_selectnewssource_aspx.__stringResource = MyBase.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/admin/Dialog/selectnewssource.aspx"
                dependencies(1) = "~/admin/blank.Master"
                admin_dialog_selectnewssource_aspx.__fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                admin_dialog_selectnewssource_aspx.__initialized = True
            End If
        End Sub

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
        ''' Runs once per data item; the button is kept in no field, so code can reach it only
        ''' through its item, by the ID "linkBtnSource". Every item's button has that same ID, but
        ''' each DataListItem is a naming container, so the rendered IDs differ.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.LinkButton
            Dim ctrl As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = ""
            ctrl.ID = "linkBtnSource"
            Return ctrl
        End Function

        ''' <summary>
        ''' Item template body: whitespace, the link button, whitespace. The button is therefore not
        ''' the item's first child.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim sourceLink As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control3()
            parser.AddParsedSubObject(sourceLink)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
        End Sub

        ''' <summary>
        ''' With RepeatColumns 5 in table layout, 12 bound items need three rows because 12 / 5
        ''' rounds up to 3. Zero padding, spacing and border leave the look to the "tab" class.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlsourceList() As System.Web.UI.WebControls.DataList
            Dim ctrl As System.Web.UI.WebControls.DataList = New System.Web.UI.WebControls.DataList()
            sourceList = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
            ctrl.ID = "sourceList"
            ctrl.RepeatColumns = 5
            ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Table
            ctrl.CssClass = "tab"
            ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
            ctrl.CellPadding = 0
            ctrl.CellSpacing = 0
            ctrl.BorderWidth = New System.Web.UI.WebControls.Unit(0.0R, System.Web.UI.WebControls.UnitType.Pixel)
            ' Removing before adding keeps exactly one ItemDataBound subscription to the inherited
            ' handler.
            RemoveHandler ctrl.ItemDataBound, AddressOf MyBase.sourceList_ItemDataBound
            AddHandler ctrl.ItemDataBound, AddressOf MyBase.sourceList_ItemDataBound
            Return ctrl
        End Function

        ''' <summary>
        ''' The list is wrapped in an m_form div and is the region's only server control.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div class=""m_form"">" & vbCrLf & "        "))
            Dim list As System.Web.UI.WebControls.DataList = Me.__BuildControlsourceList()
            parser.AddParsedSubObject(list)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As admin_dialog_selectnewssource_aspx)
            __ctrl.MasterPageFile = "../blank.Master"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(admin_dialog_selectnewssource_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(admin_dialog_selectnewssource_aspx.__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return -511330512
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
