Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class admin_survey_surveylist_aspx
    Inherits Global.Tordevik.Web.Manage.Survey.surveylist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Survey/surveylist.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/Survey/surveylist.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return DirectCast(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; 问卷调查管理</div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlAddGeneralSurvey() As HyperLink
        Dim link As New HyperLink()
        AddGeneralSurvey = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "AddGeneralSurvey"
        link.Text = "新增问卷调查"
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnDel() As LinkButton
        Dim link As New LinkButton()
        btnDel = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "btnDel"
        link.OnClientClick = "return confirm('确定要删除选中的调查吗')"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("删除问卷调查"))
        RemoveHandler link.Click, AddressOf MyBase.btnDel_Click
        AddHandler link.Click, AddressOf MyBase.btnDel_Click
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label>┊"))
        Dim addLink As HyperLink = __BuildControlAddGeneralSurvey()
        parser.AddParsedSubObject(addLink)
        parser.AddParsedSubObject(New LiteralControl("┊"))
        Dim deleteLink As LinkButton = __BuildControlbtnDel()
        parser.AddParsedSubObject(deleteLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As CheckBox
        Dim box As New CheckBox()
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "CheckBox1"
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim box As CheckBox = __BuildControl__control5()
        parser.AddParsedSubObject(box)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4), Nothing)
        field.HeaderText = "选择"
        __BuildControl__control6(field.ItemStyle)
        __BuildControl__control7(field.HeaderStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Label
        Dim nameLabel As New Label()
        nameLabel.TemplateControl = Me
        nameLabel.ApplyStyleSheetSkin(Me)
        nameLabel.ID = "labelSurveryName"
        nameLabel.CssClass = "ContextMenuLabel"
        Return nameLabel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As AjaxControlToolkit.DropDownExtender
        Dim extender As New AjaxControlToolkit.DropDownExtender()
        extender.TemplateControl = Me
        extender.ApplyStyleSheetSkin(Me)
        extender.ID = "DDE"
        extender.TargetControlID = "labelSurveryName"
        extender.DropDownControlID = "DropPanel"
        Return extender
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As LinkButton
        Dim link As New LinkButton()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "linkView"
        link.CommandName = "ViewItem"
        DirectCast(link, IAttributeAccessor).SetAttribute("class", "ContextMenuItem")
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("问题管理"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.SetStaticString(0, vbCrLf & "                        <a href=""javascript:calledCode('")
        literal.SetStaticString(1, "')"" class=""ContextMenuItem"">" & vbCrLf & "                            调用代码</a>" & vbCrLf & "                        ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control14
        Return literal
    End Function

    Public Sub __DataBind__control14(ByVal sender As Object, ByVal e As EventArgs)
        Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = DirectCast(literal.BindingContainer, IDataItemContainer)
        literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("SurveyID"), CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As LinkButton
        Dim link As New LinkButton()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "linkViewData"
        link.CommandName = "ViewAnswers"
        DirectCast(link, IAttributeAccessor).SetAttribute("class", "ContextMenuItem")
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("查看答卷"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As LinkButton
        Dim link As New LinkButton()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "linkViewStat"
        link.CommandName = "ViewStat"
        DirectCast(link, IAttributeAccessor).SetAttribute("class", "ContextMenuItem")
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("统计管理"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As Panel
        Dim dropPanel As New Panel()
        dropPanel.TemplateControl = Me
        dropPanel.ApplyStyleSheetSkin(Me)
        dropPanel.ID = "DropPanel"
        dropPanel.CssClass = "ContextMenuPanel"
        DirectCast(dropPanel, IAttributeAccessor).SetAttribute("Style", "display: none;" & vbCrLf & "                        text-align: left; visibility: hidden;")
        Dim parser As IParserAccessor = dropPanel
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim viewLink As LinkButton = __BuildControl__control13()
        parser.AddParsedSubObject(viewLink)
        Dim codeLiteral As DataBoundLiteralControl = __BuildControl__control14()
        parser.AddParsedSubObject(codeLiteral)
        Dim answersLink As LinkButton = __BuildControl__control15()
        parser.AddParsedSubObject(answersLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim statLink As LinkButton = __BuildControl__control16()
        parser.AddParsedSubObject(statLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Return dropPanel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim nameLabel As Label = __BuildControl__control10()
        parser.AddParsedSubObject(nameLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim extender As AjaxControlToolkit.DropDownExtender = __BuildControl__control11()
        parser.AddParsedSubObject(extender)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim dropPanel As Panel = __BuildControl__control12()
        parser.AddParsedSubObject(dropPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control18(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9), Nothing)
        field.HeaderText = "调查名称"
        __BuildControl__control17(field.ItemStyle)
        __BuildControl__control18(field.HeaderStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As BoundField
        Dim field As New BoundField()
        field.DataField = "BeginTime"
        field.DataFormatString = "{0:yyyy-MM-dd HH:mm} "
        field.ItemStyle.Width = New Unit(120.0R, UnitType.Pixel)
        field.HeaderStyle.CssClass = "head"
        field.HeaderText = "开始时间"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As BoundField
        Dim field As New BoundField()
        field.DataField = "EndTime"
        field.DataFormatString = "{0:yyyy-MM-dd HH:mm} "
        field.ItemStyle.Width = New Unit(120.0R, UnitType.Pixel)
        field.HeaderStyle.CssClass = "head"
        field.HeaderText = "结束时间"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As Literal
        Dim enabledLiteral As New Literal()
        enabledLiteral.TemplateControl = Me
        enabledLiteral.ID = "LiteralIsEnable"
        Return enabledLiteral
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control22(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim enabledLiteral As Literal = __BuildControl__control23()
        parser.AddParsedSubObject(enabledLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control24(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control25(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = ""
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control22), Nothing)
        field.HeaderText = "发布"
        __BuildControl__control24(field.HeaderStyle)
        __BuildControl__control25(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As LinkButton
        Dim link As New LinkButton()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "LinkEdit"
        link.CommandName = "EditItem"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("修改"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As LinkButton
        Dim link As New LinkButton()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "LinkDelete"
        link.CommandName = "DeleteItem"
        link.OnClientClick = "return window.confirm('确定要该问卷调查吗');"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("删除"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control27(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim editLink As LinkButton = __BuildControl__control28()
        parser.AddParsedSubObject(editLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteLink As LinkButton = __BuildControl__control29()
        parser.AddParsedSubObject(deleteLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control30(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control31(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = ""
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(80.0R, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control27), Nothing)
        field.HeaderText = "操作"
        __BuildControl__control30(field.HeaderStyle)
        __BuildControl__control31(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
        Dim selectField As TemplateField = __BuildControl__control3()
        __ctrl.Add(selectField)
        Dim nameField As TemplateField = __BuildControl__control8()
        __ctrl.Add(nameField)
        Dim beginField As BoundField = __BuildControl__control19()
        __ctrl.Add(beginField)
        Dim endField As BoundField = __BuildControl__control20()
        __ctrl.Add(endField)
        Dim enabledField As TemplateField = __BuildControl__control21()
        __ctrl.Add(enabledField)
        Dim actionField As TemplateField = __BuildControl__control26()
        __ctrl.Add(actionField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlgvSurveyList() As Global.Tordevik.Control.GridView
        Dim grid As New Global.Tordevik.Control.GridView()
        gvSurveyList = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "gvSurveyList"
        grid.AutoGenerateColumns = False
        Dim keyNames As String() = New String(0) {}
        keyNames(0) = "SurveyId"
        grid.DataKeyNames = keyNames
        grid.CssClass = "tab"
        grid.Width = New Unit(100.0R, UnitType.Percentage)
        __BuildControl__control2(grid.Columns)
        RemoveHandler grid.RowCommand, AddressOf MyBase.gvSurveyList_RowCommand
        AddHandler grid.RowCommand, AddressOf MyBase.gvSurveyList_RowCommand
        RemoveHandler grid.RowDataBound, AddressOf MyBase.gvSurveyList_RowDataBound
        AddHandler grid.RowDataBound, AddressOf MyBase.gvSurveyList_RowDataBound
        Return grid
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim grid As Global.Tordevik.Control.GridView = __BuildControlgvSurveyList()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal __ctrl As Control)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent5))
    End Sub

    Private Sub __RenderContent5(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "        function checkFan(obj) {" & vbCrLf & "            var table = $get(""")
        __w.Write(gvSurveyList.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 249380, 292, False)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_survey_surveylist_aspx)
        __ctrl.MasterPageFile = "../list.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent5)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1528214967
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
