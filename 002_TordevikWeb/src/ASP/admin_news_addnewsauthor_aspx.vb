' Builds and renders the admin form for adding a news author, placing its controls into the two
' content regions of a master page. The constructor loads a shared string resource and a list of
' file dependencies once, and they are then shared by every instance. FrameworkInitialize points
' the page at that resource and then builds the control tree. That tree hands out one builder for
' each content region. When the content region renders, __RenderContent2 interleaves literal HTML,
' slices of the resource and the child controls, addressing the controls by position, so the order
' in which __BuildControlContent2 adds controls and the indexes used by __RenderContent2 must
' change together.
Imports Tordevik.Web
Namespace Global.ASP
    Public Class admin_news_addnewsauthor_aspx
        Inherits Global.Tordevik.Web.Manage.News.addnewsauthor
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across all instances in the application domain: set True once the first
        ''' constructed page has filled the two fields below, so later instances skip that work.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the string resource that WriteUTF8ResourceString reads from by byte offset. It is
        ''' filled once in the constructor and attached to each instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the four virtual paths listed in the constructor. It is built once and
        ''' added to each instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' The page's own app-relative path. It is set on every instance, outside the one-time
            ' block, because it is instance state and not shared.
            MyBase.AppRelativeVirtualPath = "~/admin/News/addnewsauthor.aspx"
            ' Only the first instance does the expensive reads. Every later one reuses the shared
            ' resource and the dependency list.
            If Not admin_news_addnewsauthor_aspx.__initialized Then
                admin_news_addnewsauthor_aspx.__stringResource = MyBase.ReadStringResource()
                ' In VB, Dim dependencies(3) gives four slots, indexes 0 to 3. The list is the
                ' page itself, its master form.master, main.Master, and the foot.ascx user
                ' control.
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/News/addnewsauthor.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                ' The wrapped dependencies go into shared state so the same object can be handed
                ' to AddWrappedFileDependencies on every request.
                admin_news_addnewsauthor_aspx.__fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                admin_news_addnewsauthor_aspx.__initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Typed access to the request's profile. The cast assumes Context.Profile is a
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

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Breadcrumb for the "navigator" region: a link back to newsauthorlist.aspx followed
            ' by the current page title. The &gt; entities render as ">" separators.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt;<a href=""newsauthorlist.aspx"">作者管理</a> &gt;" & vbCrLf & "    新增作者" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAuthorName() As Global.Tordevik.Control.TextBox
            Dim box As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
            Me.txtAuthorName = box
            ' TemplateControl is set before the skin is applied, so the control resolves skins and
            ' relative paths against this page.
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtAuthorName"
            ' MaxLength 50 matches the validator's UpperBound of 50 in __BuildControl__control3,
            ' so the browser stops input at the same length the validator allows.
            box.MaxLength = 50
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAuthorNameTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim span As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            Me.txtAuthorNameTip = span
            span.TemplateControl = Me
            span.ID = "txtAuthorNameTip"
            Return span
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Global.Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
            ' Range rule for the pen name: the length must be from LowerBound 1 to UpperBound 50.
            ' For example, an empty box (length 0) fails, a 50-character name passes, and a 51st
            ' character cannot be typed because of MaxLength.
            validator.ErrorMessage = "作者笔名不能为空，长度在1-50个字符，中英文字符均可。"
            validator.LowerBound = 1
            validator.UpperBound = 50
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            ' Attaches the single length validator to the collection passed in, which
            ' __BuildControlValidatorContainer1 supplies as its own Validators.
            Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control3()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer1() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
            Me.ValidatorContainer1 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            ' Nullable is False here but True on ValidatorContainer2. This is the one difference
            ' in how the two containers treat their fields, and the error text for this field
            ' states that it cannot be empty.
            container.Nullable = False
            container.ID = "ValidatorContainer1"
            container.Description = "请填写作者笔名，既作者发表文章时显示的名称。"
            ' ControlToValidate must equal the ID given in __BuildControltxtAuthorName
            ' ("txtAuthorName"). Renaming either one breaks the link between them.
            container.ControlToValidate = "txtAuthorName"
            ' ContainerId names the summary control built in __BuildControlsumSiteSetting (ID
            ' "sumSiteSetting"). Both validator containers report into that one summary.
            container.ContainerId = "sumSiteSetting"
            ' The container is assigned and configured first, and its validator collection is
            ' filled last.
            Me.__BuildControl__control2(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtUserName() As Global.Tordevik.Control.TextBox
            Dim box As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
            Me.txtUserName = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtUserName"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtUserNameTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim span As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            Me.txtUserNameTip = span
            span.TemplateControl = Me
            span.ID = "txtUserNameTip"
            Return span
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As Global.Tordevik.Control.Validator.AjaxClientValidator
            Dim validator As Global.Tordevik.Control.Validator.AjaxClientValidator = New Global.Tordevik.Control.Validator.AjaxClientValidator()
            ' The Url is relative to the page. From ~/admin/News/addnewsauthor.aspx, "../" climbs
            ' to ~/admin/, so the check goes to ~/admin/service/user.asmx/CheckUsernameIsExists.
            validator.ErrorMessage = "用户名不存在。"
            validator.Url = "../service/user.asmx/CheckUsernameIsExists"
            ' BeforeAjaxCall holds the name of a client-side function. __RenderContent2 writes a
            ' script that defines beforeAjaxCall, so this string and that function name must stay
            ' the same.
            validator.BeforeAjaxCall = "beforeAjaxCall"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            ' Adds the remote user-name check to ValidatorContainer2's collection. This is the
            ' only validator on that field.
            Dim validator As Global.Tordevik.Control.Validator.AjaxClientValidator = Me.__BuildControl__control5()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer2() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
            Me.ValidatorContainer2 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            ' Nullable True lets the user-name field take part in validation with a different
            ' setting from the pen-name field. The remote existence check is still attached below.
            container.Nullable = True
            container.ID = "ValidatorContainer2"
            container.Description = "填写作者的用户名。"
            ' Must equal txtUserName's ID from __BuildControltxtUserName.
            container.ControlToValidate = "txtUserName"
            container.ContainerId = "sumSiteSetting"
            Me.__BuildControl__control4(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSite() As Global.Tordevik.Control.TextBox
            ' The site and contact boxes that follow have no validator containers and no
            ' MaxLength, so their input is not checked on the client.
            Dim box As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
            Me.txtSite = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtSite"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtRealName() As Global.Tordevik.Control.TextBox
            Dim box As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
            Me.txtRealName = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtRealName"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTel() As Global.Tordevik.Control.TextBox
            Dim box As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
            Me.txtTel = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtTel"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtMobile() As Global.Tordevik.Control.TextBox
            Dim box As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
            Me.txtMobile = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtMobile"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtEmail() As Global.Tordevik.Control.TextBox
            Dim box As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
            Me.txtEmail = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtEmail"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtQQ() As Global.Tordevik.Control.TextBox
            Dim box As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
            Me.txtQQ = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtQQ"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtMSN() As Global.Tordevik.Control.TextBox
            Dim box As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
            Me.txtMSN = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtMSN"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtRemark() As Global.Tordevik.Control.TextBox
            Dim box As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
            Me.txtRemark = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtRemark"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Global.Tordevik.Control.Button
            Dim button As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
            Me.btnSave = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnSave"
            ' EnableClientValidate True makes Save go through client-side validation. Back sets it
            ' to False so the user can leave without filling the form.
            button.EnableClientValidate = True
            button.Text = "提 交"
            ' Removing the handler before adding it keeps the base class's btnSave_Click
            ' subscribed exactly once, even if this builder runs again on the same button.
            RemoveHandler button.Click, AddressOf MyBase.btnSave_Click
            AddHandler button.Click, AddressOf MyBase.btnSave_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As Global.Tordevik.Control.Button
            Dim button As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
            Me.btnBack = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnBack"
            button.EnableClientValidate = False
            button.Text = "返 回"
            ' Same remove-then-add pattern as Save, wiring btnBack_Click from the base class once.
            RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
            AddHandler button.Click, AddressOf MyBase.btnBack_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlsumSiteSetting() As Global.Tordevik.Control.Validator.ValidatorSummary
            Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = New Global.Tordevik.Control.Validator.ValidatorSummary()
            ' The field assignment lets base-class code reach the summary. Its ID must match the
            ' ContainerId used by both validator containers.
            Me.sumSiteSetting = summary
            summary.TemplateControl = Me
            summary.ApplyStyleSheetSkin(Me)
            summary.ID = "sumSiteSetting"
            Return summary
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            ' Children are added in a fixed order that __RenderContent2 relies on: 0 pen name, 1
            ' its tip, 2 its validator, 3 user name, 4 its tip, 5 its validator, 6 site, 7 real
            ' name, 8 phone, 9 mobile, 10 email, 11 and 12 the two contact boxes, 13 remark, 14
            ' Save, 15 Back, 16 summary.
            Dim authorNameBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtAuthorName()
            ' Children are added through IParserAccessor, the same path the page parser uses, so
            ' they end up in the container's Controls collection.
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(authorNameBox)
            Dim authorNameTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtAuthorNameTip()
            parser.AddParsedSubObject(authorNameTip)
            Dim authorNameValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer1()
            parser.AddParsedSubObject(authorNameValidator)
            Dim userNameBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtUserName()
            parser.AddParsedSubObject(userNameBox)
            Dim userNameTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtUserNameTip()
            parser.AddParsedSubObject(userNameTip)
            Dim userNameValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer2()
            parser.AddParsedSubObject(userNameValidator)
            Dim siteBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtSite()
            parser.AddParsedSubObject(siteBox)
            Dim realNameBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtRealName()
            parser.AddParsedSubObject(realNameBox)
            Dim telBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtTel()
            parser.AddParsedSubObject(telBox)
            Dim mobileBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtMobile()
            parser.AddParsedSubObject(mobileBox)
            Dim emailBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtEmail()
            parser.AddParsedSubObject(emailBox)
            Dim qqBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtQQ()
            parser.AddParsedSubObject(qqBox)
            Dim msnBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtMSN()
            parser.AddParsedSubObject(msnBox)
            Dim remarkBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtRemark()
            parser.AddParsedSubObject(remarkBox)
            Dim saveButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            Dim backButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsumSiteSetting()
            parser.AddParsedSubObject(summary)
            ' With a render delegate set, the container's output comes from __RenderContent2 and
            ' not from rendering its children one by one, so any new child must also be written
            ' there.
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent2))
        End Sub

        Private Sub __RenderContent2(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            ' Writes a slice of the shared string resource at offset 115790, length 286, with the
            ' opening markup before the pen-name box. Offsets must stay in step with the resource
            ' read in the constructor. 115790 + 286 = 116076, the start of the next slice (660 long), so
            ' the two slices are contiguous.
            MyBase.WriteUTF8ResourceString(__w, 115790, 286, False)
            ' Index 0 is the pen-name box. Each index in this method must match the position
            ' assigned in __BuildControlContent2.
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(2).RenderControl(__w)
            ' The literal HTML closes the pen-name row and opens the user-name row. The
            ' surrounding table tags come from the resource slices and from later literals.
            __w.Write(vbCrLf & "                </td>" & vbCrLf &
                      "            </tr>" & vbCrLf &
                      "            <tr>" & vbCrLf &
                      "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                      "                    作者用户名：" & vbCrLf &
                      "                </td>" & vbCrLf &
                      "                <td>" & vbCrLf &
                      "                    ")
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(5).RenderControl(__w)
            ' The script opened here runs straight into a jQuery-style selector whose id is left
            ' open after "#". The next two writes complete it.
            __w.Write(vbCrLf & vbCrLf &
                      "                    <script type=""text/javascript"">" & vbCrLf &
                      "                     " & vbCrLf &
                      "                    function beforeAjaxCall() {" & vbCrLf &
                      "                        var username=$(""#")
            ' ClientID is written at render time, so the script targets the user-name box's final
            ' client-side id, whatever naming-container prefix it receives.
            __w.Write(Me.txtUserName.ClientID)
            ' This resource slice must begin with the characters that follow the client id in the
            ' script, so the selector text and the beforeAjaxCall body are split across this call
            ' and the literal above.
            MyBase.WriteUTF8ResourceString(__w, 116076, 660, False)
            ' Index 6 is the site box. Everything before it up to the end of the script comes from
            ' the resource slice written just above.
            parameterContainer.Controls(6).RenderControl(__w)
            __w.Write(vbCrLf & "                   " & vbCrLf &
                      "                </td>" & vbCrLf &
                      "            </tr>" & vbCrLf &
                      "            <tr>" & vbCrLf &
                      "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                      "                    真实姓名：" & vbCrLf &
                      "                </td>" & vbCrLf &
                      "                <td>" & vbCrLf &
                      "                    ")
            ' Index 7 is the real-name box. Each following row repeats the pattern of a label cell
            ' followed by one box.
            parameterContainer.Controls(7).RenderControl(__w)
            __w.Write(vbCrLf & "                    " & vbCrLf &
                      "                </td>" & vbCrLf &
                      "            </tr>" & vbCrLf &
                      "            <tr>" & vbCrLf &
                      "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                      "                    联系电话：" & vbCrLf &
                      "                </td>" & vbCrLf &
                      "                <td>" & vbCrLf &
                      "                    ")
            parameterContainer.Controls(8).RenderControl(__w)
            __w.Write(vbCrLf & "                   " & vbCrLf &
                      "                </td>" & vbCrLf &
                      "            </tr>" & vbCrLf &
                      "            <tr>" & vbCrLf &
                      "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                      "                    手机：" & vbCrLf &
                      "                </td>" & vbCrLf &
                      "                <td>" & vbCrLf &
                      "                    ")
            parameterContainer.Controls(9).RenderControl(__w)
            __w.Write(vbCrLf & "                     " & vbCrLf &
                      "                </td>" & vbCrLf &
                      "            </tr>" & vbCrLf &
                      "            <tr>" & vbCrLf &
                      "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                      "                    Email：" & vbCrLf &
                      "                </td>" & vbCrLf &
                      "                <td>" & vbCrLf &
                      "                    ")
            ' Index 10 is the email box. Indexes 11 and 12 follow in the next two rows.
            parameterContainer.Controls(10).RenderControl(__w)
            __w.Write(vbCrLf & "                    " & vbCrLf &
                      "                </td>" & vbCrLf &
                      "            </tr>" & vbCrLf &
                      "            <tr>" & vbCrLf &
                      "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                      "                    QQ：" & vbCrLf &
                      "                </td>" & vbCrLf &
                      "                <td>" & vbCrLf &
                      "                    ")
            parameterContainer.Controls(11).RenderControl(__w)
            __w.Write(vbCrLf & "                    " & vbCrLf &
                      "                </td>" & vbCrLf &
                      "            </tr>" & vbCrLf &
                      "            <tr>" & vbCrLf &
                      "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                      "                    MSN：" & vbCrLf &
                      "                </td>" & vbCrLf &
                      "                <td>" & vbCrLf &
                      "                    ")
            parameterContainer.Controls(12).RenderControl(__w)
            __w.Write(vbCrLf & "                     " & vbCrLf &
                      "                </td>" & vbCrLf &
                      "            </tr>" & vbCrLf &
                      "            <tr>" & vbCrLf &
                      "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                      "                    备注：" & vbCrLf &
                      "                </td>" & vbCrLf &
                      "                <td>" & vbCrLf &
                      "                    ")
            ' Index 13 is the remark box, the last row. The following literal closes the table and
            ' opens the submit area.
            parameterContainer.Controls(13).RenderControl(__w)
            __w.Write(vbCrLf & "                   " & vbCrLf &
                      "                </td>" & vbCrLf &
                      "            </tr>" & vbCrLf &
                      "        </table>" & vbCrLf &
                      "        <div class=""submitWrap"">" & vbCrLf &
                      "            ")
            ' Index 14 (Save) and index 15 (Back) sit together inside the submitWrap div.
            parameterContainer.Controls(14).RenderControl(__w)
            __w.Write(vbCrLf & "            ")
            parameterContainer.Controls(15).RenderControl(__w)
            __w.Write(vbCrLf & "        </div>" & vbCrLf &
                      "    </div>" & vbCrLf &
                      "    ")
            ' The summary is rendered last, outside the table, after the enclosing div is closed.
            parameterContainer.Controls(16).RenderControl(__w)
            __w.Write(vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_news_addnewsauthor_aspx)
            ' The path is relative to the page's folder: ~/admin/News/ plus "../form.master" gives
            ' ~/admin/form.master, the same file listed as a dependency in the constructor.
            __ctrl.MasterPageFile = "../form.master"
            ' The culture is set while the tree is being built, before the content templates are
            ' registered.
            Me.InitializeCulture()
            ' The keys "navigator" and "content" must match ContentPlaceHolder IDs in the master
            ' page for ASP.NET to place these templates. __BuildControlContent1 and
            ' __BuildControlContent2 run only when the master instantiates them.
            MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' On a page that uses a master, only content templates and literal whitespace may sit
            ' at the top level. These two line breaks are that whitespace.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs first. The resource pointer is then attached before the
            ' tree is built, so every later WriteUTF8ResourceString call reads from the shared
            ' resource at the given offsets.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(admin_news_addnewsauthor_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            ' Adds the shared dependency list to this instance, so changes to any of the four
            ' listed files mark the page as out of date.
            MyBase.AddWrappedFileDependencies(admin_news_addnewsauthor_aspx.__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 518975086
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Handles the IHttpHandler entry point by passing the whole request to the base Page
            ' pipeline, which runs FrameworkInitialize and the rest of the page life cycle.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
