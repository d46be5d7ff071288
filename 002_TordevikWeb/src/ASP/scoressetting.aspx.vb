' Builds the control tree of the user points settings page and hands it to the master page as two
' content templates, a breadcrumb line and a form. The form lays out eight table rows of display
' cells, each with one edit link. Below them come a formula box tied to a validator container and
' summary, a recalculation checkbox, and save and back buttons wired to base-class handlers. The
' constructor fills three shared fields once. FrameworkInitialize then points the base page at the
' shared string resource, builds the tree and registers the file dependencies, in that order. Each
' control builder stores its control in an inherited field before returning it.
Imports Tordevik.Web
Namespace Global.ASP
''' <summary>
''' This is the page class for the user points settings screen. It adds the control tree on top of
''' the code-behind class it inherits, where the event handlers and data loading live.
''' IRequiresSessionState gives each request read and write access to session state.
''' </summary>
Public Class admin_settings_scoressetting_aspx
    Inherits Tordevik.Web.Manage.Settings.scoressetting
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by every instance in the application domain. It turns True only after the resource
    ''' and dependency fields below have both been assigned, so later constructions skip past the
    ''' setup block.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Held as Object and never read here except to pass back to SetStringResourcePointer. That is
    ''' where the resource-based literals in the content template get their text from.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Holds the wrapped form of the four-path dependency list. It is built in the constructor and
    ''' consumed only by AddWrappedFileDependencies during FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' DebuggerNonUserCode, here and on every member below, makes a debugger that shows only user
    ''' code step over the member. The body's guarded block runs only while __initialized is still
    ''' False.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' The app-relative path is set on every construction, before the one-time setup, so every
        ' instance knows its own location.
        MyBase.AppRelativeVirtualPath = "~/admin/Settings/scoressetting.aspx"
        ' The shared fields are filled once per application domain, on the first construction of
        ' this page. Later requests reuse the same resource and dependency objects.
        If Not __initialized Then
            ' ReadStringResource is called on the base page with no arguments. Its result is the
            ' object that the offset and size pairs passed to CreateResourceBasedLiteralControl
            ' read from.
            __stringResource = MyBase.ReadStringResource()
            ' Dim dependencies(3) holds four entries, indices 0 to 3, because Visual Basic takes
            ' the upper bound here, not the length. Adding a dependency means raising this bound.
            Dim dependencies(3) As String
            ' The page lists itself first. The same path string is also assigned to
            ' AppRelativeVirtualPath above, so both must be edited together if the page moves.
            dependencies(0) = "~/admin/Settings/scoressetting.aspx"
            ' The page depends on its two master pages and the footer control as well as itself,
            ' so a change to any of these four files invalidates the compiled page.
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' GetWrappedFileDependencies turns the string array into the opaque object kept in
            ' __fileDependencies. Only that object is stored; the local array is not kept.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            ' The flag is set last, after both assignments above, so within this block it becomes
            ' True only once both shared fields hold values.
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Exposes the request's profile typed as DefaultProfile. CType on a reference gives Nothing
    ''' when Context.Profile is Nothing and throws InvalidCastException when the profile object is
    ''' of some other type, so callers of Profile may meet either outcome.
    ''' </summary>
    Protected ReadOnly Property [Profile]() As System.Web.Profile.DefaultProfile
        Get
            ' Context.Profile is cast to DefaultProfile, the type this property hands out to page
            ' code.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property [ApplicationInstance]() As System.Web.HttpApplication
        Get
            ' Reads Context on every call instead of caching it, so the value always reflects the
            ' HttpApplication that is serving the current request.
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    ''' <summary>
    ''' Fills the navigator placeholder with a single text literal and no named controls, so no
    ''' field of the page refers to anything built here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        ' The cast to IParserAccessor lets AddParsedSubObject add children as though they came
        ' from markup. Every build method in this class adds its children the same way.
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        ' LiteralControl writes its text without HTML encoding, so the &gt; entity reaches the
        ' browser as written and shows as a greater-than sign. The vbCrLf pairs only add line
        ' breaks to the HTML source.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt;用户积分参数设置" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Each Literal builder has one shape: create the control, store it in the inherited field,
    ''' point TemplateControl at this page, set the ID, then return it. The caller,
    ''' __BuildControlContent2, places the result between the cell literals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabName1() As System.Web.UI.WebControls.Literal
        ' A new Literal starts with empty Text, so this cell renders nothing until page code
        ' assigns Text through labName1.
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        ' Storing the instance in the field gives the rest of the page its handle on this cell.
        ' The field is overwritten on each call, so it always refers to the control built most
        ' recently.
        labName1 = __ctrl
        ' Setting TemplateControl to this page makes relative paths and resources resolve against
        ' this page.
        __ctrl.TemplateControl = Me
        ' A Literal renders only its text, with no wrapping tag, so this ID never appears in the
        ' HTML. It matters for FindControl and for keeping the control distinct from its
        ' counterparts in the other seven rows.
        __ctrl.ID = "labName1"
        ' The returned reference is the same object now held in labName1, so the caller that adds
        ' it to the tree and the field share one instance.
        Return __ctrl
    End Function

    ''' <summary>
    ''' labUnitage1 is the second control cell of row 1. In every row the seven controls come in one
    ''' order: the Name, Unitage, Rate, Start, Conment and Contribute literals, then the edit link.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabUnitage1() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labUnitage1 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labUnitage1"
        Return __ctrl
    End Function

    ''' <summary>
    ''' The builders do not depend on one another, so the order in which they are defined here does
    ''' not matter. Only the order in which __BuildControlContent2 adds them decides which column
    ''' each value appears in.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabRate1() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labRate1 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labRate1"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabStart1() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labStart1 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labStart1"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Conment is used as it stands in the field, the method and the ID alike. Renaming one means
    ''' renaming all three, along with any use of the inherited field.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabConment1() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labConment1 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labConment1"
        Return __ctrl
    End Function

    ''' <summary>
    ''' The last of the six Literal cells in row 1, placed directly before the edit link.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabContribute1() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labContribute1 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labContribute1"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Each edit-link builder differs from the Literal builders in three ways. It calls
    ''' ApplyStyleSheetSkin, it sets PostBackUrl, and it adds its visible text as a parsed child
    ''' instead of through a Text property.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllinkBtnDel1() As System.Web.UI.WebControls.LinkButton
        Dim __ctrl As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        linkBtnDel1 = __ctrl
        __ctrl.TemplateControl = Me
        ' The theme skin is applied right after construction, so properties set below override the
        ' skin and do not get overwritten by it.
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "linkBtnDel1"
        ' PostBackUrl sends the form to updatescoresetting.aspx instead of back to this page. The
        ' score query value is the row number, 1 to 8, matching the ExtScoreN label of the row it
        ' sits in.
        __ctrl.PostBackUrl = "updatescoresetting.aspx?score=1"
        ' A LinkButton that has child controls renders those children inside its anchor rather
        ' than its Text. The two-line literal added below therefore becomes the link's caption.
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        ' The link text spans two lines. Browsers collapse that whitespace when the link renders.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("修 " & vbCrLf & "                    改"))
        Return __ctrl
    End Function

    ''' <summary>
    ''' Rows 2 to 8 reuse row 1's builders with only the digit changed. Six Literals and one
    ''' LinkButton per row give 8 × 7 = 56 controls across the table, each held in its own inherited
    ''' field.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabName2() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labName2 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labName2"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabUnitage2() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labUnitage2 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labUnitage2"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabRate2() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labRate2 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labRate2"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabStart2() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labStart2 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labStart2"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabConment2() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labConment2 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labConment2"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabContribute2() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labContribute2 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labContribute2"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllinkBtnDel2() As System.Web.UI.WebControls.LinkButton
        Dim __ctrl As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        linkBtnDel2 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "linkBtnDel2"
        ' Row 2 edits point type 2. Each of the eight link buttons differs only in this number and
        ' in its ID.
        __ctrl.PostBackUrl = "updatescoresetting.aspx?score=2"
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("修 " & vbCrLf & "                    改"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabName3() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labName3 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labName3"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabUnitage3() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labUnitage3 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labUnitage3"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabRate3() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labRate3 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labRate3"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabStart3() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labStart3 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labStart3"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabConment3() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labConment3 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labConment3"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabContribute3() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labContribute3 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labContribute3"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllinkBtnDel3() As System.Web.UI.WebControls.LinkButton
        Dim __ctrl As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        linkBtnDel3 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "linkBtnDel3"
        ' A click on this link posts the whole form, formula box included, to
        ' updatescoresetting.aspx with score=3. PostBackUrl changes only where the form is posted,
        ' not what is posted.
        __ctrl.PostBackUrl = "updatescoresetting.aspx?score=3"
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("修 " & vbCrLf & "                    改"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabName4() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labName4 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labName4"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabUnitage4() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labUnitage4 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labUnitage4"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabRate4() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labRate4 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labRate4"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabStart4() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labStart4 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labStart4"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabConment4() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labConment4 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labConment4"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabContribute4() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labContribute4 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labContribute4"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllinkBtnDel4() As System.Web.UI.WebControls.LinkButton
        Dim __ctrl As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        linkBtnDel4 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "linkBtnDel4"
        ' TemplateControl is this page, so the relative URL resolves against the page's folder,
        ' ~/admin/Settings/. The link therefore targets
        ' ~/admin/Settings/updatescoresetting.aspx?score=4.
        __ctrl.PostBackUrl = "updatescoresetting.aspx?score=4"
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("修 " & vbCrLf & "                    改"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabName5() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labName5 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labName5"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabUnitage5() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labUnitage5 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labUnitage5"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabRate5() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labRate5 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labRate5"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabStart5() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labStart5 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labStart5"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabConment5() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labConment5 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labConment5"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabContribute5() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labContribute5 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labContribute5"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllinkBtnDel5() As System.Web.UI.WebControls.LinkButton
        Dim __ctrl As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        linkBtnDel5 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "linkBtnDel5"
        __ctrl.PostBackUrl = "updatescoresetting.aspx?score=5"
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("修 " & vbCrLf & "                    改"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabName6() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labName6 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labName6"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabUnitage6() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labUnitage6 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labUnitage6"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabRate6() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labRate6 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labRate6"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabStart6() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labStart6 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labStart6"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabConment6() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labConment6 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labConment6"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabContribute6() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labContribute6 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labContribute6"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllinkBtnDel6() As System.Web.UI.WebControls.LinkButton
        Dim __ctrl As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        linkBtnDel6 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "linkBtnDel6"
        __ctrl.PostBackUrl = "updatescoresetting.aspx?score=6"
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("修 " & vbCrLf & "                    改"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabName7() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labName7 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labName7"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabUnitage7() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labUnitage7 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labUnitage7"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabRate7() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labRate7 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labRate7"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabStart7() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labStart7 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labStart7"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabConment7() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labConment7 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labConment7"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabContribute7() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labContribute7 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labContribute7"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllinkBtnDel7() As System.Web.UI.WebControls.LinkButton
        Dim __ctrl As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        linkBtnDel7 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "linkBtnDel7"
        __ctrl.PostBackUrl = "updatescoresetting.aspx?score=7"
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("修 " & vbCrLf & "                    改"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabName8() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labName8 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labName8"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabUnitage8() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labUnitage8 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labUnitage8"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabRate8() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labRate8 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labRate8"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabStart8() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labStart8 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labStart8"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabConment8() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labConment8 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labConment8"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllabContribute8() As System.Web.UI.WebControls.Literal
        Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        labContribute8 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "labContribute8"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllinkBtnDel8() As System.Web.UI.WebControls.LinkButton
        Dim __ctrl As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        linkBtnDel8 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "linkBtnDel8"
        ' The last row passes score=8. Adding a ninth point type would need a new row, a new link
        ' with score=9 and a new token in the default formula.
        __ctrl.PostBackUrl = "updatescoresetting.aspx?score=8"
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("修 " & vbCrLf & "                    改"))
        Return __ctrl
    End Function

    ''' <summary>
    ''' Unlike the Literal cells, the formula box is skinned, and its Width and Text are assigned
    ''' after the skin is applied. The saved formula comes from this control through the inherited
    ''' txtFormula field.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFormula() As Tordevik.Control.TextBox
        Dim __ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        ' This is the page's own TextBox type, assigned to the field that the code-behind reads
        ' when saving.
        txtFormula = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        ' ValidatorContainer19 names this exact ID string in ControlToValidate. Renaming it
        ' without changing that property leaves the container pointing at no control.
        __ctrl.ID = "txtFormula"
        ' The box is fixed at 350 pixels, which leaves room for the full default formula.
        __ctrl.Width = New System.Web.UI.WebControls.Unit(350.0R, System.Web.UI.WebControls.UnitType.Pixel)
        ' The default formula adds all eight point types with equal weight. For example, if
        ' ExtScore1 is 10, ExtScore2 is 5 and the rest are 0, the total is 15. This text is only
        ' the starting value; code-behind or a postback can replace it.
        __ctrl.Text = "{@ExtScore1}+{@ExtScore2}+{@ExtScore3}+{@ExtScore4}+{@ExtScore5}+{@ExtScore6}+{@ExtScore7}+{@ExtScore8}"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFormulaTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        ' txtFormulaTip is a server-side span with only an ID set. It renders as an empty span
        ' carrying its client ID, and page code can fill it through the inherited field.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        ' This span sits right after the formula box and has no content of its own here.
        txtFormulaTip = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "txtFormulaTip"
        Return __ctrl
    End Function

    ''' <summary>
    ''' The validator is not stored in a field and gets neither a TemplateControl nor an ID. The
    ''' container's Validators collection is the only place that holds it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
        Dim __ctrl As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
        __ctrl.ErrorMessage = "请按照示例填写，确保公式正确性。"
        ' The meaning of this bound belongs to InputStringClientValidator. Its error message tells
        ' the user to follow the example so the formula is correct.
        __ctrl.LowerBound = 4
        Return __ctrl
    End Function

    ''' <summary>
    ''' Called with the container's Validators collection, it adds exactly one
    ''' InputStringClientValidator. Any further rule for the formula would be added to the same
    ''' collection here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' The container ties three things together by strings: ControlToValidate names txtFormula,
    ''' ContainerId names the summary sumSiteSetting, and its Validators collection holds the string
    ''' rule.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer19() As Tordevik.Control.Validator.ValidatorContainer
        Dim __ctrl As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer19 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        ' With Nullable set to False, an empty formula is rejected. The Description text asks the
        ' user to fill in the total-points formula.
        __ctrl.Nullable = False
        __ctrl.ID = "ValidatorContainer19"
        __ctrl.Description = "请填写总积分计算公式。"
        __ctrl.ControlToValidate = "txtFormula"
        ' The value must equal the ID given to the ValidatorSummary in
        ' __BuildControlsumSiteSetting. Both are sumSiteSetting here, and changing one without the
        ' other separates the container from its summary.
        __ctrl.ContainerId = "sumSiteSetting"
        ' The string validator is added to this container's Validators collection. Checks on the
        ' formula run through the container, not on their own.
        Me.__BuildControl__control2(__ctrl.Validators)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Di renders as a div whose only child is the rules text literal. The literal is added through
    ''' IParserAccessor, so it becomes a child control rather than InnerHtml.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDi() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Di = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "Di"
        ' The msgNone class is set as a plain attribute and is not tied to any server-side state.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "msgNone")
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        ' The help text limits the formula to + - * / ( ) and {@point type} tokens. In its own
        ' example, ({@ExtScore1}+{@ExtScore2})*2 with ExtScore1 = 10 and ExtScore2 = 5 gives a
        ' total of 30.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        规则：公式运算符号限制为““+””““-””““*””““/””““()””以及{@积分类型}。例如：““({@ExtScore1}+{@ExtScore2})*2””，那么这个示例公式算出的总积分就是ExtScore1加ExtScore2乘以2得出的结果。"))
        Return __ctrl
    End Function

    ''' <summary>
    ''' Only ID is set, so on first render the box is unchecked. Its caption is not the CheckBox's
    ''' own Text but the separate literal added after it in __BuildControlContent2.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkUpdate() As System.Web.UI.WebControls.CheckBox
        Dim __ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
        chkUpdate = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        ' When this box is checked, saving also recalculates every user's total points with the
        ' submitted formula, as the label and the note in Div1 state. When it is unchecked, only
        ' the formula is stored.
        __ctrl.ID = "chkUpdate"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Div1 holds a fixed note. Like Di, it gets its class through IAttributeAccessor, because
    ''' HtmlGenericControl has no CssClass property of its own.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDiv1() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        Div1 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "Div1"
        ' Div1 is a span despite its name. It holds the note that explains the recalculation
        ' checkbox.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "msgNone")
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("勾选此项表示提交公式设置的同时根据公式更新用户的总积分。 "))
        Return __ctrl
    End Function

    ''' <summary>
    ''' The save and back buttons are built the same way. Apart from ID, Text and the handler they
    ''' are wired to, the only property in which they differ is EnableClientValidate, True here and
    ''' False on the back button.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        Dim __ctrl As Tordevik.Control.Button = New Tordevik.Control.Button()
        btnSave = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "btnSave"
        ' Client validation runs before saving, so an empty or rejected formula is stopped in the
        ' browser before the postback reaches btnSave_Click.
        __ctrl.EnableClientValidate = True
        __ctrl.Text = "提 交"
        ' Removing the handler before adding it keeps exactly one subscription to the base class's
        ' btnSave_Click, so one click saves only once.
        RemoveHandler __ctrl.Click, AddressOf MyBase.btnSave_Click
        ' The handler is the base class's btnSave_Click, so it must stay accessible to this
        ' derived class. AddressOf binds it to this instance, so the click runs against this
        ' request's page.
        AddHandler __ctrl.Click, AddressOf MyBase.btnSave_Click
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Tordevik.Control.Button
        Dim __ctrl As Tordevik.Control.Button = New Tordevik.Control.Button()
        btnBack = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "btnBack"
        ' Client validation is turned off on the back button, so a half-typed or invalid formula
        ' never blocks leaving the page.
        __ctrl.EnableClientValidate = False
        __ctrl.Text = "返 回"
        ' The same remove-then-add keeps a single btnBack_Click subscription.
        RemoveHandler __ctrl.Click, AddressOf MyBase.btnBack_Click
        AddHandler __ctrl.Click, AddressOf MyBase.btnBack_Click
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsumSiteSetting() As Tordevik.Control.Validator.ValidatorSummary
        ' This summary collects messages from every validator container whose ContainerId is
        ' "sumSiteSetting".
        Dim __ctrl As Tordevik.Control.Validator.ValidatorSummary = New Tordevik.Control.Validator.ValidatorSummary()
        sumSiteSetting = __ctrl
        ' Beyond the skin and TemplateControl, the summary gets only its ID, so its appearance
        ' comes from the theme skin and its own defaults.
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        ' This is the ID that ValidatorContainer19 names in ContainerId. Both strings must stay
        ' identical for the container's messages to be tied to this summary.
        __ctrl.ID = "sumSiteSetting"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the content placeholder's body as one flat run of alternating literals and controls.
    ''' The HTML table exists only in the literal strings, so all the controls are siblings in the
    ''' tree, not children of any table control.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        ' This literal's markup comes from the string resource set in FrameworkInitialize, not
        ' from this file. The two numbers are tied to that resource and must change with it. The
        ' markup here opens the table and the ExtScore1 row, which the following cells fill in.
        __parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(434357, 993, False))
        ' Every cell is added as a build-then-add pair. The builder sets the inherited field
        ' first, and only then does the control join the tree.
        Dim ctlLabName1 As System.Web.UI.WebControls.Literal = Me.__BuildControllabName1()
        __parser.AddParsedSubObject(ctlLabName1)
        ' The literals between the controls carry the closing and opening td and tr tags. Controls
        ' and literals must stay in exactly this order, or the table cells shift and a value
        ' renders under the wrong column.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabUnitage1 As System.Web.UI.WebControls.Literal = Me.__BuildControllabUnitage1()
        __parser.AddParsedSubObject(ctlLabUnitage1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabRate1 As System.Web.UI.WebControls.Literal = Me.__BuildControllabRate1()
        __parser.AddParsedSubObject(ctlLabRate1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabStart1 As System.Web.UI.WebControls.Literal = Me.__BuildControllabStart1()
        __parser.AddParsedSubObject(ctlLabStart1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabConment1 As System.Web.UI.WebControls.Literal = Me.__BuildControllabConment1()
        __parser.AddParsedSubObject(ctlLabConment1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabContribute1 As System.Web.UI.WebControls.Literal = Me.__BuildControllabContribute1()
        __parser.AddParsedSubObject(ctlLabContribute1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        ' The edit link is the row's last cell. The literal added after it is the only one in the
        ' row that differs from the plain cell separator.
        Dim ctlLinkBtnDel1 As System.Web.UI.WebControls.LinkButton = Me.__BuildControllinkBtnDel1()
        __parser.AddParsedSubObject(ctlLinkBtnDel1)
        ' The literal that ends each row also opens the next row and writes its ExtScoreN label.
        ' The label, the N in the control IDs and the score query value must all use the same
        ' number for one row.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr align=""center"">" & vbCrLf & "                <td>" & vbCrLf & "                    ExtScore2" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabName2 As System.Web.UI.WebControls.Literal = Me.__BuildControllabName2()
        __parser.AddParsedSubObject(ctlLabName2)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabUnitage2 As System.Web.UI.WebControls.Literal = Me.__BuildControllabUnitage2()
        __parser.AddParsedSubObject(ctlLabUnitage2)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabRate2 As System.Web.UI.WebControls.Literal = Me.__BuildControllabRate2()
        __parser.AddParsedSubObject(ctlLabRate2)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabStart2 As System.Web.UI.WebControls.Literal = Me.__BuildControllabStart2()
        __parser.AddParsedSubObject(ctlLabStart2)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabConment2 As System.Web.UI.WebControls.Literal = Me.__BuildControllabConment2()
        __parser.AddParsedSubObject(ctlLabConment2)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabContribute2 As System.Web.UI.WebControls.Literal = Me.__BuildControllabContribute2()
        __parser.AddParsedSubObject(ctlLabContribute2)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLinkBtnDel2 As System.Web.UI.WebControls.LinkButton = Me.__BuildControllinkBtnDel2()
        __parser.AddParsedSubObject(ctlLinkBtnDel2)
        ' Row 3 opens here. From row 2 on, each row adds 14 children: 7 controls, 6 cell
        ' separators, and the literal that closes the row and opens the next.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr align=""center"">" & vbCrLf & "                <td>" & vbCrLf & "                    ExtScore3" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabName3 As System.Web.UI.WebControls.Literal = Me.__BuildControllabName3()
        __parser.AddParsedSubObject(ctlLabName3)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabUnitage3 As System.Web.UI.WebControls.Literal = Me.__BuildControllabUnitage3()
        __parser.AddParsedSubObject(ctlLabUnitage3)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabRate3 As System.Web.UI.WebControls.Literal = Me.__BuildControllabRate3()
        __parser.AddParsedSubObject(ctlLabRate3)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabStart3 As System.Web.UI.WebControls.Literal = Me.__BuildControllabStart3()
        __parser.AddParsedSubObject(ctlLabStart3)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabConment3 As System.Web.UI.WebControls.Literal = Me.__BuildControllabConment3()
        __parser.AddParsedSubObject(ctlLabConment3)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabContribute3 As System.Web.UI.WebControls.Literal = Me.__BuildControllabContribute3()
        __parser.AddParsedSubObject(ctlLabContribute3)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLinkBtnDel3 As System.Web.UI.WebControls.LinkButton = Me.__BuildControllinkBtnDel3()
        __parser.AddParsedSubObject(ctlLinkBtnDel3)
        ' ExtScore4 here is plain text inside a literal, not a control, so page code cannot change
        ' it. Only the seven controls that follow it in the row are reachable through fields.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr align=""center"">" & vbCrLf & "                <td>" & vbCrLf & "                    ExtScore4" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabName4 As System.Web.UI.WebControls.Literal = Me.__BuildControllabName4()
        __parser.AddParsedSubObject(ctlLabName4)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabUnitage4 As System.Web.UI.WebControls.Literal = Me.__BuildControllabUnitage4()
        __parser.AddParsedSubObject(ctlLabUnitage4)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabRate4 As System.Web.UI.WebControls.Literal = Me.__BuildControllabRate4()
        __parser.AddParsedSubObject(ctlLabRate4)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabStart4 As System.Web.UI.WebControls.Literal = Me.__BuildControllabStart4()
        __parser.AddParsedSubObject(ctlLabStart4)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabConment4 As System.Web.UI.WebControls.Literal = Me.__BuildControllabConment4()
        __parser.AddParsedSubObject(ctlLabConment4)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabContribute4 As System.Web.UI.WebControls.Literal = Me.__BuildControllabContribute4()
        __parser.AddParsedSubObject(ctlLabContribute4)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLinkBtnDel4 As System.Web.UI.WebControls.LinkButton = Me.__BuildControllinkBtnDel4()
        __parser.AddParsedSubObject(ctlLinkBtnDel4)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr align=""center"">" & vbCrLf & "                <td>" & vbCrLf & "                    ExtScore5" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabName5 As System.Web.UI.WebControls.Literal = Me.__BuildControllabName5()
        __parser.AddParsedSubObject(ctlLabName5)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabUnitage5 As System.Web.UI.WebControls.Literal = Me.__BuildControllabUnitage5()
        __parser.AddParsedSubObject(ctlLabUnitage5)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabRate5 As System.Web.UI.WebControls.Literal = Me.__BuildControllabRate5()
        __parser.AddParsedSubObject(ctlLabRate5)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabStart5 As System.Web.UI.WebControls.Literal = Me.__BuildControllabStart5()
        __parser.AddParsedSubObject(ctlLabStart5)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabConment5 As System.Web.UI.WebControls.Literal = Me.__BuildControllabConment5()
        __parser.AddParsedSubObject(ctlLabConment5)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabContribute5 As System.Web.UI.WebControls.Literal = Me.__BuildControllabContribute5()
        __parser.AddParsedSubObject(ctlLabContribute5)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLinkBtnDel5 As System.Web.UI.WebControls.LinkButton = Me.__BuildControllinkBtnDel5()
        __parser.AddParsedSubObject(ctlLinkBtnDel5)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr align=""center"">" & vbCrLf & "                <td>" & vbCrLf & "                    ExtScore6" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabName6 As System.Web.UI.WebControls.Literal = Me.__BuildControllabName6()
        __parser.AddParsedSubObject(ctlLabName6)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabUnitage6 As System.Web.UI.WebControls.Literal = Me.__BuildControllabUnitage6()
        __parser.AddParsedSubObject(ctlLabUnitage6)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabRate6 As System.Web.UI.WebControls.Literal = Me.__BuildControllabRate6()
        __parser.AddParsedSubObject(ctlLabRate6)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabStart6 As System.Web.UI.WebControls.Literal = Me.__BuildControllabStart6()
        __parser.AddParsedSubObject(ctlLabStart6)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabConment6 As System.Web.UI.WebControls.Literal = Me.__BuildControllabConment6()
        __parser.AddParsedSubObject(ctlLabConment6)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabContribute6 As System.Web.UI.WebControls.Literal = Me.__BuildControllabContribute6()
        __parser.AddParsedSubObject(ctlLabContribute6)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLinkBtnDel6 As System.Web.UI.WebControls.LinkButton = Me.__BuildControllinkBtnDel6()
        __parser.AddParsedSubObject(ctlLinkBtnDel6)
        ' Each row-closing literal writes the next row's tr with an align attribute. The quotes
        ' around center are doubled because this is a Visual Basic string literal.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr align=""center"">" & vbCrLf & "                <td>" & vbCrLf & "                    ExtScore7" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabName7 As System.Web.UI.WebControls.Literal = Me.__BuildControllabName7()
        __parser.AddParsedSubObject(ctlLabName7)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabUnitage7 As System.Web.UI.WebControls.Literal = Me.__BuildControllabUnitage7()
        __parser.AddParsedSubObject(ctlLabUnitage7)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabRate7 As System.Web.UI.WebControls.Literal = Me.__BuildControllabRate7()
        __parser.AddParsedSubObject(ctlLabRate7)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabStart7 As System.Web.UI.WebControls.Literal = Me.__BuildControllabStart7()
        __parser.AddParsedSubObject(ctlLabStart7)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabConment7 As System.Web.UI.WebControls.Literal = Me.__BuildControllabConment7()
        __parser.AddParsedSubObject(ctlLabConment7)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabContribute7 As System.Web.UI.WebControls.Literal = Me.__BuildControllabContribute7()
        __parser.AddParsedSubObject(ctlLabContribute7)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLinkBtnDel7 As System.Web.UI.WebControls.LinkButton = Me.__BuildControllinkBtnDel7()
        __parser.AddParsedSubObject(ctlLinkBtnDel7)
        ' Row 8 opens here and is the last row in this sequence. No literal after its edit link
        ' opens another row.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr align=""center"">" & vbCrLf & "                <td>" & vbCrLf & "                    ExtScore8" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabName8 As System.Web.UI.WebControls.Literal = Me.__BuildControllabName8()
        __parser.AddParsedSubObject(ctlLabName8)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabUnitage8 As System.Web.UI.WebControls.Literal = Me.__BuildControllabUnitage8()
        __parser.AddParsedSubObject(ctlLabUnitage8)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabRate8 As System.Web.UI.WebControls.Literal = Me.__BuildControllabRate8()
        __parser.AddParsedSubObject(ctlLabRate8)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabStart8 As System.Web.UI.WebControls.Literal = Me.__BuildControllabStart8()
        __parser.AddParsedSubObject(ctlLabStart8)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabConment8 As System.Web.UI.WebControls.Literal = Me.__BuildControllabConment8()
        __parser.AddParsedSubObject(ctlLabConment8)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLabContribute8 As System.Web.UI.WebControls.Literal = Me.__BuildControllabContribute8()
        __parser.AddParsedSubObject(ctlLabContribute8)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlLinkBtnDel8 As System.Web.UI.WebControls.LinkButton = Me.__BuildControllinkBtnDel8()
        __parser.AddParsedSubObject(ctlLinkBtnDel8)
        ' Like the first resource literal, this one reads from the shared string resource. It
        ' closes the eighth row and opens the markup that holds the formula box, so the eight-row
        ' table ends here.
        __parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(435350, 539, False))
        ' The formula box, its tip span, the validator container and the Di note follow one
        ' another with only whitespace literals between them. No td boundary separates them, so
        ' they share one cell.
        Dim ctlTxtFormula As Tordevik.Control.TextBox = Me.__BuildControltxtFormula()
        __parser.AddParsedSubObject(ctlTxtFormula)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim ctlTxtFormulaTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtFormulaTip()
        __parser.AddParsedSubObject(ctlTxtFormulaTip)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        ' The container is placed in the tree right after the tip span, so whatever it renders
        ' appears between the tip and the rules note.
        Dim ctlValidatorContainer19 As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer19()
        __parser.AddParsedSubObject(ctlValidatorContainer19)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim ctlDi As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControlDi()
        __parser.AddParsedSubObject(ctlDi)
        ' Ends the formula cell and opens a single-cell row that holds the checkbox, its caption
        ' and the Div1 note.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim ctlChkUpdate As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkUpdate()
        __parser.AddParsedSubObject(ctlChkUpdate)
        ' This label text follows the checkbox as a separate literal, so clicking it does not
        ' toggle the box.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("根据公式立即更新总积分 "))
        ' Div1 comes after the caption text, in the same cell as chkUpdate.
        Dim ctlDiv1 As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControlDiv1()
        __parser.AddParsedSubObject(ctlDiv1)
        ' The save and back buttons sit outside the table, inside the submitWrap div.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        ' Save is added before Back, so it renders first inside submitWrap.
        Dim ctlBtnSave As Tordevik.Control.Button = Me.__BuildControlbtnSave()
        __parser.AddParsedSubObject(ctlBtnSave)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim ctlBtnBack As Tordevik.Control.Button = Me.__BuildControlbtnBack()
        __parser.AddParsedSubObject(ctlBtnBack)
        ' Of the two closing div tags in this literal, only submitWrap is opened by the literals
        ' of this method.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        Dim ctlSumSiteSetting As Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsumSiteSetting()
        ' The summary is added last, after the form wrapper closes, so validation messages render
        ' below the buttons.
        __parser.AddParsedSubObject(ctlSumSiteSetting)
        ' A final line break after the summary; it only affects the HTML source.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' Receives this same instance as __ctrl. The master page file and the two templates are set on
    ''' the page, and the two line-break literals become direct children of the page.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_settings_scoressetting_aspx)
        ' Relative to the page at ~/admin/Settings/, ../form.master resolves to
        ' ~/admin/form.master. That is the second entry in the dependency list built in the
        ' constructor.
        __ctrl.MasterPageFile = "../form.master"
        ' Culture is set up before any control is built, so culture-dependent setup in the base
        ' class applies to every control that follows.
        Me.InitializeCulture()
        ' The breadcrumb and the main form are added as templates. Their build methods run when
        ' the master page fills those slots, after FrameworkInitialize has set the string resource
        ' pointer.
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        ' The names navigator and content must match ContentPlaceHolder IDs in the master page. A
        ' name with no matching placeholder makes the master page fail when it applies the
        ' content.
        MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        ' These line breaks sit outside any content template.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base initialization runs first, before the resource pointer is set and before the
        ' tree is built.
        MyBase.FrameworkInitialize()
        ' The string resource pointer is set before the control tree is built. The resource-based
        ' literals in the content template read their markup from this pointer, so they would have
        ' nothing to read if this line moved after the build.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        ' Passing Me makes __BuildControlTree set MasterPageFile on this page. MasterPageFile may
        ' only be set up to PreInit, and FrameworkInitialize runs before that point.
        Me.__BuildControlTree(Me)
        ' The file dependencies are registered after the control tree is built, using the list
        ' made once in the constructor.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Returns one fixed constant, so every instance of this page type reports the same value.
        Return -227393468
    End Function

    ''' <summary>
    ''' The base call runs the page life cycle, during which FrameworkInitialize above builds the
    ''' tree for the request.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' This only forwards to the base page. It is here so the class meets IHttpHandler.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
