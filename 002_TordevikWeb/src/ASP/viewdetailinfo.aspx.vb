' Builds the control tree for a read-only member profile page in the admin area, on top of the
' inherited viewdetailinfo class. On first construction it loads a string resource and a list of
' four dependency files into shared fields. On each request, FrameworkInitialize points the page
' at that resource, builds the tree and attaches the dependencies. The tree is a master-page
' reference plus two content templates: the navigator template emits one resource-based literal,
' and the content template alternates literal table markup with labels made by small factory
' methods. Each factory stores its control in an inherited field so base-class code can fill or
' act on it. The signature row is built as a server-side table row, and the back button is wired
' to an inherited click handler.
Imports Tordevik.Web
Imports Tordevik.Web.Manage.profile
Imports Tordevik.Web.Manage
Namespace Global.ASP
''' <summary>
''' Read-only page listing a member's personal details, avatar, introduction and signature. The
''' labels are exposed through fields declared on viewdetailinfo, which fills them; this class only
''' builds the control tree.
''' </summary>
Public Class admin_profile_viewdetailinfo_aspx
    Inherits viewdetailinfo
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared across every instance of this page, so the string resource and dependency list are
    ''' prepared once and reused by later requests.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds what ReadStringResource returned; the offset and length pairs passed to
    ''' CreateResourceBasedLiteralControl in both content builders are positions inside this one
    ''' resource, so those numbers only hold together with it.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped form of the four-path dependency list; it stays Nothing until the first constructor
    ''' reaches GetWrappedFileDependencies, and FrameworkInitialize passes it on unchanged.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' Constructor: it sets the app-relative path on every instance, then prepares the shared
    ''' resource and dependency list only while the shared flag is still clear.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        ' The app-relative path ties this class to the .aspx location, and the relative master
        ' path "../form.master" set in __BuildControlTree is resolved against this folder.
        Me.AppRelativeVirtualPath = "~/admin/profile/viewdetailinfo.aspx"
        ' Only the first construction does this work; later instances see __initialized set and
        ' skip straight to the inherited setup.
        If Not __initialized Then
            ' Loaded here, once, so that every later FrameworkInitialize call can hand the same
            ' object to SetStringResourcePointer without reading it again.
            __stringResource = Me.ReadStringResource()
            ' VB array bounds are inclusive, so (3) gives four slots, indices 0 to 3.
            Dim dependencies(3) As String
            ' Editing any of these four files (this page, both masters and the footer control)
            ' invalidates this compiled page.
            dependencies(0) = "~/admin/profile/viewdetailinfo.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' Stored in wrapped form so FrameworkInitialize can attach it to each instance without
            ' rebuilding the list.
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            ' Set only after both shared fields are filled, so if ReadStringResource or
            ' GetWrappedFileDependencies throws, the flag stays clear and the next construction
            ' runs the whole block again.
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Typed view of the current request's profile for code on this page; it reads Context on every
    ''' access, so it always reflects the request being served rather than a stored value.
    ''' </summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            ' CType passes Nothing through when Context.Profile is Nothing, but throws
            ' InvalidCastException if the profile is some other type.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returns the HttpApplication serving the current request, read from Context on each call with
    ''' no cast or check.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    ''' <summary>
    ''' Builder for the "navigator" content template. The framework calls it with the container
    ''' control when the template is instantiated, and it adds exactly one static literal to that
    ''' container.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        ' Children are added through IParserAccessor.AddParsedSubObject, the same route the page
        ' parser uses for markup children, rather than through Controls.Add.
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' The navigator area is a single block of static markup taken from the string resource, at
        ' offset 365130 with length 410.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(365130, 410, False))
    End Sub

    ''' <summary>
    ''' Every lbl factory in this class follows the same pattern: create a Label, store it in the
    ''' inherited field of the same name so base-class code works on this exact instance, bind it to
    ''' this page, apply the theme skin, then set its ID. Calling a factory again would repoint the
    ''' field at a new label.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblNickname() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblNickname = ctrl
        ctrl.TemplateControl = Me
        ' The style-sheet skin is applied before any value this factory sets, so values set
        ' afterwards (such as the Height on lblCharacter) take priority over the skin.
        ctrl.ApplyStyleSheetSkin(Me)
        ' The ID is what FindControl looks up and is the base of the rendered client ID inside the
        ' content placeholder's naming container.
        ctrl.ID = "lblNickname"
        Return ctrl
    End Function

    ''' <summary>
    ''' Same pattern as lblNickname; only the field and ID differ.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblRealName() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblRealName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblRealName"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblSex() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblSex = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblSex"
        Return ctrl
    End Function

    ''' <summary>
    ''' Same pattern; this label shows the identity document type, and lblIDCard below shows its
    ''' number.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblIDType() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblIDType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblIDType"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblIDCard() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblIDCard = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblIDCard"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblHobbies() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblHobbies = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblHobbies"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblEducation() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblEducation = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblEducation"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblLastSchool() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblLastSchool = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblLastSchool"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblPoliticalParties() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblPoliticalParties = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblPoliticalParties"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblJob() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblJob = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblJob"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblNation() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblNation = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblNation"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblNativePlace() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblNativePlace = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblNativePlace"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblBirthDate() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblBirthDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblBirthDate"
        Return ctrl
    End Function

    ''' <summary>
    ''' Unlike the plain labels, this one gets an extra markup attribute and a fixed height, both
    ''' set after the skin so they override any skin value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblCharacter() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblCharacter = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblCharacter"
        ' Label has no TextMode property, so this value is written out as a plain markup attribute
        ' rather than changing how the label renders.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("TextMode", "MultiLine")
        ' Fixed 100-pixel height, so the character field keeps the same row height whatever its
        ' text length.
        ctrl.Height = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' The avatar address is shown as label text; this page builds no image control for it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblAvatarUrl() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblAvatarUrl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblAvatarUrl"
        Return ctrl
    End Function

    ''' <summary>
    ''' The width and height labels hold only the number text. The "px * " and "px" units come from
    ''' literals placed around them in __BuildControlContent2.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblAvatarWidth() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblAvatarWidth = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblAvatarWidth"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblAvatarHeight() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblAvatarHeight = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblAvatarHeight"
        Return ctrl
    End Function

    ''' <summary>
    ''' Same pattern; the introduction text is placed in the row captioned for self-introduction.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblIntroduction() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblIntroduction = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblIntroduction"
        Return ctrl
    End Function

    ''' <summary>
    ''' Holds the answer for the row that asks whether a personal signature has been set, as shown
    ''' by the caption literal placed before it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblSignStatus() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblSignStatus = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblSignStatus"
        Return ctrl
    End Function

    ''' <summary>
    ''' Caption cell for the signature row. It is a server-side HtmlTableCell, not literal markup,
    ''' because it must live inside the server-side Issign row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        ' The class and inline width match the caption cells written as literal text in the
        ' content builder, so this server cell lines up with the fixed rows above it.
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "textright")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100px")
        Dim parser As System.Web.UI.IParserAccessor = cell
        ' The line breaks and spaces around the caption reproduce the indentation of the markup;
        ' they are rendered but have no effect on table layout.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    签名显示" & vbCrLf & "                "))
        Return cell
    End Function

    ''' <summary>
    ''' Built with the same multi-line attribute and fixed 100-pixel height as lblCharacter. It is
    ''' placed inside the server-side value cell rather than directly into the content template.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblSignatureHTML() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblSignatureHTML = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblSignatureHTML"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("TextMode", "MultiLine")
        ctrl.Height = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' Value cell of the signature row, filled in this order: a whitespace literal, the signature
    ''' label, then a closing whitespace literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim signatureLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblSignatureHTML()
        parser.AddParsedSubObject(signatureLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
        Return cell
    End Function

    ''' <summary>
    ''' Fills the row's cell collection in display order, caption cell first and value cell second;
    ''' swapping the two Add calls would swap the columns.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim titleCell As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control3()
        __ctrl.Add(titleCell)
        Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control4()
        __ctrl.Add(valueCell)
    End Sub

    ''' <summary>
    ''' Builds the signature row as one server-side HtmlTableRow and stores it in the inherited
    ''' Issign field, so code holding that field can act on the caption and value cells together.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlIssign() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New System.Web.UI.HtmlControls.HtmlTableRow()
        Me.Issign = row
        row.TemplateControl = Me
        row.ID = "Issign"
        ' Cells go through row.Cells rather than AddParsedSubObject, because an HtmlTableRow's
        ' children are table cells.
        Me.__BuildControl__control2(row.Cells)
        Return row
    End Function

    ''' <summary>
    ''' Builds the back button with a fixed caption and attaches its Click event to bntBack_Click
    ''' from the base class.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbntBack() As System.Web.UI.WebControls.Button
        Dim backButton As New System.Web.UI.WebControls.Button()
        Me.bntBack = backButton
        backButton.TemplateControl = Me
        backButton.ApplyStyleSheetSkin(Me)
        backButton.ID = "bntBack"
        backButton.Text = "返 回"
        ' RemoveHandler of a handler that is not attached does nothing, so this pair leaves
        ' exactly one subscription even if the button is built again.
        RemoveHandler backButton.Click, AddressOf MyBase.bntBack_Click
        AddHandler backButton.Click, AddressOf MyBase.bntBack_Click
        Return backButton
    End Function

    ''' <summary>
    ''' Builder for the "content" template. After one resource-based block, it strictly alternates
    ''' between a literal and a control. Each literal closes the previous value cell, opens the next
    ''' row and writes its caption, and the label that follows is that row's value. Moving a label
    ''' call without its literal would put the value under the wrong caption.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' 365130 + 410 = 365540, so this block starts right where the navigator block ends in the
        ' same resource.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(365540, 307, False))
        Dim nicknameLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblNickname()
        parser.AddParsedSubObject(nicknameLabel)
        ' Closes the nickname cell and opens the "real name" row. Each literal from here on has
        ' this same shape, carrying the caption of the next row.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    真实姓名" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim realNameLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblRealName()
        parser.AddParsedSubObject(realNameLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    性别" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim sexLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblSex()
        parser.AddParsedSubObject(sexLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    证件类型" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim idTypeLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblIDType()
        parser.AddParsedSubObject(idTypeLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    证件号码" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim idCardLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblIDCard()
        parser.AddParsedSubObject(idCardLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    爱好" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim hobbiesLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblHobbies()
        parser.AddParsedSubObject(hobbiesLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    学历" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim educationLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblEducation()
        parser.AddParsedSubObject(educationLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    毕业学校" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim lastSchoolLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblLastSchool()
        parser.AddParsedSubObject(lastSchoolLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    政治面貌" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim politicalPartiesLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblPoliticalParties()
        parser.AddParsedSubObject(politicalPartiesLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    职业" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim jobLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblJob()
        parser.AddParsedSubObject(jobLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    民族" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim nationLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblNation()
        parser.AddParsedSubObject(nationLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    籍贯" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim nativePlaceLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblNativePlace()
        parser.AddParsedSubObject(nativePlaceLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    出生日期" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim birthDateLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblBirthDate()
        parser.AddParsedSubObject(birthDateLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    性格类型" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim characterLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblCharacter()
        parser.AddParsedSubObject(characterLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    头像地址" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim avatarUrlLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblAvatarUrl()
        parser.AddParsedSubObject(avatarUrlLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    头像大小" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        ' Width and height share one row. The caption literal above opens that row's value cell,
        ' and the two labels sit inside it.
        Dim avatarWidthLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblAvatarWidth()
        parser.AddParsedSubObject(avatarWidthLabel)
        ' Width and height labels are joined by literal units; 48 and 64 render as "48px * 64px".
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("px * "))
        ' Height is the second number in the "W px * H px" text. Its trailing "px" starts the next
        ' literal rather than being a separate control.
        Dim avatarHeightLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblAvatarHeight()
        parser.AddParsedSubObject(avatarHeightLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("px" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    自我介绍" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim introductionLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblIntroduction()
        parser.AddParsedSubObject(introductionLabel)
        ' Caption asks whether a personal signature has been set; lblSignStatus shows the answer.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    是否设置了个性签名" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim signStatusLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblSignStatus()
        parser.AddParsedSubObject(signStatusLabel)
        ' Closes only the sign-status row and leaves the table open, so the server-side signature
        ' row can follow as another row inside the same table.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            "))
        ' Placed as a control between literals so the signature row can be handled apart from the
        ' fixed rows around it.
        Dim signRow As System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControlIssign()
        ' Added as a single control, so changing Issign affects both of its cells at once. The
        ' literal rows around it are not touched.
        parser.AddParsedSubObject(signRow)
        ' Opens the centred, two-column-wide cell that holds the back button.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"" style=""text-align: center;"">" & vbCrLf & "                    "))
        ' The back button is the last control in the template. The literal after it ends its row,
        ' then the table and the div that wrap all the rows.
        Dim backButton As System.Web.UI.WebControls.Button = Me.__BuildControlbntBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Sets the page-level settings, registers both content templates, then adds the page's only
    ''' direct child. With a master page, the content templates carry all the visible markup.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_profile_viewdetailinfo_aspx)
        ' Resolved relative to ~/admin/profile/, so this points at ~/admin/form.master, the same
        ' file listed in the dependencies.
        __ctrl.MasterPageFile = "../form.master"
        ' The title reads "untitled page".
        __ctrl.Title = "无标题页"
        ' Culture is set before the content templates are registered, so controls created from
        ' them start under that culture.
        Me.InitializeCulture()
        ' "navigator" and "content" must match ContentPlaceHolder IDs in the master page, or the
        ' page fails to load.
        Me.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        ' Both templates are registered as builder delegates rather than built controls. The
        ' master page instantiates them into its placeholders later, so the label and row fields
        ' stay Nothing until that happens.
        Me.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' A page that uses a master page may hold only Content controls and whitespace at top
        ' level, so this lone newline literal is the only direct child it can take.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' Called by the framework for each page instance at the start of request processing. This is
    ''' where the shared state prepared in the constructor is attached to this instance.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' Base setup runs first, so the page's own framework defaults are in place before this
        ' class adds its tree.
        MyBase.FrameworkInitialize()
        ' Must run before __BuildControlTree, because resource-based literals read from this
        ' pointer.
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        ' Added after the tree is built, using the list prepared once in the constructor.
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    ''' <summary>
    ''' Returns a number fixed in the code rather than computed at runtime, so every instance and
    ''' request of this page type reports the same value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Fixed constant for this page's control layout. The base page uses it to tell this
        ' control tree apart from other pages' trees.
        Return -1966167466
    End Function

    ''' <summary>
    ''' Entry point used through IHttpHandler. The base pipeline it calls runs FrameworkInitialize
    ''' and then the page life-cycle events.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Delegates unchanged to the base page.
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
