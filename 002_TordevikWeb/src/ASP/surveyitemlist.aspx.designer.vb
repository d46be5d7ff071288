Imports Tordevik.Web
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
    Public Class admin_survey_surveyitemlist_aspx
        Inherits Global.Tordevik.Web.Manage.Survey.surveyitemlist
        Implements System.Web.SessionState.IRequiresSessionState, IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Survey/surveyitemlist.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/Survey/surveyitemlist.aspx"
                dependencies(1) = "~/admin/list.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControlLiteralSurveyName() As Literal
            Dim surveyName As New Literal()
            LiteralSurveyName = surveyName
            surveyName.TemplateControl = Me
            surveyName.ID = "LiteralSurveyName"
            Return surveyName
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim accessor As IParserAccessor = __ctrl
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""surveylist.aspx"">问卷调查管理</a> &gt;" & vbCrLf & "        "))
            Dim surveyName As Literal = __BuildControlLiteralSurveyName()
            accessor.AddParsedSubObject(surveyName)
            accessor.AddParsedSubObject(New LiteralControl("&gt; 问题管理</div>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlAddSurveyItem() As HyperLink
            Dim addLink As New HyperLink()
            AddSurveyItem = addLink
            addLink.TemplateControl = Me
            addLink.ApplyStyleSheetSkin(Me)
            addLink.ID = "AddSurveyItem"
            addLink.Text = "新增问题"
            Return addLink
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnDel() As LinkButton
            Dim deleteButton As New LinkButton()
            btnDel = deleteButton
            deleteButton.TemplateControl = Me
            deleteButton.ApplyStyleSheetSkin(Me)
            deleteButton.ID = "btnDel"
            Dim accessor As IParserAccessor = deleteButton
            accessor.AddParsedSubObject(New LiteralControl("删除问题"))
            RemoveHandler deleteButton.Click, AddressOf MyBase.btnDel_Click
            AddHandler deleteButton.Click, AddressOf MyBase.btnDel_Click
            Return deleteButton
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent3(ByVal __ctrl As Control)
            Dim accessor As IParserAccessor = __ctrl
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "   <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label>┊"))
            Dim addLink As HyperLink = __BuildControlAddSurveyItem()
            accessor.AddParsedSubObject(addLink)
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊"))
            Dim deleteButton As LinkButton = __BuildControlbtnDel()
            accessor.AddParsedSubObject(deleteButton)
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As CheckBox
            Dim selectBox As New CheckBox()
            selectBox.TemplateControl = Me
            selectBox.ApplyStyleSheetSkin(Me)
            selectBox.ID = "CheckBox1"
            Return selectBox
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Control)
            Dim accessor As IParserAccessor = __ctrl
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim selectBox As CheckBox = __BuildControl__control5()
            accessor.AddParsedSubObject(selectBox)
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.Width = New Unit(30.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.CssClass = "head"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4), Nothing)
            field.HeaderText = "选择"
            __BuildControl__control6(field.ItemStyle)
            __BuildControl__control7(field.HeaderStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As Label
            Dim nameLabel As New Label()
            nameLabel.TemplateControl = Me
            nameLabel.ApplyStyleSheetSkin(Me)
            nameLabel.ID = "lblName"
            nameLabel.CssClass = "ContextMenuLabel"
            nameLabel.Text = ""
            Return nameLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As AjaxControlToolkit.DropDownExtender
            Dim extender As New AjaxControlToolkit.DropDownExtender()
            extender.ApplyStyleSheetSkin(Me)
            extender.ID = "DDE"
            extender.TargetControlID = "lblName"
            extender.DropDownControlID = "DropPanel"
            Return extender
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As HyperLink
            Dim viewLink As New HyperLink()
            viewLink.ApplyStyleSheetSkin(Me)
            viewLink.ID = "HyperLinkViewItem"
            viewLink.CssClass = "ContextMenuItem"
            viewLink.Text = "查看选项"
            Return viewLink
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As Panel
            Dim dropPanel As New Panel()
            dropPanel.ApplyStyleSheetSkin(Me)
            dropPanel.ID = "DropPanel"
            dropPanel.CssClass = "ContextMenuPanel"
            CType(dropPanel, IAttributeAccessor).SetAttribute("Style", "display: none;" & vbCrLf & "                            text-align: left; visibility: hidden;")
            Dim accessor As IParserAccessor = dropPanel
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim viewLink As HyperLink = __BuildControl__control14()
            accessor.AddParsedSubObject(viewLink)
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return dropPanel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As Panel
            Dim menuPanel As New Panel()
            menuPanel.TemplateControl = Me
            menuPanel.ApplyStyleSheetSkin(Me)
            menuPanel.ID = "Panel1"
            Dim accessor As IParserAccessor = menuPanel
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim extender As AjaxControlToolkit.DropDownExtender = __BuildControl__control12()
            accessor.AddParsedSubObject(extender)
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim dropPanel As Panel = __BuildControl__control13()
            accessor.AddParsedSubObject(dropPanel)
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return menuPanel
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim accessor As IParserAccessor = __ctrl
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim nameLabel As Label = __BuildControl__control10()
            accessor.AddParsedSubObject(nameLabel)
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim menuPanel As Panel = __BuildControl__control11()
            accessor.AddParsedSubObject(menuPanel)
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.CssClass = "head"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9), Nothing)
            field.HeaderText = "问题名称"
            __BuildControl__control15(field.HeaderStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As Label
            Dim typeLabel As New Label()
            typeLabel.TemplateControl = Me
            typeLabel.ApplyStyleSheetSkin(Me)
            typeLabel.ID = "lblQuestionType"
            typeLabel.Text = ""
            Return typeLabel
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal __ctrl As Control)
            Dim accessor As IParserAccessor = __ctrl
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim typeLabel As Label = __BuildControl__control18()
            accessor.AddParsedSubObject(typeLabel)
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control19(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.Width = New Unit(100.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control20(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.CssClass = "head"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control17), Nothing)
            field.HeaderText = "问题类型"
            __BuildControl__control19(field.ItemStyle)
            __BuildControl__control20(field.HeaderStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As BoundField
            Dim field As New BoundField()
            field.DataField = "ShowOrder"
            field.HeaderStyle.CssClass = "head"
            field.HeaderStyle.Width = New Unit(60.0, UnitType.Pixel)
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            field.HeaderText = "排序序号"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As LinkButton
            Dim editButton As New LinkButton()
            editButton.TemplateControl = Me
            editButton.ApplyStyleSheetSkin(Me)
            editButton.ID = "LinkEdit"
            editButton.CommandName = "EditItem"
            Dim accessor As IParserAccessor = editButton
            accessor.AddParsedSubObject(New LiteralControl("修改"))
            Return editButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As LinkButton
            Dim deleteButton As New LinkButton()
            deleteButton.TemplateControl = Me
            deleteButton.ApplyStyleSheetSkin(Me)
            deleteButton.ID = "LinkDelete"
            deleteButton.CommandName = "DeleteItem"
            deleteButton.OnClientClick = "return window.confirm('确定要删除该问卷调查选项吗');"
            Dim accessor As IParserAccessor = deleteButton
            accessor.AddParsedSubObject(New LiteralControl("删除"))
            Return deleteButton
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control23(ByVal __ctrl As Control)
            Dim accessor As IParserAccessor = __ctrl
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim editButton As LinkButton = __BuildControl__control24()
            accessor.AddParsedSubObject(editButton)
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = __BuildControl__control25()
            accessor.AddParsedSubObject(deleteButton)
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control26(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.CssClass = "head"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control27(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = ""
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.Width = New Unit(180.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control23), Nothing)
            field.HeaderText = "操作"
            __BuildControl__control26(field.HeaderStyle)
            __BuildControl__control27(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
            Dim selectField As TemplateField = __BuildControl__control3()
            __ctrl.Add(selectField)
            Dim nameField As TemplateField = __BuildControl__control8()
            __ctrl.Add(nameField)
            Dim typeField As TemplateField = __BuildControl__control16()
            __ctrl.Add(typeField)
            Dim orderField As BoundField = __BuildControl__control21()
            __ctrl.Add(orderField)
            Dim actionField As TemplateField = __BuildControl__control22()
            __ctrl.Add(actionField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgvSurveyItemList() As Global.Tordevik.Control.GridView
            Dim grid As New Global.Tordevik.Control.GridView()
            gvSurveyItemList = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "gvSurveyItemList"
            grid.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "QuestionId"
            grid.DataKeyNames = keyNames
            grid.CssClass = "tab"
            grid.Width = New Unit(100.0, UnitType.Percentage)
            __BuildControl__control2(grid.Columns)
            RemoveHandler grid.RowCommand, AddressOf MyBase.gvSurveyItemList_RowCommand
            AddHandler grid.RowCommand, AddressOf MyBase.gvSurveyItemList_RowCommand
            RemoveHandler grid.RowDataBound, AddressOf MyBase.gvSurveyItemList_RowDataBound
            AddHandler grid.RowDataBound, AddressOf MyBase.gvSurveyItemList_RowDataBound
            Return grid
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent4(ByVal __ctrl As Control)
            Dim accessor As IParserAccessor = __ctrl
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim grid As Global.Tordevik.Control.GridView = __BuildControlgvSurveyItemList()
            accessor.AddParsedSubObject(grid)
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent5(ByVal __ctrl As Control)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent5))
        End Sub

        Private Sub __RenderContent5(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            __w.Write(vbCrLf & " " & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "function checkFan(obj) {" & vbCrLf & "     " & vbCrLf & "    var table = $get(""")
            __w.Write(gvSurveyItemList.ClientID)
            __w.Write(""");" & vbCrLf & "    $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & "         " & vbCrLf & "        $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "    });" & vbCrLf & "            " & vbCrLf & "}" & vbCrLf & "    " & vbCrLf & "             " & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_survey_surveyitemlist_aspx)
            __ctrl.MasterPageFile = "../list.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent3)))
            MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent4)))
            MyBase.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent5)))
            Dim accessor As IParserAccessor = __ctrl
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf))
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf))
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf))
            accessor.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1121024431
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
