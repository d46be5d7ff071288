Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
    Partial Public Class admin_customfields_fieldclasslist_aspx

#Region " Web Form Designer Generated Code "

        <DebuggerNonUserCodeAttribute()> Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)


            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; 自定义字段分类</div>" & vbCrLf))

        End Sub

        <DebuggerNonUserCodeAttribute()> Private Function __BuildControllinkCreateField() As System.Web.UI.HtmlControls.HtmlAnchor

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlAnchor
            __ctrl = New System.Web.UI.HtmlControls.HtmlAnchor()

            Me.linkCreateField = __ctrl

            __ctrl.TemplateControl = Me

            __ctrl.ID = "linkCreateField"

            __ctrl.HRef = "fieldclassadd.aspx"

            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("新增自定义字段分类"))

            Return __ctrl
        End Function

        <DebuggerNonUserCodeAttribute()> Private Function __BuildControlbtnDel() As System.Web.UI.WebControls.LinkButton

            Dim __ctrl As System.Web.UI.WebControls.LinkButton
            __ctrl = New System.Web.UI.WebControls.LinkButton()

            Me.btnDel = __ctrl

            __ctrl.TemplateControl = Me

            __ctrl.ApplyStyleSheetSkin(Me)

            __ctrl.ID = "btnDel"

            __ctrl.OnClientClick = "return confirm('确定要删除用户自定义字段分类吗')"

            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除自定义字段分类"))

            AddHandler __ctrl.Click, New System.EventHandler(AddressOf Me.btnDel_Click)

            Return __ctrl
        End Function

        <DebuggerNonUserCodeAttribute()> Private Sub __BuildControlContent3(ByVal __ctrl As System.Web.UI.Control)


            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""che" & _
                            "ckAll"">全选</label>┊"))

            Dim linkCreateField As System.Web.UI.HtmlControls.HtmlAnchor = Me.__BuildControllinkCreateField()

            __parser.AddParsedSubObject(linkCreateField)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("┊"))

            Dim btnDel As System.Web.UI.WebControls.LinkButton = Me.__BuildControlbtnDel()

            __parser.AddParsedSubObject(btnDel)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))

        End Sub

        <DebuggerNonUserCodeAttribute()> Private Function __BuildControl__control5() As System.Web.UI.WebControls.CheckBox

            Dim __ctrl As System.Web.UI.WebControls.CheckBox
            __ctrl = New System.Web.UI.WebControls.CheckBox()


            __ctrl.TemplateControl = Me

            __ctrl.ApplyStyleSheetSkin(Me)

            __ctrl.ID = "CheckBox1"

            Return __ctrl
        End Function

        <DebuggerNonUserCodeAttribute()> Private Sub __BuildControl__control4(ByVal __ctrl As System.Web.UI.Control)


            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))

            Dim CheckBox1 As System.Web.UI.WebControls.CheckBox = Me.__BuildControl__control5()

            __parser.AddParsedSubObject(CheckBox1)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))

        End Sub

        <DebuggerNonUserCodeAttribute()> Private Sub __BuildControl__control6(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            __ctrl.Width = New System.Web.UI.WebControls.Unit(30, System.Web.UI.WebControls.UnitType.Pixel)
        End Sub

        <DebuggerNonUserCodeAttribute()> Private Sub __BuildControl__control7(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            __ctrl.CssClass = "head"
        End Sub

        <DebuggerNonUserCodeAttribute()> Private Function __BuildControl__control3() As System.Web.UI.WebControls.TemplateField

            Dim __ctrl As System.Web.UI.WebControls.TemplateField
            __ctrl = New System.Web.UI.WebControls.TemplateField()

            __ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control4), Nothing)

            __ctrl.HeaderText = "选择"

            Me.__BuildControl__control6(__ctrl.ItemStyle)

            Me.__BuildControl__control7(__ctrl.HeaderStyle)

            Return __ctrl
        End Function

        <DebuggerNonUserCodeAttribute()> Private Function __BuildControl__control10() As System.Web.UI.WebControls.Label

            Dim __ctrl As System.Web.UI.WebControls.Label
            __ctrl = New System.Web.UI.WebControls.Label()


            __ctrl.TemplateControl = Me

            __ctrl.ApplyStyleSheetSkin(Me)

            __ctrl.ID = "LabelClassName"

            __ctrl.CssClass = "ContextMenuLabel"

            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control10

            Return __ctrl
        End Function

        Public Sub __DataBinding__control10(ByVal sender As Object, ByVal e As System.EventArgs)

            Dim Container As System.Web.UI.IDataItemContainer

            Dim __ctrl As System.Web.UI.WebControls.Label
            __ctrl = CType(sender, System.Web.UI.WebControls.Label)
            Container = CType(__ctrl.BindingContainer, System.Web.UI.IDataItemContainer)


            __ctrl.Text = System.Convert.ToString(Me.Eval("ClassName"), System.Globalization.CultureInfo.CurrentCulture)

        End Sub

        <DebuggerNonUserCodeAttribute()> Private Function __BuildControl__control11() As AjaxControlToolkit.DropDownExtender

            Dim __ctrl As AjaxControlToolkit.DropDownExtender
            __ctrl = New AjaxControlToolkit.DropDownExtender()

            __ctrl.TemplateControl = Me

            __ctrl.ApplyStyleSheetSkin(Me)

            __ctrl.ID = "DDE"

            __ctrl.TargetControlID = "LabelClassName"

            __ctrl.DropDownControlID = "DropPanel"

            Return __ctrl
        End Function

        <DebuggerNonUserCodeAttribute()> Private Function __BuildControl__control13() As System.Web.UI.WebControls.LinkButton

            Dim __ctrl As System.Web.UI.WebControls.LinkButton
            __ctrl = New System.Web.UI.WebControls.LinkButton()


            __ctrl.ApplyStyleSheetSkin(Me)

            __ctrl.ID = "linkView"

            __ctrl.CommandName = "ViewItem"

            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "ContextMenuItem")

            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("查看自定义字段"))

            Return __ctrl
        End Function

        <DebuggerNonUserCodeAttribute()> Private Function __BuildControl__control14() As System.Web.UI.WebControls.LinkButton

            Dim __ctrl As System.Web.UI.WebControls.LinkButton
            __ctrl = New System.Web.UI.WebControls.LinkButton()


            __ctrl.ApplyStyleSheetSkin(Me)

            __ctrl.ID = "linkAdd"

            __ctrl.CommandName = "AddItem"

            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "ContextMenuItem")

            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("新增自定义字段"))

            Return __ctrl
        End Function

        <DebuggerNonUserCodeAttribute()> Private Function __BuildControl__control12() As System.Web.UI.WebControls.Panel

            Dim __ctrl As System.Web.UI.WebControls.Panel
            __ctrl = New System.Web.UI.WebControls.Panel()

            __ctrl.TemplateControl = Me

            __ctrl.ApplyStyleSheetSkin(Me)

            __ctrl.ID = "DropPanel"

            __ctrl.CssClass = "ContextMenuPanel"

            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "display: none;" & vbCrLf & "                        text-align: left; visibility: hidden;")

            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        " & vbCrLf & "                        " & vbCrLf & "                        "))

            Dim linkView As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control13()

            __parser.AddParsedSubObject(linkView)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))

            Dim linkAdd As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control14()

            __parser.AddParsedSubObject(linkAdd)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))

            Return __ctrl
        End Function

        <DebuggerNonUserCodeAttribute()> Private Sub __BuildControl__control9(ByVal __ctrl As System.Web.UI.Control)


            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))

            Dim LabelClassName As System.Web.UI.WebControls.Label = Me.__BuildControl__control10()

            __parser.AddParsedSubObject(LabelClassName)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))

            Dim DDE As AjaxControlToolkit.DropDownExtender = Me.__BuildControl__control11()

            __parser.AddParsedSubObject(DDE)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))

            Dim DropPanel As System.Web.UI.WebControls.Panel = Me.__BuildControl__control12()

            __parser.AddParsedSubObject(DropPanel)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))

        End Sub

        <DebuggerNonUserCodeAttribute()> Private Sub __BuildControl__control15(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCodeAttribute()> Private Sub __BuildControl__control16(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            __ctrl.CssClass = "head"
        End Sub

        <DebuggerNonUserCodeAttribute()> Private Function __BuildControl__control8() As System.Web.UI.WebControls.TemplateField

            Dim __ctrl As System.Web.UI.WebControls.TemplateField
            __ctrl = New System.Web.UI.WebControls.TemplateField()

            __ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control9), Nothing)

            __ctrl.HeaderText = "自定义字段分类名称"

            Me.__BuildControl__control15(__ctrl.ItemStyle)

            Me.__BuildControl__control16(__ctrl.HeaderStyle)

            Return __ctrl
        End Function

        <DebuggerNonUserCodeAttribute()> Private Function __BuildControl__control19() As System.Web.UI.WebControls.LinkButton

            Dim __ctrl As System.Web.UI.WebControls.LinkButton
            __ctrl = New System.Web.UI.WebControls.LinkButton()

            __ctrl.TemplateControl = Me

            __ctrl.ApplyStyleSheetSkin(Me)

            __ctrl.ID = "linkEdit"

            __ctrl.CommandName = "EditItem"

            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("修改"))

            Return __ctrl
        End Function

        <DebuggerNonUserCodeAttribute()> Private Function __BuildControl__control20() As System.Web.UI.WebControls.LinkButton

            Dim __ctrl As System.Web.UI.WebControls.LinkButton
            __ctrl = New System.Web.UI.WebControls.LinkButton()

            __ctrl.TemplateControl = Me

            __ctrl.ApplyStyleSheetSkin(Me)

            __ctrl.ID = "LinkDelete"

            __ctrl.CommandName = "DeleteItem"

            __ctrl.OnClientClick = "return window.confirm('确定要删除用户自定义字段分类吗');"

            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除"))

            Return __ctrl
        End Function

        <DebuggerNonUserCodeAttribute()> Private Sub __BuildControl__control18(ByVal __ctrl As System.Web.UI.Control)


            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))

            Dim linkEdit As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control19()

            __parser.AddParsedSubObject(linkEdit)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))

            Dim LinkDelete As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control20()

            __parser.AddParsedSubObject(LinkDelete)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))

        End Sub

        <DebuggerNonUserCodeAttribute()> Private Sub __BuildControl__control21(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            __ctrl.CssClass = "head"
        End Sub

        <DebuggerNonUserCodeAttribute()> Private Sub __BuildControl__control22(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

            __ctrl.CssClass = ""
            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            __ctrl.Width = New System.Web.UI.WebControls.Unit(80, System.Web.UI.WebControls.UnitType.Pixel)
        End Sub

        <DebuggerNonUserCodeAttribute()> Private Function __BuildControl__control17() As System.Web.UI.WebControls.TemplateField

            Dim __ctrl As System.Web.UI.WebControls.TemplateField
            __ctrl = New System.Web.UI.WebControls.TemplateField()

            __ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control18), Nothing)

            __ctrl.HeaderText = "操作"

            Me.__BuildControl__control21(__ctrl.HeaderStyle)

            Me.__BuildControl__control22(__ctrl.ItemStyle)

            Return __ctrl
        End Function

        <DebuggerNonUserCodeAttribute()> Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)

            Dim __ctrl1 As System.Web.UI.WebControls.TemplateField

            __ctrl1 = Me.__BuildControl__control3()

            __ctrl.Add(__ctrl1)

            Dim __ctrl2 As System.Web.UI.WebControls.TemplateField

            __ctrl2 = Me.__BuildControl__control8()

            __ctrl.Add(__ctrl2)

            Dim __ctrl3 As System.Web.UI.WebControls.TemplateField

            __ctrl3 = Me.__BuildControl__control17()

            __ctrl.Add(__ctrl3)

        End Sub

        <DebuggerNonUserCodeAttribute()> Private Function __BuildControlclassList() As Tordevik.Control.GridView

            Dim __ctrl As Tordevik.Control.GridView
            __ctrl = New Tordevik.Control.GridView()

            Me.classList = __ctrl

            __ctrl.TemplateControl = Me

            __ctrl.ApplyStyleSheetSkin(Me)

            __ctrl.ID = "classList"

            __ctrl.AutoGenerateColumns = False

            __ctrl.DataKeyNames = New String() {"FieldClassId"}

            __ctrl.CssClass = "tab"

            __ctrl.Width = New System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Percentage)

            Me.__BuildControl__control2(__ctrl.Columns)

            AddHandler __ctrl.RowCommand, New System.Web.UI.WebControls.GridViewCommandEventHandler(AddressOf Me.classList_RowCommand)

            AddHandler __ctrl.RowDataBound, New System.Web.UI.WebControls.GridViewRowEventHandler(AddressOf Me.classList_RowDataBound)

            Return __ctrl
        End Function

        <DebuggerNonUserCodeAttribute()> Private Sub __BuildControlContent4(ByVal __ctrl As System.Web.UI.Control)


            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))

            Dim classList As Tordevik.Control.GridView = Me.__BuildControlclassList()

            __parser.AddParsedSubObject(classList)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("    " & vbCrLf))

        End Sub

        <DebuggerNonUserCodeAttribute()> Private Function __BuildControlfieldClassPage() As Wuqi.Webdiyer.AspNetPager

            Dim __ctrl As Wuqi.Webdiyer.AspNetPager
            __ctrl = New Wuqi.Webdiyer.AspNetPager()

            Me.fieldClassPage = __ctrl

            __ctrl.TemplateControl = Me

            __ctrl.ApplyStyleSheetSkin(Me)

            __ctrl.ID = "fieldClassPage"

            __ctrl.UrlPaging = True

            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))

            AddHandler __ctrl.PageChanging, New Wuqi.Webdiyer.PageChangingEventHandler(AddressOf Me.fieldClassPage_PageChanging)

            Return __ctrl
        End Function

        <DebuggerNonUserCodeAttribute()> Private Sub __BuildControlContent5(ByVal __ctrl As System.Web.UI.Control)

            Dim fieldClassPage As Wuqi.Webdiyer.AspNetPager = Me.__BuildControlfieldClassPage()

            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

            __parser.AddParsedSubObject(fieldClassPage)

            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderContent5))

        End Sub

        Private Sub __RenderContent5(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)

            __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "function checkFan(o" & _
                    "bj)" & vbCrLf & "     {" & vbCrLf & "        var table =  $get(""")

            __w.Write(Me.classList.ClientID)

            __w.Write(""");" & vbCrLf & "        $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "            $(this" & _
                    ").attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "        });" & vbCrLf & "    }" & vbCrLf & "    </script>" & vbCrLf & "    ")

            parameterContainer.Controls(0).RenderControl(__w)

            __w.Write(vbCrLf)

        End Sub

        <DebuggerNonUserCodeAttribute()> Private Sub __BuildControlTree(ByVal __ctrl As admin_customfields_fieldclasslist_aspx)

            __ctrl.MasterPageFile = "../list.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()


            Me.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControlContent1))


            Me.AddContentTemplate("menu", New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControlContent3))


            Me.AddContentTemplate("contentlist", New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControlContent4))


            Me.AddContentTemplate("pages", New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControlContent5))

            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)


            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))


            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))


            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))

        End Sub

        <DebuggerNonUserCodeAttribute()> Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()

            Me.SetStringResourcePointer(__stringResource, 0)


            __BuildControlTree(Me)

            Me.AddWrappedFileDependencies(__fileDependencies)

        End Sub

        <DebuggerNonUserCodeAttribute()> Public Overrides Function GetTypeHashCode() As Integer


            Return -339255412
        End Function

        <DebuggerNonUserCodeAttribute()> Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)


            MyBase.ProcessRequest(context)

        End Sub

        Private Shared __initialized As Boolean

        Private Shared __stringResource As System.Object

        Private Shared __fileDependencies As System.Object

        <DebuggerNonUserCodeAttribute()> Public Sub New()


            Me.AppRelativeVirtualPath = "~/admin/CustomFields/fieldclasslist.aspx"

            If Not (__initialized) Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(3) As System.String
                dependencies(0) = "~/admin/CustomFields/fieldclasslist.aspx"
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

#End Region

    End Class

End Namespace
