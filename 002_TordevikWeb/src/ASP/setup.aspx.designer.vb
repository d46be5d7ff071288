Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class install_setup_aspx
    Inherits Global.Tordevik.Install.install
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Protected btnNext0 As Global.System.Web.UI.WebControls.Button

    Protected Button6 As Global.System.Web.UI.WebControls.Button

    Protected Button1 As Global.System.Web.UI.WebControls.Button

    Protected Button4 As Global.System.Web.UI.WebControls.Button

    Protected Button2 As Global.System.Web.UI.WebControls.Button

    Protected Button5 As Global.System.Web.UI.WebControls.Button

    Protected Button3 As Global.System.Web.UI.WebControls.Button

    Protected Form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/install/setup.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(0) As String
            dependencies(0) = "~/install/setup.aspx"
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
    Private Function __BuildControlbtnNext0() As System.Web.UI.WebControls.Button
        Dim button As New System.Web.UI.WebControls.Button()
        btnNext0 = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnNext0"
        button.CssClass = "button"
        button.Text = "下一步"
        button.Enabled = False
        RemoveHandler button.Click, AddressOf MyBase.Step1
        AddHandler button.Click, AddressOf MyBase.Step1
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButton6() As System.Web.UI.WebControls.Button
        Dim button As New System.Web.UI.WebControls.Button()
        Button6 = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "Button6"
        button.CssClass = "button"
        button.Text = "重新检测"
        RemoveHandler button.Click, AddressOf MyBase.ReCheckFolder
        AddHandler button.Click, AddressOf MyBase.ReCheckFolder
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButton1() As System.Web.UI.WebControls.Button
        Dim button As New System.Web.UI.WebControls.Button()
        Button1 = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "Button1"
        button.CssClass = "button"
        button.Text = "下一步"
        RemoveHandler button.Click, AddressOf MyBase.Step2
        AddHandler button.Click, AddressOf MyBase.Step2
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButton4() As System.Web.UI.WebControls.Button
        Dim button As New System.Web.UI.WebControls.Button()
        Button4 = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "Button4"
        button.CssClass = "button"
        button.Text = "上一步"
        RemoveHandler button.Click, AddressOf MyBase.BackToStep1
        AddHandler button.Click, AddressOf MyBase.BackToStep1
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButton2() As System.Web.UI.WebControls.Button
        Dim button As New System.Web.UI.WebControls.Button()
        Button2 = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "Button2"
        button.CssClass = "button"
        button.Text = "下一步"
        button.OnClientClick = "javascript:return PageIsValid('step2');"
        RemoveHandler button.Click, AddressOf MyBase.Step3
        AddHandler button.Click, AddressOf MyBase.Step3
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButton5() As System.Web.UI.WebControls.Button
        Dim button As New System.Web.UI.WebControls.Button()
        Button5 = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "Button5"
        button.CssClass = "button"
        button.Text = "上一步"
        RemoveHandler button.Click, AddressOf MyBase.BackToStep2
        AddHandler button.Click, AddressOf MyBase.BackToStep2
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButton3() As System.Web.UI.WebControls.Button
        Dim button As New System.Web.UI.WebControls.Button()
        Button3 = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "Button3"
        button.CssClass = "button"
        button.Text = "开始安装"
        button.OnClientClick = "javascript:return  PageIsValid('step3');"
        RemoveHandler button.Click, AddressOf MyBase.Step4
        AddHandler button.Click, AddressOf MyBase.Step4
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlForm1() As System.Web.UI.HtmlControls.HtmlForm
        Dim formControl As New System.Web.UI.HtmlControls.HtmlForm()
        Form1 = formControl
        formControl.ID = "Form1"
        Dim nextButton As System.Web.UI.WebControls.Button = __BuildControlbtnNext0()
        Dim parser As System.Web.UI.IParserAccessor = formControl
        parser.AddParsedSubObject(nextButton)
        Dim recheckButton As System.Web.UI.WebControls.Button = __BuildControlButton6()
        parser.AddParsedSubObject(recheckButton)
        Dim step2Button As System.Web.UI.WebControls.Button = __BuildControlButton1()
        parser.AddParsedSubObject(step2Button)
        Dim backToStep1Button As System.Web.UI.WebControls.Button = __BuildControlButton4()
        parser.AddParsedSubObject(backToStep1Button)
        Dim step3Button As System.Web.UI.WebControls.Button = __BuildControlButton2()
        parser.AddParsedSubObject(step3Button)
        Dim backToStep2Button As System.Web.UI.WebControls.Button = __BuildControlButton5()
        parser.AddParsedSubObject(backToStep2Button)
        Dim installButton As System.Web.UI.WebControls.Button = __BuildControlButton3()
        parser.AddParsedSubObject(installButton)
        formControl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderForm1))
        Return formControl
    End Function

    Private Sub __RenderForm1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        MyBase.WriteUTF8ResourceString(__w, 228332, 640, False)
        __w.Write(If(MyBase.[step] = 0, "onclick", String.Empty))
        __w.Write("""><a >欢迎界面</a></li>" & vbCrLf & "                <li class=""menu_jt"">" & vbCrLf & "                    <img src=""images/jt.jpg"" /></li>" & vbCrLf & "                <li class=""menu_list ")
        __w.Write(If(MyBase.[step] = 1, "onclick", String.Empty))
        __w.Write("""><a >环境检测</a></li>" & vbCrLf & "                <li class=""menu_jt"">" & vbCrLf & "                    <img src=""images/jt.jpg"" /></li>" & vbCrLf & "                <li class=""menu_list ")
        __w.Write(If(MyBase.[step] = 2, "onclick", String.Empty))
        __w.Write("""><a >数据库信息</a></li>" & vbCrLf & "                <li class=""menu_jt"">" & vbCrLf & "                    <img src=""images/jt.jpg"" /></li>" & vbCrLf & "                <li class=""menu_list ")
        __w.Write(If(MyBase.[step] = 3, "onclick", String.Empty))
        __w.Write("""><a >配置网站信息</a></li>" & vbCrLf & "                <li class=""menu_jt"">" & vbCrLf & "                    <img src=""images/jt.jpg"" /></li>" & vbCrLf & "                <li class=""menu_list ")
        __w.Write(If(MyBase.[step] = 4, "onclick", String.Empty))
        __w.Write("""><a >安装</a></li>" & vbCrLf & "            </ul>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""right"">" & vbCrLf & "            <div class=""top_bg"">" & vbCrLf & "                <img src=""images/top_bg.jpg"" /></div>" & vbCrLf & "            <div class=""mid"" style=""display: ")
        __w.Write(If(MyBase.[step] = 0, "", "none"))
        MyBase.WriteUTF8ResourceString(__w, 228972, 4635, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                        <input type=""checkbox"" value=""1"" name=""accept"" id=""accept"" /><label for=""accept"">我已阅读并同意以上协议</label>" & vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & "            <div class=""mid"" style=""display: ")
        __w.Write(If(MyBase.[step] = 1, "", "none"))
        MyBase.WriteUTF8ResourceString(__w, 233607, 389, False)
        __w.Write(MyBase.SystemCheckResult)
        __w.Write(vbCrLf & "                    </table>" & vbCrLf & "                    <div>" & vbCrLf & "                        ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                        ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & "            <div class=""mid"" style=""display: ")
        __w.Write(If(MyBase.[step] = 2, "", "none"))
        MyBase.WriteUTF8ResourceString(__w, 233996, 778, False)
        __w.Write(System.Web.HttpUtility.HtmlEncode(MyBase.db_server))
        MyBase.WriteUTF8ResourceString(__w, 234774, 1126, False)
        __w.Write(System.Web.HttpUtility.HtmlEncode(MyBase.db_manager_userid))
        MyBase.WriteUTF8ResourceString(__w, 235900, 1174, False)
        __w.Write(System.Web.HttpUtility.HtmlEncode(MyBase.db_manager_password))
        MyBase.WriteUTF8ResourceString(__w, 237074, 456, False)
        __w.Write(System.Web.HttpUtility.HtmlEncode(MyBase.db_initial_catalog))
        MyBase.WriteUTF8ResourceString(__w, 237530, 381, False)
        __w.Write(If(MyBase.db_createdb, "checked", ""))
        MyBase.WriteUTF8ResourceString(__w, 237911, 1208, False)
        __w.Write(System.Web.HttpUtility.HtmlEncode(MyBase.db_userid))
        MyBase.WriteUTF8ResourceString(__w, 239119, 1151, False)
        __w.Write(System.Web.HttpUtility.HtmlEncode(MyBase.db_password))
        MyBase.WriteUTF8ResourceString(__w, 240270, 972, False)
        __w.Write(System.Web.HttpUtility.HtmlEncode(MyBase.errorInfo))
        __w.Write(vbCrLf & "                                </font>" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                    <div>" & vbCrLf & "                        ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                        ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & "            <div class=""mid"" style=""display: ")
        __w.Write(If(MyBase.[step] = 3, "", "none"))
        MyBase.WriteUTF8ResourceString(__w, 241242, 533, False)
        __w.Write(System.Web.HttpUtility.HtmlEncode(MyBase.admin_username))
        MyBase.WriteUTF8ResourceString(__w, 241775, 1200, False)
        __w.Write(System.Web.HttpUtility.HtmlEncode(MyBase.admin_password))
        MyBase.WriteUTF8ResourceString(__w, 242975, 1133, False)
        __w.Write(System.Web.HttpUtility.HtmlEncode(MyBase.admin_password))
        MyBase.WriteUTF8ResourceString(__w, 244108, 1315, False)
        __w.Write(System.Web.HttpUtility.HtmlEncode(MyBase.site_title))
        MyBase.WriteUTF8ResourceString(__w, 245423, 1098, False)
        __w.Write(System.Web.HttpUtility.HtmlEncode(MyBase.site_domain))
        MyBase.WriteUTF8ResourceString(__w, 246521, 523, False)
        __w.Write(System.Web.HttpUtility.HtmlEncode(MyBase.site_path))
        MyBase.WriteUTF8ResourceString(__w, 247044, 309, True)
        __w.Write(System.Web.HttpUtility.HtmlEncode(MyBase.errorInfo))
        __w.Write(vbCrLf & "                                </font>" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                    <div>" & vbCrLf & "                        ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                        ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & vbCrLf & vbCrLf & "             <div class=""mid"" style=""display: ")
        __w.Write(If(MyBase.[step] = 4, "", "none"))
        MyBase.WriteUTF8ResourceString(__w, 247353, 396, False)
        __w.Write(System.Web.HttpUtility.HtmlEncode(MyBase.admin_username))
        __w.Write("<br />" & vbCrLf & "                        <br />" & vbCrLf & "                                    网站管理员密码：")
        __w.Write(System.Web.HttpUtility.HtmlEncode(MyBase.admin_password))
        MyBase.WriteUTF8ResourceString(__w, 247749, 653, False)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As install_setup_aspx)
        Me.InitializeCulture()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(248402, 978, False))
        Dim formControl As System.Web.UI.HtmlControls.HtmlForm = __BuildControlForm1()
        parser.AddParsedSubObject(formControl)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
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
        Return 21783029
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
