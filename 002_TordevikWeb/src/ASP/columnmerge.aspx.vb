' Builds the column-merge admin page as a content page. It fills the master page's "navigator"
' placeholder with a breadcrumb and its "content" placeholder with a source list and a target list
' of columns, a tip span and a validator container for each list, OK and back buttons, and two
' validator summaries. The constructor loads a string resource and the file dependencies once for
' the type, and FrameworkInitialize attaches both to each instance before building the control
' tree. __RenderContent2 draws the content placeholder by writing its children at fixed indexes.
' Between those children it writes the JavaScript functions that the custom validators name, so
' the build order and the render indexes must stay in step.
Imports Tordevik.Web
Namespace Global.ASP
    Public Class admin_column_columnmerge_aspx
        Inherits Tordevik.Web.Manage.Column.columnmerge
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance of the page; it becomes True after the first constructor run,
        ''' so the resource read and the dependency wrapping below happen only once for the type.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Read once and shared; FrameworkInitialize points each instance at it with offset 0, and
        ''' WriteUTF8ResourceString later copies slices of it into the output.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the four paths set in the constructor, added to each instance in
        ''' FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Assigned on every construction, outside the one-time block, so each instance knows
            ' its own virtual path.
            MyBase.AppRelativeVirtualPath = "~/admin/Column/columnmerge.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' New String(3) makes four slots, indexes 0 to 3: the page, its two master pages
                ' and the footer user control.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/admin/Column/columnmerge.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                ' CType throws InvalidCastException if the context profile is not a
                ' DefaultProfile.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The breadcrumb reads home, then a link back to columnlist.aspx (column management),
            ' then "merge column"; &gt; is the escaped ">" separator.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt;<a href=""columnlist.aspx"">栏目管理</a> &gt; 合并栏目" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldplColumnSource() As System.Web.UI.WebControls.DropDownList
            Dim ctrl As New System.Web.UI.WebControls.DropDownList()
            ' The field is set before returning, so the base class and __RenderContent2 can reach
            ' the list directly; ApplyStyleSheetSkin applies any skin from the page theme.
            dplColumnSource = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dplColumnSource"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldplColumnSourceTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            dplColumnSourceTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "dplColumnSourceTip"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
            ' The message asks the user to select a column.
            validator.ErrorMessage = "请选择栏目"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As Tordevik.Control.Validator.CustomClientValidator
            Dim validator As New Tordevik.Control.Validator.CustomClientValidator()
            ' The client function is written into the page by __RenderContent2; most of its body
            ' comes from the string resource, not from literals in this file.
            validator.ClientFunction = "validateColumnSource"
            ' The message says that link columns and single-page columns cannot be merged.
            validator.ErrorMessage = "链接栏目和单页栏目不能执行合并。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim inputValidator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
            __ctrl.Add(inputValidator)
            Dim customValidator As Tordevik.Control.Validator.CustomClientValidator = __BuildControl__control4()
            __ctrl.Add(customValidator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer1"
            ' Nullable False, the target summary "summary1" and the success text ("this column can
            ' be merged") make up the container's setup. ControlToValidate is matched by the ID
            ' string, so if dplColumnSource is renamed, this value must change with it.
            ctrl.Nullable = False
            ctrl.ContainerId = "summary1"
            ctrl.SuccessMessage = "此栏目可以合并。"
            ctrl.ControlToValidate = "dplColumnSource"
            __BuildControl__control2(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldplColumnPurpose() As System.Web.UI.WebControls.DropDownList
            Dim ctrl As New System.Web.UI.WebControls.DropDownList()
            dplColumnPurpose = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dplColumnPurpose"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldplColumnPurposeTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            dplColumnPurposeTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "dplColumnPurposeTip"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "请选择栏目"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As Tordevik.Control.Validator.CustomClientValidator
            Dim validator As New Tordevik.Control.Validator.CustomClientValidator()
            ' validateColumnPurpose is true only when the selected target option has a type
            ' attribute of "0", so it relies on the options carrying that attribute. The message
            ' is the same link and single-page rule as for the source.
            validator.ClientFunction = "validateColumnPurpose"
            validator.ErrorMessage = "链接栏目和单页栏目不能执行合并。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As Tordevik.Control.Validator.CustomClientValidator
            Dim validator As New Tordevik.Control.Validator.CustomClientValidator()
            ' validateColumnPurpose1 compares the model attributes of the selected options in both
            ' lists. The message says the content models of the source and target columns must
            ' match.
            validator.ClientFunction = "validateColumnPurpose1"
            validator.ErrorMessage = "合并的源栏目和目的栏目的内容模型应一致。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As Tordevik.Control.Validator.CustomClientValidator
            Dim validator As New Tordevik.Control.Validator.CustomClientValidator()
            ' validateColumnPurpose2 requires the value attributes of the two selected options to
            ' differ. The message says the source and target cannot be the same column.
            validator.ClientFunction = "validateColumnPurpose2"
            validator.ErrorMessage = "源栏目和目的栏目不能是同一个栏目。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim inputValidator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control6()
            __ctrl.Add(inputValidator)
            Dim typeValidator As Tordevik.Control.Validator.CustomClientValidator = __BuildControl__control7()
            __ctrl.Add(typeValidator)
            Dim modelValidator As Tordevik.Control.Validator.CustomClientValidator = __BuildControl__control8()
            __ctrl.Add(modelValidator)
            Dim sameValidator As Tordevik.Control.Validator.CustomClientValidator = __BuildControl__control9()
            __ctrl.Add(sameValidator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer2"
            ctrl.Nullable = False
            ' Both containers send their messages to the same summary1 control, so source and
            ' target results appear in one place.
            ctrl.ContainerId = "summary1"
            ctrl.SuccessMessage = "此栏目可以合并。"
            ctrl.ControlToValidate = "dplColumnPurpose"
            __BuildControl__control5(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnOk() As Tordevik.Control.Button
            Dim ctrl As New Tordevik.Control.Button()
            btnOk = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnOk"
            ' Only the OK button sets EnableClientValidate; the back button leaves it unset.
            ctrl.EnableClientValidate = True
            ctrl.Text = "提 交"
            ' Removing the handler before adding it means MyBase.btnOk_Click ends up subscribed
            ' exactly once.
            RemoveHandler ctrl.Click, AddressOf MyBase.btnOk_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnOk_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As Tordevik.Control.Button
            Dim ctrl As New Tordevik.Control.Button()
            btnBack = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnBack"
            ctrl.Text = "返 回"
            ' Same remove-then-add pattern, attaching the base class's back handler once.
            RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorSummary1() As Tordevik.Control.Validator.ValidatorSummary
            Dim ctrl As New Tordevik.Control.Validator.ValidatorSummary()
            ' This summary is rendered inside the submit area; the validator containers point at
            ' summary1, not at this one.
            ValidatorSummary1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorSummary1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
            Dim ctrl As New Tordevik.Control.Validator.ValidatorSummary()
            summary1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "summary1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            ' The order of the AddParsedSubObject calls fixes the child indexes that
            ' __RenderContent2 uses: 0 source list, 1 source tip, 2 source container, 3 target
            ' list, 4 target tip, 5 target container, 6 OK, 7 back, 8 ValidatorSummary1, 9
            ' summary1. Inserting or reordering a control here shifts every later index.
            Dim sourceList As System.Web.UI.WebControls.DropDownList = __BuildControldplColumnSource()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(sourceList)
            Dim sourceTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControldplColumnSourceTip()
            parser.AddParsedSubObject(sourceTip)
            Dim sourceContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
            parser.AddParsedSubObject(sourceContainer)
            Dim purposeList As System.Web.UI.WebControls.DropDownList = __BuildControldplColumnPurpose()
            parser.AddParsedSubObject(purposeList)
            Dim purposeTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControldplColumnPurposeTip()
            parser.AddParsedSubObject(purposeTip)
            Dim purposeContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
            parser.AddParsedSubObject(purposeContainer)
            Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
            parser.AddParsedSubObject(okButton)
            Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            Dim validatorSummary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlValidatorSummary1()
            parser.AddParsedSubObject(validatorSummary)
            Dim summaryBox As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsummary1()
            parser.AddParsedSubObject(summaryBox)
            ' The placeholder no longer renders its children in order. __RenderContent2 instead
            ' writes the surrounding markup and renders each child only where it calls it by
            ' index.
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderContent2))
        End Sub

        Private Sub __RenderContent2(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            ' Writes a slice of the shared resource at the given offset and length; this slice
            ' holds the markup before the first list.
            MyBase.WriteUTF8ResourceString(__w, 199791, 304, False)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(2).RenderControl(__w)
            ' Opens the script block and starts validateColumnSource as a jQuery selector.
            ' ClientID is used instead of the plain ID because controls inside master-page content
            ' get a prefixed client id.
            __w.Write(vbCrLf & vbCrLf & "                    <script type=""text/javascript"">" & vbCrLf & "                        function validateColumnSource() {" & vbCrLf & "                            return $(""#")
            __w.Write(dplColumnSource.ClientID)
            ' The resource slice finishes the source function and the markup up to the target
            ' list.
            MyBase.WriteUTF8ResourceString(__w, 200095, 330, False)
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & "                    <script type=""text/javascript"">" & vbCrLf & "                        function validateColumnPurpose() {" & vbCrLf & "                            return $(""#")
            __w.Write(dplColumnPurpose.ClientID)
            ' validateColumnPurpose compares the selected target option's type attribute with "0",
            ' then validateColumnPurpose1 begins.
            __w.Write(""").find(""option[selected]"").attr(""type"") == ""0"";" & vbCrLf & "                        }" & vbCrLf & "                        function validateColumnPurpose1() {" & vbCrLf & "                            return $(""#")
            __w.Write(dplColumnPurpose.ClientID)
            ' Example: if the selected source option has model "3" and the selected target option
            ' has model "3", validateColumnPurpose1 returns true; model "5" against "3" gives
            ' false, and the content-model message is shown.
            __w.Write(""").find(""option[selected]"").attr(""model"") == $(""#")
            __w.Write(dplColumnSource.ClientID)
            __w.Write(""").find(""option[selected]"").attr(""model"");" & vbCrLf & "                        }" & vbCrLf & "                        function validateColumnPurpose2() {" & vbCrLf & "                            return $(""#")
            __w.Write(dplColumnPurpose.ClientID)
            ' Example: if both selected options have value "12", validateColumnPurpose2 returns
            ' false, and the message that the source and target cannot be the same is shown.
            __w.Write(""").find(""option[selected]"").attr(""value"") != $(""#")
            __w.Write(dplColumnSource.ClientID)
            ' Closes the script, the table row and the table, then opens the submitWrap div that
            ' holds the buttons.
            __w.Write(""").find(""option[selected]"").attr(""value"");" & vbCrLf & "                        }" & vbCrLf & "                    </script>" & vbCrLf & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
            parameterContainer.Controls(6).RenderControl(__w)
            __w.Write(vbCrLf & "            &nbsp;" & vbCrLf & "            ")
            parameterContainer.Controls(7).RenderControl(__w)
            __w.Write(vbCrLf & "            ")
            ' ValidatorSummary1 sits inside submitWrap, after the two buttons.
            parameterContainer.Controls(8).RenderControl(__w)
            __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
            ' summary1, the target of both validator containers, is rendered last, after both divs
            ' are closed.
            parameterContainer.Controls(9).RenderControl(__w)
            __w.Write(vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_column_columnmerge_aspx)
            ' The relative path resolves to ~/admin/form.master, one of the dependencies listed in
            ' the constructor.
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            ' The names "navigator" and "content" must match placeholder IDs in the master page.
            ' The templates run only when the master instantiates those placeholders.
            MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base setup runs first, and the resource pointer is attached before the tree is
            ' built. The file dependencies are added last.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -943152875
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Hands the whole request to the base page's processing.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
