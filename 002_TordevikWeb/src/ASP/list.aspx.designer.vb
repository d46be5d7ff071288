Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI

Namespace Global.ASP
    Public Class admin_variables_list_aspx
        Inherits Global.Tordevik.Web.Manage.variables.list
        Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/admin/variables/list.aspx"
            If Not admin_variables_list_aspx.__initialized Then
                admin_variables_list_aspx.__stringResource = Me.ReadStringResource()
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/variables/list.aspx"
                dependencies(1) = "~/admin/list.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                admin_variables_list_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                admin_variables_list_aspx.__initialized = True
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; 常量管理</div>" & vbCrLf))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControlContent3(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <a href=""add.aspx?returnUrl=list.aspx"">添加常量</a>" & vbCrLf))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlHiddenFieldId() As WebControls.HiddenField
            Dim ctrl As New WebControls.HiddenField()
            Me.HiddenFieldId = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "HiddenFieldId"
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlLinkButtonDel() As WebControls.LinkButton
            Dim ctrl As New WebControls.LinkButton()
            Me.LinkButtonDel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LinkButtonDel"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display:none;")
            RemoveHandler ctrl.Click, AddressOf Me.btnDel_Click
            AddHandler ctrl.Click, AddressOf Me.btnDel_Click
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control3() As WebControls.Literal
            Dim ctrl As New WebControls.Literal()
            ctrl.TemplateControl = Me
            ctrl.ID = "lblSiteSelect"
            ctrl.Visible = False
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim siteSelect As WebControls.Literal = Me.__BuildControl__control3()
            parser.AddParsedSubObject(siteSelect)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(511594, 512, False))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control5() As WebControls.Literal
            Dim ctrl As New WebControls.Literal()
            ctrl.TemplateControl = Me
            ctrl.ID = "childs"
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control4(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim childs As WebControls.Literal = Me.__BuildControl__control5()
            parser.AddParsedSubObject(childs)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control6(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </table>" & vbCrLf & "        "))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlrepeater() As WebControls.Repeater
            Dim ctrl As New WebControls.Repeater()
            Me.repeater = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control4))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control6))
            ctrl.ID = "repeater"
            RemoveHandler ctrl.ItemDataBound, AddressOf Me.repeater_ItemDataBound1
            AddHandler ctrl.ItemDataBound, AddressOf Me.repeater_ItemDataBound1
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControlContent4(ByVal __ctrl As Control)
            Dim hiddenField As WebControls.HiddenField = Me.__BuildControlHiddenFieldId()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(hiddenField)
            Dim deleteButton As WebControls.LinkButton = Me.__BuildControlLinkButtonDel()
            parser.AddParsedSubObject(deleteButton)
            Dim list As WebControls.Repeater = Me.__BuildControlrepeater()
            parser.AddParsedSubObject(list)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent4))
        End Sub

        Private Sub __RenderContent4(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            Me.WriteUTF8ResourceString(__w, 512106, 6029, False)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "    ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "        <script type=""text/javascript"">" & vbCrLf & "            function del(id) {" & vbCrLf & "                $(""#")
            __w.Write(Me.HiddenFieldId.ClientID)
            __w.Write(""").val(id);" & vbCrLf & "                if (!window.confirm('确定要删除吗？'))" & vbCrLf & "                    return false;" & vbCrLf & "                __doPostBack(""")
            __w.Write(Me.LinkButtonDel.ClientID.Replace("_", "$"))
            __w.Write(""","""");" & vbCrLf & "            }" & vbCrLf & "        </script>" & vbCrLf & "    ")
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbCrLf)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControlContent5(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControlTree(ByVal __ctrl As admin_variables_list_aspx)
            __ctrl.MasterPageFile = "../list.master"
            __ctrl.Title = ""
            Me.InitializeCulture()
            Me.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent3)))
            Me.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent4)))
            Me.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent5)))
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(admin_variables_list_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(admin_variables_list_aspx.__fileDependencies)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return -863654414
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
