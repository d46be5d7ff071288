' Builds the edit form for one comment vote item at ~/admin/Comment/editvoteitem.aspx, on top of
' the editvoteitem class it inherits. The constructor records the page path and, once per type,
' loads the shared string resource and the list of file dependencies. FrameworkInitialize then
' points the page at that resource and builds the control tree. The tree fills two content regions
' of form.master: a breadcrumb with an item link, and a form with code and name text boxes, an
' enable check box, submit and back buttons, and a validation summary. Each built control is
' stored in the inherited field of the same name, so the base class handlers can read and fill it.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
    ''' <summary>
    ''' Implementing IRequiresSessionState makes ASP.NET load read/write session state before the
    ''' page runs, so the inherited code can use Session.
    ''' </summary>
    Public Class admin_comment_editvoteitem_aspx
        Inherits Global.Tordevik.Web.Manage.Comment.editvoteitem
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' This flag is shared by all instances and is set True after the first constructor run, so
        ''' later instances skip the resource read and the dependency wrapping.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' This resource handle is passed to SetStringResourcePointer;
        ''' CreateResourceBasedLiteralControl reads markup from it when the content region is built.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped form of the four paths this page depends on: the .aspx itself, both
        ''' master pages in the chain, and the footer user control.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' The path is set before the shared setup, so relative paths such as the master page
            ' file resolve against ~/admin/Comment/.
            MyBase.AppRelativeVirtualPath = "~/admin/Comment/editvoteitem.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' Dim dependencies(3) declares an upper bound of 3, so the array holds four
                ' entries, indexes 0 through 3.
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/Comment/editvoteitem.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                ' Exposes the current request's profile, cast to DefaultProfile.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHyperLinkItem() As HyperLink
            ' The link is stored in the inherited HyperLinkItem field. It gets no text or URL
            ' here, so it shows only what is later set through that field.
            Dim link As New HyperLink()
            Me.HyperLinkItem = link
            link.TemplateControl = Me
            ' The theme skin is applied first, so the explicit property values assigned after it
            ' take precedence over skin values.
            link.ApplyStyleSheetSkin(Me)
            link.ID = "HyperLinkItem"
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The item link is inserted between this static text and the trailing label, so these
            ' three AddParsedSubObject calls must keep this order to render the breadcrumb
            ' correctly.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""votegrouplist.aspx"">评论投票组</a> &gt;"))
            Dim itemLink As HyperLink = __BuildControlHyperLinkItem()
            parser.AddParsedSubObject(itemLink)
            parser.AddParsedSubObject(New LiteralControl("&gt; 修改投票项" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtItemCode() As TextBox
            Dim box As New TextBox()
            Me.txtItemCode = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtItemCode"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
            ' Each container holds exactly one validator. Its message says the item code may not
            ' be empty, and it is reported through the container's summary1 target.
            Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "项目编号不能为空。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            ' The validator goes into the container's Validators collection; the container, not
            ' the validator, names the text box it checks.
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Tordevik.Control.Validator.ValidatorContainer()
            Me.ValidatorContainer2 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer2"
            ' ContainerId and ControlToValidate are plain ID strings, so renaming summary1 or
            ' txtItemCode means updating these values too.
            container.ContainerId = "summary1"
            container.ControlToValidate = "txtItemCode"
            __BuildControl__control2(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtItemName() As TextBox
            Dim box As New TextBox()
            Me.txtItemName = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtItemName"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "项目名称不能为空。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control5()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Tordevik.Control.Validator.ValidatorContainer()
            Me.ValidatorContainer1 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer1"
            container.ContainerId = "summary1"
            ' This container is wired like ValidatorContainer2 but for the name box; both
            ' containers report into the single summary1 control.
            container.ControlToValidate = "txtItemName"
            __BuildControl__control4(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxIsEnable() As CheckBox
            Dim box As New CheckBox()
            Me.CheckBoxIsEnable = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "CheckBoxIsEnable"
            box.Text = "是否启用"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnOk() As Tordevik.Control.Button
            Dim btn As New Tordevik.Control.Button()
            Me.btnOk = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnOk"
            ' Only the submit button enables client validation, so the two validator containers
            ' run before it posts back; the back button posts without them.
            btn.EnableClientValidate = True
            btn.Text = "提 交"
            ' Removing the handler before adding it keeps btnOk_Click from being attached twice if
            ' this builder runs again on the same instance, which would fire it twice per click.
            RemoveHandler btn.Click, AddressOf Me.btnOk_Click
            AddHandler btn.Click, AddressOf Me.btnOk_Click
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As Tordevik.Control.Button
            Dim btn As New Tordevik.Control.Button()
            Me.btnBack = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnBack"
            btn.Text = "返 回"
            ' The back button gets the same detach-then-attach guard for btnBack_Click.
            RemoveHandler btn.Click, AddressOf Me.btnBack_Click
            AddHandler btn.Click, AddressOf Me.btnBack_Click
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
            Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
            ' The ID must stay summary1 because both validator containers point at it by that
            ' string.
            Me.summary1 = summary
            summary.TemplateControl = Me
            summary.ApplyStyleSheetSkin(Me)
            summary.ID = "summary1"
            Return summary
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The opening markup of the form comes from the page's string resource at the given
            ' offset and length. It works only after FrameworkInitialize has called
            ' SetStringResourcePointer.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(418885, 308, False))
            Dim codeBox As TextBox = __BuildControltxtItemCode()
            parser.AddParsedSubObject(codeBox)
            ' An empty tip span follows each text box, with an ID made from the box ID plus Tip.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <span id=""txtItemCodeTip"" class=""msgNormal""></span>" & vbCrLf & "                    "))
            Dim codeValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
            parser.AddParsedSubObject(codeValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 150px;"">" & vbCrLf & "                    项目名称" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim nameBox As TextBox = __BuildControltxtItemName()
            parser.AddParsedSubObject(nameBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <span id=""txtItemNameTip"" class=""msgNormal""></span>" & vbCrLf & "                    "))
            Dim nameValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
            parser.AddParsedSubObject(nameValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 150px;"">" & vbCrLf & "                    是否启用" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim enableBox As CheckBox = __BuildControlCheckBoxIsEnable()
            parser.AddParsedSubObject(enableBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
            ' The submit and back buttons sit together in the submitWrap div, separated by a
            ' non-breaking space.
            Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
            parser.AddParsedSubObject(okButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            &nbsp;" & vbCrLf & "            "))
            Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
            ' The summary is added last, after the closing div tags, so it sits outside the form
            ' layout but still inside the content region.
            Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsummary1()
            parser.AddParsedSubObject(summary)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_comment_editvoteitem_aspx)
            ' The master page path is relative to this page's folder, so it resolves to
            ' ~/admin/form.master.
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "../form.master"
            ' The culture is initialized before any content template is registered or
            ' instantiated.
            Me.InitializeCulture()
            ' The builders are registered under the placeholder IDs navigator and content; these
            ' names must match the ContentPlaceHolder IDs in the master page for the templates to
            ' be placed.
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            ' These two line-break literals are the whitespace around the page's content blocks.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The order matters here: the resource pointer must be set before the tree is built,
            ' because the content builder reads markup from it, and dependencies are added after
            ' the build.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' The page framework uses this per-type value when validating view state, so changing
            ' it invalidates view state posted from pages rendered earlier.
            Return 1373288872
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes the request straight through to the base page pipeline.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
