Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
    Partial Public Class admin_customfields_fieldclassedit_aspx

#Region " Web Form Designer Generated Code "

        <DebuggerNonUserCodeAttribute()> Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)


            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & " <div id=""m_position"">" & vbCrLf & "       首页 &gt; <a href=""fieldclasslist.aspx"">用户自定义分类管理</a>  &gt; 修改用户自定义分类管理</div>" & vbCrLf))

        End Sub

        <DebuggerNonUserCodeAttribute()> Private Function __BuildControltxtClassName() As System.Web.UI.WebControls.TextBox

            Dim __ctrl As System.Web.UI.WebControls.TextBox
            __ctrl = New System.Web.UI.WebControls.TextBox()

            Me.txtClassName = __ctrl

            __ctrl.TemplateControl = Me

            __ctrl.ApplyStyleSheetSkin(Me)

            __ctrl.ID = "txtClassName"

            Return __ctrl
        End Function

        <DebuggerNonUserCodeAttribute()> Private Function __BuildControlbtnOk() As Tordevik.Control.Button

            Dim __ctrl As Tordevik.Control.Button
            __ctrl = New Tordevik.Control.Button()

            Me.btnOk = __ctrl

            __ctrl.TemplateControl = Me

            __ctrl.ApplyStyleSheetSkin(Me)

            __ctrl.ID = "btnOk"

            __ctrl.EnableClientValidate = True

            __ctrl.Text = "提 交"

            AddHandler __ctrl.Click, New System.EventHandler(AddressOf Me.btnOk_Click)

            Return __ctrl
        End Function

        <DebuggerNonUserCodeAttribute()> Private Function __BuildControlbtnBack() As Tordevik.Control.Button

            Dim __ctrl As Tordevik.Control.Button
            __ctrl = New Tordevik.Control.Button()

            Me.btnBack = __ctrl

            __ctrl.TemplateControl = Me

            __ctrl.ApplyStyleSheetSkin(Me)

            __ctrl.ID = "btnBack"

            __ctrl.Text = "返 回"

            AddHandler __ctrl.Click, New System.EventHandler(AddressOf Me.btnBack_Click)

            Return __ctrl
        End Function

        <DebuggerNonUserCodeAttribute()> Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary

            Dim __ctrl As Tordevik.Control.Validator.ValidatorSummary
            __ctrl = New Tordevik.Control.Validator.ValidatorSummary()

            Me.summary1 = __ctrl

            __ctrl.TemplateControl = Me

            __ctrl.ApplyStyleSheetSkin(Me)

            __ctrl.ID = "summary1"

            Return __ctrl
        End Function

        <DebuggerNonUserCodeAttribute()> Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)


            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(51122, 312, False))

            Dim txtClassName As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtClassName()

            __parser.AddParsedSubObject(txtClassName)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>            " & vbCrLf & "                 " & vbCrLf & "            </tr>" & vbCrLf & " " & _
                            "            <tr>" & vbCrLf & "                <td colspan=""3"" align=""center"">" & vbCrLf & "                    "))

            Dim btnOk As Tordevik.Control.Button = Me.__BuildControlbtnOk()

            __parser.AddParsedSubObject(btnOk)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&nbsp;" & vbCrLf & "                    "))

            Dim btnBack As Tordevik.Control.Button = Me.__BuildControlbtnBack()

            __parser.AddParsedSubObject(btnBack)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    " & _
                            "</div>" & vbCrLf & "     "))

            Dim summary1 As Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsummary1()

            __parser.AddParsedSubObject(summary1)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))

        End Sub

        <DebuggerNonUserCodeAttribute()> Private Sub __BuildControlTree(ByVal __ctrl As admin_customfields_fieldclassedit_aspx)

            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()


            Me.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControlContent1))


            Me.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControlContent2))

            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)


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


            Return 314094990
        End Function

        <DebuggerNonUserCodeAttribute()> Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)


            MyBase.ProcessRequest(context)

        End Sub

        Private Shared __initialized As Boolean

        Private Shared __stringResource As System.Object

        Private Shared __fileDependencies As System.Object

        <DebuggerNonUserCodeAttribute()> Public Sub New()


            Me.AppRelativeVirtualPath = "~/admin/CustomFields/fieldclassedit.aspx"

            If Not (__initialized) Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(3) As System.String
                dependencies(0) = "~/admin/CustomFields/fieldclassedit.aspx"
                dependencies(1) = "~/admin/form.master"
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
