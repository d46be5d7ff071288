Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_survey_answerlist_aspx
    Inherits Global.Tordevik.Web.Manage.Survey.answerlist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/admin/Survey/answerlist.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Survey/answerlist.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralSurveyName() As System.Web.UI.WebControls.Literal
        Dim control As New System.Web.UI.WebControls.Literal()
        LiteralSurveyName = control
        control.TemplateControl = Me
        control.ID = "LiteralSurveyName"
        Return control
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""surveylist.aspx"">问卷调查管理</a> &gt;" & vbCrLf & "        "))
        Dim literal As System.Web.UI.WebControls.Literal = __BuildControlLiteralSurveyName()
        parser.AddParsedSubObject(literal)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&gt; 答卷管理</div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnDel() As System.Web.UI.WebControls.LinkButton
        Dim control As New System.Web.UI.WebControls.LinkButton()
        btnDel = control
        control.TemplateControl = Me
        control.ApplyStyleSheetSkin(Me)
        control.ID = "btnDel"
        control.OnClientClick = "return confirm('确定要删除所选中的答卷吗？')"
        Dim parser As System.Web.UI.IParserAccessor = control
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除"))
        RemoveHandler control.Click, AddressOf Me.btnDel_Click
        AddHandler control.Click, AddressOf Me.btnDel_Click
        Return control
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <input type=""checkbox"" id=""checkAll"" onclick=""checkFan(this);"" /><label for=""checkAll"">全选</label>┊"))
        Dim deleteButton As System.Web.UI.WebControls.LinkButton = __BuildControlbtnDel()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.WebControls.CheckBox
        Dim control As New System.Web.UI.WebControls.CheckBox()
        control.TemplateControl = Me
        control.ApplyStyleSheetSkin(Me)
        control.ID = "CheckBox1"
        Return control
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim checkBox As System.Web.UI.WebControls.CheckBox = __BuildControl__control5()
        parser.AddParsedSubObject(checkBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.Width = New System.Web.UI.WebControls.Unit(30.0R, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.WebControls.TemplateField
        Dim field As New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control4), Nothing)
        field.HeaderText = "选择"
        __BuildControl__control6(field.ItemStyle)
        __BuildControl__control7(field.HeaderStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As System.Web.UI.WebControls.BoundField
        Dim field As New System.Web.UI.WebControls.BoundField()
        field.DataField = "ID"
        field.HeaderStyle.CssClass = "head"
        field.HeaderStyle.Width = New System.Web.UI.WebControls.Unit(60.0R, System.Web.UI.WebControls.UnitType.Pixel)
        field.ItemStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        field.HeaderText = "编号"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As System.Web.UI.WebControls.BoundField
        Dim field As New System.Web.UI.WebControls.BoundField()
        field.DataField = "IP"
        field.HeaderStyle.CssClass = "head"
        field.HeaderText = "IP地址"
        field.ItemStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As System.Web.UI.WebControls.BoundField
        Dim field As New System.Web.UI.WebControls.BoundField()
        field.DataField = "UserName"
        field.HeaderStyle.CssClass = "head"
        field.HeaderStyle.Width = New System.Web.UI.WebControls.Unit(200.0R, System.Web.UI.WebControls.UnitType.Pixel)
        field.HeaderText = "用户名"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As System.Web.UI.WebControls.BoundField
        Dim field As New System.Web.UI.WebControls.BoundField()
        field.DataField = "VoteDate"
        field.HeaderStyle.CssClass = "head"
        field.HtmlEncode = False
        field.DataFormatString = "{0:yyyy-MM-dd HH:mm:ss}"
        field.ItemStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        field.HeaderText = "日期"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As System.Web.UI.WebControls.LinkButton
        Dim control As New System.Web.UI.WebControls.LinkButton()
        control.TemplateControl = Me
        control.ApplyStyleSheetSkin(Me)
        control.ID = "LinkView"
        control.CommandName = "View"
        Dim parser As System.Web.UI.IParserAccessor = control
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("查看"))
        Return control
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As System.Web.UI.WebControls.LinkButton
        Dim control As New System.Web.UI.WebControls.LinkButton()
        control.TemplateControl = Me
        control.ApplyStyleSheetSkin(Me)
        control.ID = "LinkDelete"
        control.CommandName = "Delete"
        control.OnClientClick = "return window.confirm('确定要删除此记录吗？');"
        Dim parser As System.Web.UI.IParserAccessor = control
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除"))
        Return control
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim viewButton As System.Web.UI.WebControls.LinkButton = __BuildControl__control14()
        parser.AddParsedSubObject(viewButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As System.Web.UI.WebControls.LinkButton = __BuildControl__control15()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.Width = New System.Web.UI.WebControls.Unit(120.0R, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As System.Web.UI.WebControls.TemplateField
        Dim field As New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control13), Nothing)
        field.HeaderText = "操作"
        __BuildControl__control16(field.HeaderStyle)
        __BuildControl__control17(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
        Dim selectField As System.Web.UI.WebControls.TemplateField = __BuildControl__control3()
        __ctrl.Add(selectField)
        Dim idField As System.Web.UI.WebControls.BoundField = __BuildControl__control8()
        __ctrl.Add(idField)
        Dim ipField As System.Web.UI.WebControls.BoundField = __BuildControl__control9()
        __ctrl.Add(ipField)
        Dim userNameField As System.Web.UI.WebControls.BoundField = __BuildControl__control10()
        __ctrl.Add(userNameField)
        Dim dateField As System.Web.UI.WebControls.BoundField = __BuildControl__control11()
        __ctrl.Add(dateField)
        Dim actionField As System.Web.UI.WebControls.TemplateField = __BuildControl__control12()
        __ctrl.Add(actionField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlGridView1() As Global.Tordevik.Control.GridView
        Dim control As New Global.Tordevik.Control.GridView()
        GridView1 = control
        control.TemplateControl = Me
        control.ApplyStyleSheetSkin(Me)
        control.ID = "GridView1"
        control.AutoGenerateColumns = False
        Dim keyNames(0) As String
        keyNames(0) = "ID"
        control.DataKeyNames = keyNames
        control.CssClass = "tab"
        control.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
        __BuildControl__control2(control.Columns)
        RemoveHandler control.RowCommand, AddressOf Me.GridView1_RowCommand
        AddHandler control.RowCommand, AddressOf Me.GridView1_RowCommand
        RemoveHandler control.RowDataBound, AddressOf Me.GridView1_RowDataBound
        AddHandler control.RowDataBound, AddressOf Me.GridView1_RowDataBound
        Return control
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim grid As Global.Tordevik.Control.GridView = __BuildControlGridView1()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlpager() As Global.Wuqi.Webdiyer.AspNetPager
        Dim control As New Global.Wuqi.Webdiyer.AspNetPager()
        pager = control
        control.TemplateControl = Me
        control.ApplyStyleSheetSkin(Me)
        control.ID = "pager"
        control.PageSize = 30
        control.UrlPaging = True
        Dim parser As System.Web.UI.IParserAccessor = control
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        RemoveHandler control.PageChanging, AddressOf Me.pager_PageChanging
        AddHandler control.PageChanging, AddressOf Me.pager_PageChanging
        Return control
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal __ctrl As System.Web.UI.Control)
        Dim pagerControl As Global.Wuqi.Webdiyer.AspNetPager = __BuildControlpager()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(pagerControl)
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent5))
    End Sub

    Private Sub __RenderContent5(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "        function checkFan(obj) {" & vbCrLf & "            var table = $get(""")
        __w.Write(GridView1.ClientID)
        __w.Write(""");" & vbCrLf & "            $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "                $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "            });" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_survey_answerlist_aspx)
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "../list.master"
        Me.InitializeCulture()
        Me.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent3)))
        Me.AddContentTemplate("contentlist", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent4)))
        Me.AddContentTemplate("pages", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent5)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1093010779
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
