' Renders a read-only detail view of one shortcut inside the admin form master page. The
' constructor records the page's virtual path and, on the first construction only, caches the
' string resource and the dependency list in shared fields. FrameworkInitialize then connects each
' instance to that cache and builds the control tree. The tree fills two master-page content
' areas: "navigator" gets a breadcrumb, and "content" gets a two-column table of empty labels plus
' a return button. Each control is also stored in a field of the inherited shortcutinfo class, so
' code there can reach the exact instances placed in the tree.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
    ''' <summary>
    ''' Implementing IRequiresSessionState gives each request read-write session access, and
    ''' IHttpHandler lets ASP.NET hand requests straight to ProcessRequest.
    ''' </summary>
    Public Class admin_menu_shortcutinfo_aspx
        Inherits Tordevik.Web.Manage.[Module].shortcutinfo
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance of the page, it becomes True after the first constructor run,
        ''' so the resource read and the dependency list are built once per application domain
        ''' rather than once per request.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds whatever ReadStringResource returned; FrameworkInitialize passes it to
        ''' SetStringResourcePointer so the resource-based literal in the content area can take its
        ''' markup from it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped dependency list that every instance passes to AddWrappedFileDependencies; it
        ''' names this page, both master pages and the footer user control.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' Set before anything else, so relative paths such as "../form.master" resolve against
            ' ~/admin/Menu/.
            MyBase.AppRelativeVirtualPath = "~/admin/Menu/shortcutinfo.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' dependencies(3) declares four slots, indexes 0 through 3, one for each file
                ' assigned below.
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/Menu/shortcutinfo.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                ' A plain cast of the request's profile; if the configured profile object is of
                ' another type, CType throws InvalidCastException.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlnativeA() As HtmlAnchor
            Dim anchor As New HtmlAnchor()
            nativeA = anchor
            anchor.TemplateControl = Me
            anchor.HRef = "#"
            anchor.ID = "nativeA"
            Dim parser As IParserAccessor = anchor
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            快捷方式管理"))
            Return anchor
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The separator is written as "&gt;" so that it renders as ">" and is not read as
            ' markup.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; "))
            Dim anchor As HtmlAnchor = __BuildControlnativeA()
            parser.AddParsedSubObject(anchor)
            parser.AddParsedSubObject(New LiteralControl(" &gt; 快捷方式详细信息查看</div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllabShortcutName() As Label
            ' Creates the shortcut-name label and stores it in labShortcutName.
            ' ApplyStyleSheetSkin(Me) runs before ID and Text are set, so those explicit values
            ' take precedence over the skin. Text starts empty, so the cell stays blank until
            ' something assigns a value.
            Dim label As New Label()
            labShortcutName = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "labShortcutName"
            label.Text = ""
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllabNavigateUrl() As Label
            ' Follows the same pattern as labShortcutName, for the cell captioned as the link
            ' address.
            Dim label As New Label()
            labNavigateUrl = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "labNavigateUrl"
            label.Text = ""
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllabTarget() As Label
            ' Same pattern, for the link target cell.
            Dim label As New Label()
            labTarget = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "labTarget"
            label.Text = ""
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllabIsSystem() As Label
            ' Same pattern, for the cell that shows whether this is a system menu.
            Dim label As New Label()
            labIsSystem = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "labIsSystem"
            label.Text = ""
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllabShortcutType() As Label
            Dim label As New Label()
            labShortcutType = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "labShortcutType"
            label.Text = ""
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllabCreator() As Label
            Dim label As New Label()
            labCreator = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "labCreator"
            label.Text = ""
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllabCreateDate() As Label
            ' Same pattern, for the creation date cell.
            Dim label As New Label()
            labCreateDate = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "labCreateDate"
            label.Text = ""
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllabDescription() As Label
            Dim label As New Label()
            labDescription = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "labDescription"
            label.Text = ""
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllabShowOrder() As Label
            ' Same pattern, for the display order cell, which is the last row of the table.
            Dim label As New Label()
            labShowOrder = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "labShowOrder"
            label.Text = ""
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnReturn() As Tordevik.Control.Button
            Dim button As New Tordevik.Control.Button()
            btnReturn = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnReturn"
            button.EnableClientValidate = False
            button.Text = "返 回"
            RemoveHandler button.Click, AddressOf MyBase.btnReturn_Click
            AddHandler button.Click, AddressOf MyBase.btnReturn_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Takes a block of markup from the string resource at a fixed offset and length. That
            ' block must end inside an open cell, because the literal after the name label closes
            ' it with </td></tr>.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(342518, 312, False))
            Dim shortcutNameLabel As Label = __BuildControllabShortcutName()
            parser.AddParsedSubObject(shortcutNameLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            " & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    链接地址" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim navigateUrlLabel As Label = __BuildControllabNavigateUrl()
            parser.AddParsedSubObject(navigateUrlLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            " & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    链接目标" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim targetLabel As Label = __BuildControllabTarget()
            parser.AddParsedSubObject(targetLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    是否系统菜单" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim isSystemLabel As Label = __BuildControllabIsSystem()
            parser.AddParsedSubObject(isSystemLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    菜单类型" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim shortcutTypeLabel As Label = __BuildControllabShortcutType()
            parser.AddParsedSubObject(shortcutTypeLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    创建者" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim creatorLabel As Label = __BuildControllabCreator()
            parser.AddParsedSubObject(creatorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    创建日期" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim createDateLabel As Label = __BuildControllabCreateDate()
            parser.AddParsedSubObject(createDateLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    说明" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim descriptionLabel As Label = __BuildControllabDescription()
            parser.AddParsedSubObject(descriptionLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    显示顺序" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim showOrderLabel As Label = __BuildControllabShowOrder()
            parser.AddParsedSubObject(showOrderLabel)
            ' Closes the table and opens the submitWrap div that holds the return button. The
            ' literal after the button closes that div and the outer one.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        " & vbCrLf & "         <div class=""submitWrap"">" & vbCrLf & "           " & vbCrLf & "            "))
            Dim returnButton As Tordevik.Control.Button = __BuildControlbtnReturn()
            parser.AddParsedSubObject(returnButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_menu_shortcutinfo_aspx)
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            ' Called before any control is built, so a culture chosen there is already in effect
            ' while the tree is created.
            Me.InitializeCulture()
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            ' A page with a master page may hold only whitespace outside its Content regions, so
            ' only line breaks are added at top level.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1637833580
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
