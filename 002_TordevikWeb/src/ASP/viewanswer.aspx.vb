' Builds the control tree for the admin page that shows a single submitted survey answer sheet.
' The page is laid out inside the form.master master page. The constructor does one-time shared
' setup, and FrameworkInitialize then registers two content templates, "navigator" and "content".
' Each template builder creates Literal controls and stores them in fields inherited from
' viewanswer, so the base class can fill them with the survey name, answer ID, date, source IP and
' user name. A Repeater lists question and answer rows, and a back button is wired to the base
' class's click handler.
Imports Tordevik.Web
Namespace Global.ASP
    Public Class admin_survey_viewanswer_aspx
        Inherits Tordevik.Web.Manage.Survey.viewanswer
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance of the page. It is set after the first constructor call, so
        ''' later requests reuse the cached string resource and dependency list instead of
        ''' rebuilding them.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Sets the app-relative path on each instance. Only the first construction reads the
        ''' string resource and wraps the four files this page depends on; these are the page
        ''' itself, both master pages and the footer user control.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Survey/viewanswer.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/Survey/viewanswer.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Gives typed access to the current request's profile by casting Context.Profile to
        ''' DefaultProfile.
        ''' </summary>
        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        ''' <summary>
        ''' Stores the new Literal in the inherited LiteralSurveyName field, so the base class can
        ''' set the survey name shown in the breadcrumb.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLiteralSurveyName() As System.Web.UI.WebControls.Literal
            Dim ctrl As New System.Web.UI.WebControls.Literal()
            LiteralSurveyName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "LiteralSurveyName"
            Return ctrl
        End Function

        ''' <summary>
        ''' Template for the "navigator" placeholder. It emits a breadcrumb path of home, then a
        ''' link to surveylist.aspx, then the survey name literal, then the trailing "view answer
        ''' sheet" label.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""surveylist.aspx"">问卷调查管理</a> &gt;" & vbCrLf & "        "))
            Dim surveyName As System.Web.UI.WebControls.Literal = __BuildControlLiteralSurveyName()
            parser.AddParsedSubObject(surveyName)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&gt; 查看答卷</div>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' The literals for ID, date, IP and user name each assign themselves to an inherited field
        ''' of the same name before returning. This is how the base class reaches the single
        ''' instance that sits in the "content" template.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLiteralID() As System.Web.UI.WebControls.Literal
            Dim ctrl As New System.Web.UI.WebControls.Literal()
            LiteralID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "LiteralID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLiteralDate() As System.Web.UI.WebControls.Literal
            Dim ctrl As New System.Web.UI.WebControls.Literal()
            LiteralDate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "LiteralDate"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLiteralIP() As System.Web.UI.WebControls.Literal
            Dim ctrl As New System.Web.UI.WebControls.Literal()
            LiteralIP = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "LiteralIP"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLiteralUserName() As System.Web.UI.WebControls.Literal
            Dim ctrl As New System.Web.UI.WebControls.Literal()
            LiteralUserName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "LiteralUserName"
            Return ctrl
        End Function

        ''' <summary>
        ''' Unlike the header literals, the question and answer literals are not stored in page
        ''' fields. The item template creates a fresh pair for every repeater item, so one field
        ''' could only hold the last pair.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLiteralQuestion() As System.Web.UI.WebControls.Literal
            Dim ctrl As New System.Web.UI.WebControls.Literal()
            ctrl.TemplateControl = Me
            ctrl.ID = "LiteralQuestion"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLiteralAnswer() As System.Web.UI.WebControls.Literal
            Dim ctrl As New System.Web.UI.WebControls.Literal()
            ctrl.TemplateControl = Me
            ctrl.ID = "LiteralAnswer"
            Return ctrl
        End Function

        ''' <summary>
        ''' Called once per Repeater item. It yields one table row: a 100px right-aligned cell
        ''' holding the question, then a cell with colspan 3 holding the answer. The header rows
        ''' above use four cells each (label, value, label, value), so 1 + 3 lines each answer row
        ''' up with their full width.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlItemTemplate(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""textright"" style=""width:100px"">" & vbCrLf & "                            "))
            Dim question As System.Web.UI.WebControls.Literal = __BuildControlLiteralQuestion()
            parser.AddParsedSubObject(question)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td colspan=""3"">" & vbCrLf & "                            "))
            Dim answer As System.Web.UI.WebControls.Literal = __BuildControlLiteralAnswer()
            parser.AddParsedSubObject(answer)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                "))
        End Sub

        ''' <summary>
        ''' The item template is a CompiledTemplateBuilder over __BuildControlItemTemplate, so rows
        ''' are built only when the repeater instantiates items during data binding.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRepeater1() As System.Web.UI.WebControls.Repeater
            Dim ctrl As New System.Web.UI.WebControls.Repeater()
            Repeater1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlItemTemplate))
            ctrl.ID = "Repeater1"
            ' The control is new, so the RemoveHandler finds nothing to remove. The pair leaves
            ' exactly one subscription of the base class's ItemDataBound handler, which runs for
            ' each bound row.
            RemoveHandler ctrl.ItemDataBound, AddressOf MyBase.Repeater1_ItemDataBound
            AddHandler ctrl.ItemDataBound, AddressOf MyBase.Repeater1_ItemDataBound
            Return ctrl
        End Function

        ''' <summary>
        ''' ApplyStyleSheetSkin applies any stylesheet theme skin before the Text and Click handler
        ''' are set. The label "返 回" means "back", and the same Remove/Add pairing leaves one Click
        ''' subscription to btnBack_Click.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As Tordevik.Control.Button
            Dim ctrl As New Tordevik.Control.Button()
            btnBack = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnBack"
            ctrl.Text = "返 回"
            RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Template for the "content" placeholder. It opens with a literal read from the shared
        ''' string resource, then interleaves static table markup with the ID, date, IP and user
        ''' name literals. After those come the answer Repeater and, after the table closes, the
        ''' back button inside a submitWrap div.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Pulls its text from the string resource that FrameworkInitialize attaches with
            ' SetStringResourcePointer, so that pointer must already be set when this template
            ' runs.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(249672, 300, False))
            Dim idLiteral As System.Web.UI.WebControls.Literal = __BuildControlLiteralID()
            parser.AddParsedSubObject(idLiteral)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    &nbsp;" & vbCrLf & "                </td>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    日期" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim dateLiteral As System.Web.UI.WebControls.Literal = __BuildControlLiteralDate()
            parser.AddParsedSubObject(dateLiteral)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    &nbsp;" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    来源IP" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim ipLiteral As System.Web.UI.WebControls.Literal = __BuildControlLiteralIP()
            parser.AddParsedSubObject(ipLiteral)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    &nbsp;" & vbCrLf & "                </td>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    用户名" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim userNameLiteral As System.Web.UI.WebControls.Literal = __BuildControlLiteralUserName()
            parser.AddParsedSubObject(userNameLiteral)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    &nbsp;" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            "))
            Dim repeater As System.Web.UI.WebControls.Repeater = __BuildControlRepeater1()
            parser.AddParsedSubObject(repeater)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
            Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' "../form.master" resolves against ~/admin/Survey/viewanswer.aspx to ~/admin/form.master,
        ''' the same file listed in the dependencies. InitializeCulture runs before the content
        ''' templates are registered.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_survey_viewanswer_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "../form.master"
            Me.InitializeCulture()
            ' The placeholder IDs "navigator" and "content" must match ContentPlaceHolder IDs in
            ' the master page for these templates to render.
            MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Order matters here. The string resource pointer is set before the tree is built, so
        ''' resource-based literals can read from it. The file dependencies are added last, so
        ''' changes to any of the four files invalidate the compiled page.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1099472521
        End Function

        ''' <summary>
        ''' Implements IHttpHandler by handing the whole request to the Page base class, which runs
        ''' the normal page lifecycle.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
