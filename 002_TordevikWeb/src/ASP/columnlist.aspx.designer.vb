Option Strict On
Option Explicit On

Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_column_columnlist_aspx
    Inherits Global.Tordevik.Web.Manage.Column.columnlist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Column/columnlist.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Column/columnlist.aspx"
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
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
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
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt; <a href=""columnlist.aspx"">栏目管理 </a>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllinkAddColumn() As System.Web.UI.HtmlControls.HtmlAnchor
        Dim anchor As New System.Web.UI.HtmlControls.HtmlAnchor()
        linkAddColumn = anchor
        anchor.TemplateControl = Me
        anchor.HRef = "generalcolumnadd.aspx"
        anchor.ID = "linkAddColumn"
        Dim parser As System.Web.UI.IParserAccessor = anchor
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("新增内容栏目"))
        Return anchor
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllinkAddLinkColumn() As System.Web.UI.HtmlControls.HtmlAnchor
        Dim anchor As New System.Web.UI.HtmlControls.HtmlAnchor()
        linkAddLinkColumn = anchor
        anchor.TemplateControl = Me
        anchor.ID = "linkAddLinkColumn"
        anchor.HRef = "linkcolumnadd.aspx?returnUrl=columnlist.aspx"
        Dim parser As System.Web.UI.IParserAccessor = anchor
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("新增链接栏目"))
        Return anchor
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControladdSingleColumn() As System.Web.UI.HtmlControls.HtmlAnchor
        Dim anchor As New System.Web.UI.HtmlControls.HtmlAnchor()
        addSingleColumn = anchor
        anchor.TemplateControl = Me
        anchor.ID = "addSingleColumn"
        anchor.HRef = "singlecolumnadd.aspx?returnUrl=columnlist.aspx"
        Dim parser As System.Web.UI.IParserAccessor = anchor
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("新增单页栏目"))
        Return anchor
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllinkMergeColumn() As System.Web.UI.HtmlControls.HtmlAnchor
        Dim anchor As New System.Web.UI.HtmlControls.HtmlAnchor()
        linkMergeColumn = anchor
        anchor.TemplateControl = Me
        anchor.ID = "linkMergeColumn"
        anchor.HRef = "columnmerge.aspx?returnUrl=columnlist.aspx"
        Dim parser As System.Web.UI.IParserAccessor = anchor
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("合并"))
        Return anchor
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControladdTransColumn() As System.Web.UI.HtmlControls.HtmlAnchor
        Dim anchor As New System.Web.UI.HtmlControls.HtmlAnchor()
        addTransColumn = anchor
        anchor.TemplateControl = Me
        anchor.ID = "addTransColumn"
        anchor.HRef = "columnmove.aspx?returnUrl=columnlist.aspx"
        Dim parser As System.Web.UI.IParserAccessor = anchor
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("移动"))
        Return anchor
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnEnable() As System.Web.UI.WebControls.LinkButton
        Dim button As New System.Web.UI.WebControls.LinkButton()
        btnEnable = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnEnable"
        button.OnClientClick = " return enableSelected();"
        Dim parser As System.Web.UI.IParserAccessor = button
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("启用"))
        RemoveHandler button.Click, AddressOf MyBase.btnEnable_Click
        AddHandler button.Click, AddressOf MyBase.btnEnable_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnUnEnable() As System.Web.UI.WebControls.LinkButton
        Dim button As New System.Web.UI.WebControls.LinkButton()
        btnUnEnable = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnUnEnable"
        button.OnClientClick = "return disableSelected();"
        Dim parser As System.Web.UI.IParserAccessor = button
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("停用"))
        RemoveHandler button.Click, AddressOf MyBase.btnUnEnable_Click
        AddHandler button.Click, AddressOf MyBase.btnUnEnable_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnDelete() As System.Web.UI.WebControls.LinkButton
        Dim button As New System.Web.UI.WebControls.LinkButton()
        btnDelete = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDelete"
        button.OnClientClick = "return deleteSelected();"
        Dim parser As System.Web.UI.IParserAccessor = button
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除"))
        RemoveHandler button.Click, AddressOf MyBase.btnDelete_Click
        AddHandler button.Click, AddressOf MyBase.btnDelete_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <input type=""checkbox"" id=""checkAll"" onclick=""checkFan(this);"" /><label for=""checkAll"">全选</label>" & vbCrLf & "    ┊ "))
        Dim anchorAddColumn As System.Web.UI.HtmlControls.HtmlAnchor = __BuildControllinkAddColumn()
        parser.AddParsedSubObject(anchorAddColumn)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" ┊" & vbCrLf & "    "))
        Dim anchorAddLinkColumn As System.Web.UI.HtmlControls.HtmlAnchor = __BuildControllinkAddLinkColumn()
        parser.AddParsedSubObject(anchorAddLinkColumn)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" ┊" & vbCrLf & "    "))
        Dim anchorAddSingleColumn As System.Web.UI.HtmlControls.HtmlAnchor = __BuildControladdSingleColumn()
        parser.AddParsedSubObject(anchorAddSingleColumn)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" ┊" & vbCrLf & "    "))
        Dim anchorMergeColumn As System.Web.UI.HtmlControls.HtmlAnchor = __BuildControllinkMergeColumn()
        parser.AddParsedSubObject(anchorMergeColumn)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" ┊ "))
        Dim anchorTransColumn As System.Web.UI.HtmlControls.HtmlAnchor = __BuildControladdTransColumn()
        parser.AddParsedSubObject(anchorTransColumn)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" ┊" & vbCrLf & "    "))
        Dim enableButton As System.Web.UI.WebControls.LinkButton = __BuildControlbtnEnable()
        parser.AddParsedSubObject(enableButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim unEnableButton As System.Web.UI.WebControls.LinkButton = __BuildControlbtnUnEnable()
        parser.AddParsedSubObject(unEnableButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim deleteButton As System.Web.UI.WebControls.LinkButton = __BuildControlbtnDelete()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(168288, 815, False))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.WebControls.Label
        Dim columnNameLabel As New System.Web.UI.WebControls.Label()
        columnNameLabel.TemplateControl = Me
        columnNameLabel.ApplyStyleSheetSkin(Me)
        columnNameLabel.ID = "LabelColumnName"
        Return columnNameLabel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim columnNameLabel As System.Web.UI.WebControls.Label = __BuildControl__control4()
        parser.AddParsedSubObject(columnNameLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </table>" & vbCrLf & "        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlcolumnrepeater() As System.Web.UI.WebControls.Repeater
        Dim repeater As New System.Web.UI.WebControls.Repeater()
        columnrepeater = repeater
        repeater.TemplateControl = Me
        repeater.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control2))
        repeater.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control3))
        repeater.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control5))
        repeater.ID = "columnrepeater"
        RemoveHandler repeater.ItemDataBound, AddressOf MyBase.columnrepeater_ItemDataBound
        AddHandler repeater.ItemDataBound, AddressOf MyBase.columnrepeater_ItemDataBound
        Return repeater
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhiddenIds() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim hidden As New System.Web.UI.HtmlControls.HtmlInputHidden()
        hiddenIds = hidden
        hidden.TemplateControl = Me
        hidden.ID = "hiddenIds"
        CType(hidden, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonDelete() As System.Web.UI.WebControls.LinkButton
        Dim button As New System.Web.UI.WebControls.LinkButton()
        LinkButtonDelete = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "LinkButtonDelete"
        CType(button, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "display: none;")
        button.Text = "删除"
        RemoveHandler button.Click, AddressOf MyBase.LinkButtonDelete_Click
        AddHandler button.Click, AddressOf MyBase.LinkButtonDelete_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal __ctrl As System.Web.UI.Control)
        Dim repeater As System.Web.UI.WebControls.Repeater = __BuildControlcolumnrepeater()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(repeater)
        Dim hidden As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhiddenIds()
        parser.AddParsedSubObject(hidden)
        Dim deleteButton As System.Web.UI.WebControls.LinkButton = __BuildControlLinkButtonDelete()
        parser.AddParsedSubObject(deleteButton)
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderContent4))
    End Sub

    Private Sub __RenderContent4(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(2).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 169103, 303, False)
        __w.Write(LinkButtonDelete.ClientID.Replace("_", "$"))
        __w.Write("', '');" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal __ctrl As System.Web.UI.Control)
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderContent5))
    End Sub

    Private Sub __RenderContent5(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        MyBase.WriteUTF8ResourceString(__w, 169406, 6284, False)
        __w.Write(hiddenIds.ClientID)
        __w.Write(""").val("""");" & vbCrLf & "            else" & vbCrLf & "                $(""#")
        __w.Write(hiddenIds.ClientID)
        __w.Write(""").val(hiddenIds.join("","")); ;" & vbCrLf & "        }" & vbCrLf & "        function deleteSelected() {" & vbCrLf & vbCrLf & "            selectIds();" & vbCrLf & "            if (!window.confirm(""确定要删除吗？""))" & vbCrLf & "                            return false;" & vbCrLf & "                if ($(""#")
        __w.Write(hiddenIds.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 175690, 360, False)
        __w.Write(hiddenIds.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 176050, 339, False)
        __w.Write(hiddenIds.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 176389, 1263, False)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_column_columnlist_aspx)
        __ctrl.MasterPageFile = "../list.master"
        __ctrl.EnableEventValidation = False
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent5)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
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
        Return 1760293797
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
