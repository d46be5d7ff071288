' Defines the concrete page for editing a user's contact details in the admin area. It derives
' from Tordevik.Web.Manage.Users.editcontactinfo, uses form.master as its master page and fills
' two content regions. The "navigator" region is written straight to the output as a breadcrumb
' and a tab strip of links to the user's other edit pages, all carrying the same userId value. The
' "content" region is a control tree of eleven text boxes, a submit button, a back button and a
' validator summary, mixed with static HTML. The constructor loads shared resources once per type,
' FrameworkInitialize attaches them to each instance before the tree is built, and the base class
' reaches the controls through its fields and click handlers.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class admin_users_editcontactinfo_aspx
    Inherits Tordevik.Web.Manage.Users.editcontactinfo
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by every instance of this page type and set True by the first constructor, so the
    ''' string resource and the dependency list are loaded only once.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Page string resource, read once and handed to each instance by SetStringResourcePointer so
    ''' that CreateResourceBasedLiteralControl can cut static HTML out of it.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped list of the files the page depends on, built once in the constructor and attached to
    ''' every instance in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        ' Set on every instance, outside the one-time block; the relative master path
        ' "../form.master" is resolved against this path.
        Me.AppRelativeVirtualPath = "~/admin/Users/editcontactinfo.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' Four entries (indices 0 to 3): the page itself, the two master files and the footer
            ' user control.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Users/editcontactinfo.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Typed access to the request's profile; the CType throws InvalidCastException if
    ''' Context.Profile is not a DefaultProfile.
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        ' Uses a render delegate instead of child controls, so the navigator markup is written to
        ' the writer at render time and keeps no control state.
        __ctrl.SetRenderMethodDelegate(AddressOf Me.__RenderContent1)
    End Sub

    ''' <summary>
    ''' Writes the breadcrumb and tab strip, calling GetInt("userId", 0) once per link (five times
    ''' in all) so every tab targets the same user; only the contact-info tab gets the highlighted
    ''' inline style.
    ''' </summary>
    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt;<a href=""list.aspx"">用户管理</a> &gt; 修改用户联系信息" & vbCrLf & "    </div>" & vbCrLf & "    <div class=""m_insidemenu"">" & vbCrLf & "        <a href=""editbaseinfo.aspx?userId=")
        __w.Write(Me.GetInt("userId", 0))
        __w.Write(""">修改基本信息</a> <a href=""editsafeinfo.aspx?userId=")
        __w.Write(Me.GetInt("userId", 0))
        __w.Write(""">" & vbCrLf & "            修改安全信息</a> <a href=""editdetailinfo.aspx?userId=")
        __w.Write(Me.GetInt("userId", 0))
        __w.Write(""">修改详细信息</a>" & vbCrLf & "        <a style=""background-color: #B1E8D2; border: 1px solid #99B4C0;"" href=""editcontactinfo.aspx?userId=")
        __w.Write(Me.GetInt("userId", 0))
        __w.Write(""">" & vbCrLf & "            修改联系信息</a> <a href=""editscore.aspx?userId=")
        __w.Write(Me.GetInt("userId", 0))
        __w.Write(""">修改积分信息</a>" & vbCrLf & "    </div>" & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtLocation() As TextBox
        Dim ctrl As New TextBox()
        ' Storing the new box in the base-class field is what lets the base page read and fill it;
        ' the text box builders below follow the same pattern.
        Me.txtLocation = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtLocation"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtAddress() As TextBox
        Dim ctrl As New TextBox()
        Me.txtAddress = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtAddress"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPostNum() As TextBox
        Dim ctrl As New TextBox()
        Me.txtPostNum = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPostNum"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTelphone() As TextBox
        Dim ctrl As New TextBox()
        Me.txtTelphone = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTelphone"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtYahooIM() As TextBox
        Dim ctrl As New TextBox()
        Me.txtYahooIM = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtYahooIM"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSkype() As TextBox
        Dim ctrl As New TextBox()
        Me.txtSkype = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSkype"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtMobile() As TextBox
        Dim ctrl As New TextBox()
        Me.txtMobile = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtMobile"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtMSN() As TextBox
        Dim ctrl As New TextBox()
        Me.txtMSN = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtMSN"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtQQ() As TextBox
        Dim ctrl As New TextBox()
        Me.txtQQ = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtQQ"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtWebsite() As TextBox
        Dim ctrl As New TextBox()
        Me.txtWebsite = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtWebsite"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFax() As TextBox
        Dim ctrl As New TextBox()
        Me.txtFax = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtFax"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        Me.btnOk = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnOk"
        ctrl.Text = "提 交"
        ' Set only on the submit button; the back button below is a standard WebControls Button
        ' without this setting.
        ctrl.EnableClientValidate = True
        ' Removing before adding leaves exactly one btnOk_Click subscription on this control, so
        ' one click runs the base handler once on postback.
        RemoveHandler ctrl.Click, AddressOf Me.btnOk_Click
        AddHandler ctrl.Click, AddressOf Me.btnOk_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Button
        Dim ctrl As New Button()
        Me.btnBack = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnBack"
        ctrl.Text = "返 回"
        ' Goes through IAttributeAccessor, so the value is stored in the Attributes collection and
        ' rendered as given, not merged through the Style collection.
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "height: 26px")
        RemoveHandler ctrl.Click, AddressOf Me.btnBack_Click
        AddHandler ctrl.Click, AddressOf Me.btnBack_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
        Dim ctrl As New Tordevik.Control.Validator.ValidatorSummary()
        Me.summary1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "summary1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        ' Each AddParsedSubObject appends a child, so the order of calls here is the order of the
        ' rendered form: literal, box, literal, box, and so on.
        Dim parser As IParserAccessor = __ctrl
        ' Static HTML is taken from the shared string resource as offset and length slices laid
        ' end to end, for example 536840 + 306 = 537146, the next offset, continuing up to the
        ' slice at 540155 of length 333 before the fax box.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(536840, 306, False))
        Dim locationBox As TextBox = Me.__BuildControltxtLocation()
        parser.AddParsedSubObject(locationBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(537146, 324, False))
        Dim addressBox As TextBox = Me.__BuildControltxtAddress()
        parser.AddParsedSubObject(addressBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(537470, 339, False))
        Dim postNumBox As TextBox = Me.__BuildControltxtPostNum()
        parser.AddParsedSubObject(postNumBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(537809, 333, False))
        Dim telphoneBox As TextBox = Me.__BuildControltxtTelphone()
        parser.AddParsedSubObject(telphoneBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(538142, 349, False))
        Dim yahooBox As TextBox = Me.__BuildControltxtYahooIM()
        parser.AddParsedSubObject(yahooBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(538491, 353, False))
        Dim skypeBox As TextBox = Me.__BuildControltxtSkype()
        parser.AddParsedSubObject(skypeBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(538844, 336, False))
        Dim mobileBox As TextBox = Me.__BuildControltxtMobile()
        parser.AddParsedSubObject(mobileBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(539180, 329, False))
        Dim msnBox As TextBox = Me.__BuildControltxtMSN()
        parser.AddParsedSubObject(msnBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(539509, 322, False))
        Dim qqBox As TextBox = Me.__BuildControltxtQQ()
        parser.AddParsedSubObject(qqBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(539831, 324, False))
        Dim websiteBox As TextBox = Me.__BuildControltxtWebsite()
        parser.AddParsedSubObject(websiteBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(540155, 333, False))
        Dim faxBox As TextBox = Me.__BuildControltxtFax()
        parser.AddParsedSubObject(faxBox)
        ' After the fax box the static HTML is inline LiteralControl text rather than resource
        ' slices; it closes the fax row and opens the centred button row.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <span id=""txtFaxTip"" class=""msgNone"">请填写正确的传真 </span>" & vbCrLf & "                    " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""center"" colspan=""3"">" & vbCrLf & "                    "))
        Dim okButton As Tordevik.Control.Button = Me.__BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    &nbsp;" & vbCrLf & "                    "))
        Dim backButton As Button = Me.__BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        ' Added after the table is closed, so the validator summary renders below the form.
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsummary1()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_users_editcontactinfo_aspx)
        ' Resolved against the page path ~/admin/Users/, this gives ~/admin/form.master, the file
        ' listed as dependency 1.
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        ' The first argument names the master page's placeholder that receives this template; the
        ' builder runs when that placeholder instantiates it.
        Me.AddContentTemplate("navigator", New CompiledTemplateBuilder(AddressOf Me.__BuildControlContent1))
        Me.AddContentTemplate("content", New CompiledTemplateBuilder(AddressOf Me.__BuildControlContent2))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The order matters: the resource pointer has to be set before any content builder calls
        ' CreateResourceBasedLiteralControl, and the dependencies are added after the tree is
        ' built.
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1905715596
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Passes the request unchanged to the base page pipeline.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
