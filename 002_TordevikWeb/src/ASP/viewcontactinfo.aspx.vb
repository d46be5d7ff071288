' Builds the admin page that displays contact details on top of its base page class. The
' constructor records the virtual path and, the first time any instance is built, stores a string
' resource and four file dependencies in shared fields. FrameworkInitialize hands that resource to
' the base page, builds the control tree and attaches the dependencies. The content template lays
' out a two-column table of read-only labels: location, address, postcode, phone, several
' messenger accounts, mobile, website and fax. It ends with a back button whose click goes to the
' base class's bntBack_Click. The labels start empty here and are filled from the base class
' through the same-named fields.
Imports Tordevik.Web
Namespace Global.ASP
    Public Class admin_profile_viewcontactinfo_aspx
        Inherits Tordevik.Web.Manage.profile.viewcontactinfo
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' False until the first constructor run fills the two shared fields below. Every later
        ''' instance reuses them.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Resource read once. The navigator template and the opening of the content table are both
        ''' drawn from it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the dependency paths, attached to each instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            ' Set per instance so that "../form.master" resolves against ~/admin/profile/.
            MyBase.AppRelativeVirtualPath = "~/admin/profile/viewcontactinfo.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' Four slots, 0 to 3: this page, both master pages and the footer control.
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/profile/viewcontactinfo.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Typed profile accessor. The CType throws if Context.Profile is another profile type.
        ''' </summary>
        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' The HttpApplication object serving the current request.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        ''' <summary>
        ''' The navigator slot is filled entirely from the string resource. This works only because
        ''' SetStringResourcePointer runs before the master page instantiates the template.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(367653, 397, False))
        End Sub

        ''' <summary>
        ''' Each label builder follows the same steps: create the label, store it in the same-named
        ''' field, set its template control and theme skin, then give it that name as its ID.
        ''' Base-class code reaches the label only through that field.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblLocation() As System.Web.UI.WebControls.Label
            Dim label As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            lblLocation = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblLocation"
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblAddress() As System.Web.UI.WebControls.Label
            Dim label As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            lblAddress = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblAddress"
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblPostNum() As System.Web.UI.WebControls.Label
            Dim label As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            lblPostNum = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblPostNum"
            Return label
        End Function

        ''' <summary>
        ''' The field and ID keep the spelling lblTelphone. Renaming one without the other breaks
        ''' the link between the markup ID and the field.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblTelphone() As System.Web.UI.WebControls.Label
            Dim label As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            lblTelphone = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblTelphone"
            Return label
        End Function

        ''' <summary>
        ''' Label for the row captioned "yahoo messenger account".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblYahooIM() As System.Web.UI.WebControls.Label
            Dim label As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            lblYahooIM = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblYahooIM"
            Return label
        End Function

        ''' <summary>
        ''' Label for the row captioned "Skype account".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblSkype() As System.Web.UI.WebControls.Label
            Dim label As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            lblSkype = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblSkype"
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblMobile() As System.Web.UI.WebControls.Label
            Dim label As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            lblMobile = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblMobile"
            Return label
        End Function

        ''' <summary>
        ''' Label for the MSN row; the QQ row below is built the same way.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblMSN() As System.Web.UI.WebControls.Label
            Dim label As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            lblMSN = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblMSN"
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblQQ() As System.Web.UI.WebControls.Label
            Dim label As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            lblQQ = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblQQ"
            Return label
        End Function

        ''' <summary>
        ''' Label for the row captioned "website".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblWebsite() As System.Web.UI.WebControls.Label
            Dim label As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            lblWebsite = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblWebsite"
            Return label
        End Function

        ''' <summary>
        ''' Label for the row captioned "fax", which is the last data row before the button.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblFax() As System.Web.UI.WebControls.Label
            Dim label As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            lblFax = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblFax"
            Return label
        End Function

        ''' <summary>
        ''' Back button built from the standard WebControls Button, labelled "back". The field and
        ''' ID are bntBack, matching the handler name bntBack_Click.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbntBack() As System.Web.UI.WebControls.Button
            Dim button As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            bntBack = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "bntBack"
            button.Text = "返 回"
            ' The button is new, so removing and then re-adding leaves exactly one bntBack_Click
            ' subscription.
            RemoveHandler button.Click, AddressOf MyBase.bntBack_Click
            AddHandler button.Click, AddressOf MyBase.bntBack_Click
            Return button
        End Function

        ''' <summary>
        ''' Fills the content slot. The resource literal opens the table, then each label is
        ''' followed by fixed HTML that closes its row and opens the next with a Chinese caption.
        ''' The caption for a label therefore sits in the literal before it, so moving a label means
        ''' moving that literal with it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The opening markup, up to the cell that holds lblLocation, comes from the shared
            ' string resource rather than an inline string.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(368050, 307, False))
            Dim locationLabel As System.Web.UI.WebControls.Label = __BuildControllblLocation()
            parser.AddParsedSubObject(locationLabel)
            ' Closes the location row and opens the "contact address" row for lblAddress.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    联系地址" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim addressLabel As System.Web.UI.WebControls.Label = __BuildControllblAddress()
            parser.AddParsedSubObject(addressLabel)
            ' Opens the "postcode" row for lblPostNum.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    邮编" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim postNumLabel As System.Web.UI.WebControls.Label = __BuildControllblPostNum()
            parser.AddParsedSubObject(postNumLabel)
            ' Opens the "phone" row for lblTelphone.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    电话" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim telphoneLabel As System.Web.UI.WebControls.Label = __BuildControllblTelphone()
            parser.AddParsedSubObject(telphoneLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    yahoo messenger帐号" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim yahooLabel As System.Web.UI.WebControls.Label = __BuildControllblYahooIM()
            parser.AddParsedSubObject(yahooLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    Skype帐号" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim skypeLabel As System.Web.UI.WebControls.Label = __BuildControllblSkype()
            parser.AddParsedSubObject(skypeLabel)
            ' Opens the "mobile" row for lblMobile.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    手机" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim mobileLabel As System.Web.UI.WebControls.Label = __BuildControllblMobile()
            parser.AddParsedSubObject(mobileLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    MSN" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim msnLabel As System.Web.UI.WebControls.Label = __BuildControllblMSN()
            parser.AddParsedSubObject(msnLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    QQ" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim qqLabel As System.Web.UI.WebControls.Label = __BuildControllblQQ()
            parser.AddParsedSubObject(qqLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    网址" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim websiteLabel As System.Web.UI.WebControls.Label = __BuildControllblWebsite()
            parser.AddParsedSubObject(websiteLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    传真" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim faxLabel As System.Web.UI.WebControls.Label = __BuildControllblFax()
            parser.AddParsedSubObject(faxLabel)
            ' The final row spans both columns and centers the back button.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"" style=""text-align: center;"">" & vbCrLf & "                    "))
            Dim backButton As System.Web.UI.WebControls.Button = __BuildControlbntBack()
            parser.AddParsedSubObject(backButton)
            ' Closes the table and its enclosing div; this page has no validation summary.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Sets the master page and the title "untitled page", then registers the navigator and
        ''' content templates. Those names must match ContentPlaceHolder IDs in ~/admin/form.master.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As admin_profile_viewcontactinfo_aspx)
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' A single whitespace literal is the only direct child. All visible content comes
            ' through the two templates.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Order matters: base setup, then the resource pointer used by both templates, then the
        ''' tree, then the shared dependencies.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        ''' <summary>
        ''' Returns a fixed integer to the base page; nothing here derives it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1266880074
        End Function

        ''' <summary>
        ''' Delegates the request unchanged to the base page.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
