' Builds the admin page for changing one user's password, security email, password question and
' answer. It sits on top of the editsafeinfo base class, which holds the control fields and the
' click handlers. The constructor caches the string resource and the file dependency list once per
' type. FrameworkInitialize then sets the master page and registers two content templates,
' "navigator" and "content". The navigator template writes tab links to the sibling edit pages,
' each carrying the userId. The content template creates the input boxes, their validator
' containers and the two buttons, and assigns each control to its base-class field as it is made,
' with validation messages routed to the summary control built last.
Imports Tordevik.Web
Namespace Global.ASP
    Public Class admin_users_editsafeinfo_aspx
        Inherits Tordevik.Web.Manage.Users.editsafeinfo
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance of the page type: only the first constructed instance runs the
        ''' one-time setup, and later instances reuse the cached resource and dependencies.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the string resource read in the constructor; FrameworkInitialize points each page
        ''' instance at it so the resource-based literals in the content template can read their
        ''' markup.
        ''' </summary>
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/admin/Users/editsafeinfo.aspx"
            ' This guard reads the resource and wraps the dependencies once per type, not on every
            ' request's page instance.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' Four slots, indexes 0 to 3: the page file, the two master files and the footer
                ' user control, so a change to any of them is tied to this page.
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/Users/editsafeinfo.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Typed access to the request's profile; the cast assumes Context.Profile is a
        ''' DefaultProfile.
        ''' </summary>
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
        ''' Instead of adding child controls, the navigator content gets a render delegate, so its
        ''' markup is written directly at render time by __RenderContent1.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent1))
        End Sub

        ''' <summary>
        ''' Writes the breadcrumb and five tab links to the sibling edit pages, each href ending in
        ''' the userId value; for example, if GetInt returns 42, the second link becomes
        ''' editsafeinfo.aspx?userId=42. GetInt("userId", 0) is called once per link, so five times
        ''' per render.
        ''' </summary>
        Private Sub __RenderContent1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            __w.Write(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt;<a href=""list.aspx"">用户管理</a> &gt; 修改用户安全信息" & vbCrLf & "    </div>" & vbCrLf & "    <div class=""m_insidemenu"">" & vbCrLf & "        <a href=""editbaseinfo.aspx?userId=")
            __w.Write(MyBase.GetInt("userId", 0))
            ' Only the link to this page carries the inline background and border style, which
            ' marks it as the current tab.
            __w.Write(""">修改基本信息</a> <a style=""background-color: #B1E8D2;" & vbCrLf & "            border: 1px solid #99B4C0;"" href=""editsafeinfo.aspx?userId=")
            __w.Write(MyBase.GetInt("userId", 0))
            __w.Write(""">" & vbCrLf & "            修改安全信息</a> <a href=""editdetailinfo.aspx?userId=")
            __w.Write(MyBase.GetInt("userId", 0))
            __w.Write(""">修改详细信息</a>" & vbCrLf & "        <a href=""editcontactinfo.aspx?userId=")
            __w.Write(MyBase.GetInt("userId", 0))
            __w.Write(""">修改联系信息</a> <a href=""editscore.aspx?userId=")
            __w.Write(MyBase.GetInt("userId", 0))
            __w.Write(""">" & vbCrLf & "            修改积分信息</a>" & vbCrLf & "    </div>" & vbCrLf)
        End Sub

        ''' <summary>
        ''' Stores the box in the base-class field txtPassword before configuring it, so the base
        ''' handlers read this same instance. Password mode masks the input and, as standard for
        ''' ASP.NET password boxes, does not refill it after a postback.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPassword() As System.Web.UI.WebControls.TextBox
            Dim box As New System.Web.UI.WebControls.TextBox()
            txtPassword = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtPassword"
            box.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPasswordTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim span As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtPasswordTip = span
            span.TemplateControl = Me
            span.ID = "txtPasswordTip"
            Dim parser As System.Web.UI.IParserAccessor = span
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("保留为空则不修改密码"))
            Return span
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtRePassword() As System.Web.UI.WebControls.TextBox
            Dim box As New System.Web.UI.WebControls.TextBox()
            txtRePassword = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtRePassword"
            box.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtRePasswordTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim span As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtRePasswordTip = span
            span.TemplateControl = Me
            span.ID = "txtRePasswordTip"
            Return span
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Tordevik.Control.Validator.CompareClientValidator
            Dim validator As New Tordevik.Control.Validator.CompareClientValidator()
            validator.DestinationId = "txtPassword"
            validator.ErrorMessage = "两次输入的密码不一致。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.CompareClientValidator = Me.__BuildControl__control3()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer3() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer3 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer3"
            container.ContainerId = "summary1"
            container.Description = "确认密码"
            container.ControlToValidate = "txtRePassword"
            Me.__BuildControl__control2(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSafeEmail() As System.Web.UI.WebControls.TextBox
            Dim box As New System.Web.UI.WebControls.TextBox()
            txtSafeEmail = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtSafeEmail"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSafeEmailTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim span As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtSafeEmailTip = span
            span.TemplateControl = Me
            span.ID = "txtSafeEmailTip"
            Return span
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
            validator.Regex = "^[a-zA-Z0-9_\\-]{1,}@[a-zA-Z0-9_\\-]{1,}\\.[a-zA-Z0-9_\\-.]{1,}$"
            validator.ErrorMessage = "电子邮箱格式不正确。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control5()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer5() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer5 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer5"
            container.ContainerId = "summary1"
            container.Description = "安全电子邮箱"
            container.Nullable = True
            container.ControlToValidate = "txtSafeEmail"
            Me.__BuildControl__control4(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPasswordQuestion() As System.Web.UI.WebControls.TextBox
            Dim box As New System.Web.UI.WebControls.TextBox()
            txtPasswordQuestion = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtPasswordQuestion"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPasswordAnswer() As System.Web.UI.WebControls.TextBox
            Dim box As New System.Web.UI.WebControls.TextBox()
            txtPasswordAnswer = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtPasswordAnswer"
            box.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnOk() As Tordevik.Control.Button
            Dim btn As New Tordevik.Control.Button()
            btnOk = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnOk"
            btn.Text = "提 交"
            btn.EnableClientValidate = True
            ' Removing the handler before adding it leaves exactly one subscription to
            ' btnOk_Click, so one click runs the base handler once.
            RemoveHandler btn.Click, AddressOf MyBase.btnOk_Click
            AddHandler btn.Click, AddressOf MyBase.btnOk_Click
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As System.Web.UI.WebControls.Button
            Dim btn As New System.Web.UI.WebControls.Button()
            btnBack = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnBack"
            btn.Text = "返 回"
            RemoveHandler btn.Click, AddressOf MyBase.btnBack_Click
            AddHandler btn.Click, AddressOf MyBase.btnBack_Click
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
            Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
            summary1 = summary
            summary.TemplateControl = Me
            summary.ApplyStyleSheetSkin(Me)
            summary.ID = "summary1"
            Return summary
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The opening markup of the form table is taken from the string resource that
            ' FrameworkInitialize attached, not from an inline string.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(536281, 288, False))
            Dim passwordBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtPassword()
            parser.AddParsedSubObject(passwordBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim passwordTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtPasswordTip()
            parser.AddParsedSubObject(passwordTip)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(536569, 271, False))
            Dim rePasswordBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtRePassword()
            parser.AddParsedSubObject(rePasswordBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim rePasswordTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtRePasswordTip()
            parser.AddParsedSubObject(rePasswordTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim rePasswordContainer As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer3()
            parser.AddParsedSubObject(rePasswordContainer)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    安全电子邮箱" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim safeEmailBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtSafeEmail()
            parser.AddParsedSubObject(safeEmailBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim safeEmailTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtSafeEmailTip()
            parser.AddParsedSubObject(safeEmailTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim safeEmailContainer As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer5()
            parser.AddParsedSubObject(safeEmailContainer)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    密码问题" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim questionBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtPasswordQuestion()
            parser.AddParsedSubObject(questionBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                  " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    密码答案" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim answerBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtPasswordAnswer()
            parser.AddParsedSubObject(answerBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "             " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""center"" colspan=""2"">" & vbCrLf & "                    "))
            Dim okButton As Tordevik.Control.Button = Me.__BuildControlbtnOk()
            parser.AddParsedSubObject(okButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    &nbsp;" & vbCrLf & "                    "))
            Dim backButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "    "))
            Dim summary As Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsummary1()
            parser.AddParsedSubObject(summary)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_users_editsafeinfo_aspx)
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            Me.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1736764530
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal requestContext As System.Web.HttpContext)
            MyBase.ProcessRequest(requestContext)
        End Sub
    End Class
End Namespace
