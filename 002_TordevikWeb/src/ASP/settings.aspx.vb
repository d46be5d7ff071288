' Serves the admin page at ~/admin/ReleaseSettings/settings.aspx under ~/admin/form.master. The
' navigator breadcrumb links back to list.aspx and ends in a Literal whose text comes from outside
' this class. The content form holds two checkboxes, two hidden fields, a submit button wired to
' the inherited ButtonSubmit_Click and a cancel button that only navigates client-side.
' __RenderContent2 draws the form by weaving contiguous resource slices around the six children,
' which it renders by index. It also writes the hidden fields' ClientIDs into inline script, so
' the script can fill them before posting. The string resource is cached once and pointed at in
' FrameworkInitialize before the tree is built.
Imports Tordevik.Web
Imports Tordevik.Web.Manage.ReleaseAdvanceSettings

Namespace Global.ASP
''' <summary>
''' Inherits settings, which declares every control field assigned here and the ButtonSubmit_Click
''' handler.
''' </summary>
Public Class admin_releasesettings_settings_aspx
    Inherits settings
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Set once the Shared resource and dependency caches below are filled.
    ''' </summary>
    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/ReleaseSettings/settings.aspx"
        If Not __initialized Then
            ' Loaded only by the first instance; all later instances reuse it through
            ' SetStringResourcePointer.
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/ReleaseSettings/settings.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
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

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlLiteralColumnName() As System.Web.UI.WebControls.Literal
        Dim ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        ' Stored in the inherited field so the base class can set the breadcrumb's last segment;
        ' nothing here sets its Text.
        LiteralColumnName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "LiteralColumnName"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    ��ҳ &gt; <a href=""list.aspx"">������������</a>&gt;"))
        Dim columnNameLiteral As System.Web.UI.WebControls.Literal = __BuildControlLiteralColumnName()
        parser.AddParsedSubObject(columnNameLiteral)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlCheckBoxReleaseColumnPage() As System.Web.UI.WebControls.CheckBox
        Dim ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
        ' Stored in the inherited field so base-class code reads and sets its checked state.
        CheckBoxReleaseColumnPage = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CheckBoxReleaseColumnPage"
        ctrl.Text = "����������Ŀҳ��"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlCheckBoxReleaseSpecialPage() As System.Web.UI.WebControls.CheckBox
        Dim ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
        CheckBoxReleaseSpecialPage = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CheckBoxReleaseSpecialPage"
        ctrl.Text = "�������ר��ҳ��"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlHiddenFieldRelationColumns() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
        ' Kept in an inherited field and given no initial value here; its value is filled
        ' client-side by the inline script.
        HiddenFieldRelationColumns = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "HiddenFieldRelationColumns"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlHiddenFieldRelationSpecial() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
        HiddenFieldRelationSpecial = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "HiddenFieldRelationSpecial"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlButtonSubmit() As Tordevik.Control.Button
        Dim ctrl As Tordevik.Control.Button = New Tordevik.Control.Button()
        ButtonSubmit = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ButtonSubmit"
        ctrl.Text = "�� ��"
        ctrl.EnableClientValidate = True
        ' Removing first leaves exactly one Click subscription to the base handler.
        RemoveHandler ctrl.Click, AddressOf MyBase.ButtonSubmit_Click
        AddHandler ctrl.Click, AddressOf MyBase.ButtonSubmit_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlButtonCancel() As Tordevik.Control.Button
        Dim ctrl As Tordevik.Control.Button = New Tordevik.Control.Button()
        ButtonCancel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ButtonCancel"
        ctrl.Text = "�� ��"
        ' Navigates to list.aspx and returns false, so the browser never posts back. No server
        ' Click handler is attached.
        ctrl.OnClientClick = "location.href='list.aspx';return false;"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        ' Add order fixes the indices __RenderContent2 uses. Index 0 is the column checkbox, 1 the
        ' special checkbox, 2 and 3 the two hidden fields, 4 submit and 5 cancel.
        Dim columnPageCheckBox As System.Web.UI.WebControls.CheckBox = __BuildControlCheckBoxReleaseColumnPage()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(columnPageCheckBox)
        Dim specialPageCheckBox As System.Web.UI.WebControls.CheckBox = __BuildControlCheckBoxReleaseSpecialPage()
        parser.AddParsedSubObject(specialPageCheckBox)
        Dim relationColumnsField As System.Web.UI.WebControls.HiddenField = __BuildControlHiddenFieldRelationColumns()
        parser.AddParsedSubObject(relationColumnsField)
        Dim relationSpecialField As System.Web.UI.WebControls.HiddenField = __BuildControlHiddenFieldRelationSpecial()
        parser.AddParsedSubObject(relationSpecialField)
        Dim submitButton As Tordevik.Control.Button = __BuildControlButtonSubmit()
        parser.AddParsedSubObject(submitButton)
        Dim cancelButton As Tordevik.Control.Button = __BuildControlButtonCancel()
        parser.AddParsedSubObject(cancelButton)
        ' The placeholder then renders only through __RenderContent2, not by walking its children.
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderContent2))
    End Sub

    ''' <summary>
    ''' Emits the form markup, rendering each child by index between resource slices and inline
    ''' text.
    ''' </summary>
    Private Sub __RenderContent2(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        ' The slices run back to back: 429400 + 340 = 429740, + 592 = 430332, + 996 = 431328, +
        ' 731 = 432059, + 1068 = 433127.
        MyBase.WriteUTF8ResourceString(__w, 429400, 340, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 429740, 592, False)
        parameterContainer.Controls(2).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 430332, 996, False)
        ' ClientID is used because master-page naming containers prefix the rendered id, and the
        ' surrounding script looks the field up by that id.
        __w.Write(HiddenFieldRelationColumns.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 431328, 731, False)
        parameterContainer.Controls(3).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 432059, 1068, False)
        __w.Write(HiddenFieldRelationSpecial.ClientID)
        ' Closes the script that joins specialIds with commas into the special hidden field, so
        ' ["3","7"] is posted as "3,7". It then closes the table and opens the submit wrapper.
        __w.Write(""").value = specialIds.join("","");" & vbCrLf & "                            " & vbCrLf & "                        }" & vbCrLf & "                    </script>" & vbCrLf & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(5).RenderControl(__w)
        ' Final 273-byte slice; the True flag marks it as ASCII-only.
        MyBase.WriteUTF8ResourceString(__w, 433127, 273, True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_releasesettings_settings_aspx)
        __ctrl.Title = ""
        ' Resolves from ~/admin/ReleaseSettings/ to ~/admin/form.master, the second listed
        ' dependency.
        __ctrl.MasterPageFile = "../form.master"
        Me.InitializeCulture()
        ' Names must match ContentPlaceHolder IDs in the master page.
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must run before __BuildControlTree, since every WriteUTF8ResourceString call in
        ' __RenderContent2 reads through this pointer.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' A fixed value for this control hierarchy, the same for every instance.
        Return -1633640604
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Passes the request straight to the base pipeline.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
