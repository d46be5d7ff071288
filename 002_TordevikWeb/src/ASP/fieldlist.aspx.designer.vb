Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class admin_customfields_fieldlist_aspx
    Inherits Global.Tordevik.Web.Manage.CustomFields.fieldlist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/CustomFields/fieldlist.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/CustomFields/fieldlist.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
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
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile,Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance 属性。
    '''</summary>
    '''<remarks>
    '''自动生成。
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblClassName() As Literal
        Dim literal As New Literal()
        Me.lblClassName = literal
        literal.TemplateControl = Me
        literal.ID = "lblClassName"
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""fieldclasslist.aspx"">自定义字段分类管理</a>" & vbCrLf & "        &gt; 自定义字段 &gt;" & vbCrLf & "        "))
        Dim classNameLiteral As Literal = __BuildControllblClassName()
        parser.AddParsedSubObject(classNameLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnCreateField() As LinkButton
        Dim button As New LinkButton()
        Me.btnCreateField = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnCreateField"
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("新增自定义字段"))
        RemoveHandler button.Click, AddressOf MyBase.btnCreateField_Click
        AddHandler button.Click, AddressOf MyBase.btnCreateField_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnDel() As LinkButton
        Dim button As New LinkButton()
        Me.btnDel = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDel"
        button.OnClientClick = "return confirm('确定要删除用户自定义字段吗')"
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("删除自定义字段"))
        RemoveHandler button.Click, AddressOf MyBase.btnDel_Click
        AddHandler button.Click, AddressOf MyBase.btnDel_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label>┊"))
        Dim createButton As LinkButton = __BuildControlbtnCreateField()
        parser.AddParsedSubObject(createButton)
        parser.AddParsedSubObject(New LiteralControl("┊"))
        Dim deleteButton As LinkButton = __BuildControlbtnDel()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊<a href=""fieldclasslist.aspx"">返回</a>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As CheckBox
        Dim checkBox As New CheckBox()
        checkBox.TemplateControl = Me
        checkBox.ApplyStyleSheetSkin(Me)
        checkBox.ID = "CheckBox1"
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim checkBox As CheckBox = __BuildControl__control5()
        parser.AddParsedSubObject(checkBox)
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
    Private Function __BuildControl__control8() As BoundField
        Dim field As New BoundField()
        field.DataField = "FieldName"
        field.HeaderStyle.CssClass = "head"
        field.HeaderText = "自定义字段名称"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As BoundField
        Dim field As New BoundField()
        field.DataField = "Sequence"
        field.HeaderStyle.CssClass = "head"
        field.HeaderText = "排序序号"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As BoundField
        Dim field As New BoundField()
        field.DataField = "FieldType"
        field.HeaderStyle.CssClass = "head"
        field.HeaderText = "数据类型"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As BoundField
        Dim field As New BoundField()
        field.DataField = "DefaultValue"
        field.HeaderStyle.CssClass = "head"
        field.HeaderText = "默认值"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As LinkButton
        Dim button As New LinkButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "linkEdit"
        button.CommandName = "EditItem"
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("修改"))
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As LinkButton
        Dim button As New LinkButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "LinkDelete"
        button.CommandName = "DeleteItem"
        button.OnClientClick = "return window.confirm('确定要删除用户自定义字段吗');"
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("删除"))
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    " & vbCrLf & "                    "))
        Dim editButton As LinkButton = __BuildControl__control14()
        parser.AddParsedSubObject(editButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As LinkButton = __BuildControl__control15()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = ""
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(80.0R, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control13), Nothing)
        field.HeaderText = "操作"
        __BuildControl__control16(field.HeaderStyle)
        __BuildControl__control17(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
        Dim selectField As TemplateField = __BuildControl__control3()
        __ctrl.Add(selectField)
        Dim nameField As BoundField = __BuildControl__control8()
        __ctrl.Add(nameField)
        Dim sequenceField As BoundField = __BuildControl__control9()
        __ctrl.Add(sequenceField)
        Dim typeField As BoundField = __BuildControl__control10()
        __ctrl.Add(typeField)
        Dim defaultValueField As BoundField = __BuildControl__control11()
        __ctrl.Add(defaultValueField)
        Dim actionField As TemplateField = __BuildControl__control12()
        __ctrl.Add(actionField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlfieldList() As Global.Tordevik.Control.GridView
        Dim grid As New Global.Tordevik.Control.GridView()
        Me.fieldList = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "fieldList"
        grid.AutoGenerateColumns = False
        Dim keyNames(0) As String
        keyNames(0) = "FieldName"
        grid.DataKeyNames = keyNames
        grid.CssClass = "tab"
        grid.Width = New Unit(100.0R, UnitType.Percentage)
        __BuildControl__control2(grid.Columns)
        RemoveHandler grid.RowCommand, AddressOf MyBase.fieldList_RowCommand
        AddHandler grid.RowCommand, AddressOf MyBase.fieldList_RowCommand
        RemoveHandler grid.RowDataBound, AddressOf MyBase.fieldList_RowDataBound
        AddHandler grid.RowDataBound, AddressOf MyBase.fieldList_RowDataBound
        Return grid
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim grid As Global.Tordevik.Control.GridView = __BuildControlfieldList()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal __ctrl As Control)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent5))
    End Sub

    Private Sub __RenderContent5(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "function checkFan(obj)" & vbCrLf & "     {" & vbCrLf & "        var table =  $get(""")
        __w.Write(Me.fieldList.ClientID)
        __w.Write(""");" & vbCrLf & "        $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "            $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "        });" & vbCrLf & "    }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_customfields_fieldlist_aspx)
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
        Return 1613904922
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
