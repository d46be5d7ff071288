' Builds the cache-management admin page as a subclass of the Tordevik cache code-behind, lays its
' markup into the form.master master page, and connects fifteen buttons to click handlers
' inherited from that base. The first constructor call loads a shared string resource and the list
' of files the page depends on. FrameworkInitialize then points the page at that resource, builds
' the control tree and registers the dependencies, in that order. The tree fills two content
' regions: "navigator" gets a breadcrumb line, and "content" gets a two-column table of buttons
' with literal HTML around them. Request handling is passed straight to the base page.
Option Strict On
Option Explicit On

Imports Tordevik.Web
Namespace Global.ASP
    ''' <summary>
    ''' Implementing IRequiresSessionState makes ASP.NET load session state for requests to this
    ''' page, and IHttpHandler lets the runtime call ProcessRequest on it directly.
    ''' </summary>
    Public Class admin_cachemanage_cache_aspx
        Inherits Tordevik.Web.Manage.CacheManage.cache
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by all instances and set at the end of the first constructor run, so the resource
        ''' read and dependency lookup happen once per application domain instead of on every
        ''' request.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Opaque handle returned by ReadStringResource, handed to SetStringResourcePointer in
        ''' FrameworkInitialize so the resource-based literals in the content template can read
        ''' their markup from it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the four paths below, added to every instance in FrameworkInitialize so
        ''' the runtime tracks the page, both master pages and the footer control as files this page
        ''' depends on.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' DebuggerNonUserCode makes the debugger step over this and every other member marked with
        ''' it by default.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, not only the first, because relative paths such as the
            ' "../form.master" master page file are resolved against this virtual path.
            MyBase.AppRelativeVirtualPath = "~/admin/CacheManage/cache.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' The bound 3 declares four slots, indices 0 to 3, one per path below, so adding a
                ' dependency means raising this bound too.
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/CacheManage/cache.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' CType under Option Strict means that if Context.Profile is some other profile type this
        ''' throws InvalidCastException instead of returning Nothing.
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
            ' The container receives children in the order AddParsedSubObject is called, and that
            ' order is also the order they render in.
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Breadcrumb text for the "navigator" region ("Home > Cache management"), with line
            ' breaks on either side.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "首页 > 缓存管理" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnCleanAllCache() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            ' Stores the new button in the inherited field before any other setup, so code in the
            ' base class refers to this same instance; every button builder below follows this
            ' pattern.
            btnCleanAllCache = button
            button.TemplateControl = Me
            ' The skin is applied while ID and Text are still unset, so the Text assigned
            ' afterwards overrides any caption the theme skin supplies.
            button.ApplyStyleSheetSkin(Me)
            ' The ID determines the control's unique name inside the content template, and that
            ' name is how a postback is routed back to this button's Click event.
            button.ID = "btnCleanAllCache"
            button.Text = "更新所有缓存"
            ' Removing before adding leaves exactly one subscription of the inherited handler on
            ' the button, so one click runs the handler once.
            RemoveHandler button.Click, AddressOf MyBase.btnCleanAllCache_Click
            AddHandler button.Click, AddressOf MyBase.btnCleanAllCache_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnClearColumn() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            ' Same sequence as the all-caches button: field, skin, ID, caption, then a single
            ' Click subscription to the matching base handler.
            btnClearColumn = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnClearColumn"
            button.Text = "重新设置栏目信息"
            RemoveHandler button.Click, AddressOf MyBase.btnClearColumn_Click
            AddHandler button.Click, AddressOf MyBase.btnClearColumn_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnClearModel() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btnClearModel = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnClearModel"
            button.Text = "重新设置模型信息"
            RemoveHandler button.Click, AddressOf MyBase.btnClearModel_Click
            AddHandler button.Click, AddressOf MyBase.btnClearModel_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnClearSite() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            ' Each remaining builder differs only in the field, ID, caption and handler; keeping
            ' those four aligned is what connects the button to its base-class behavior.
            btnClearSite = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnClearSite"
            button.Text = "重新设置站点信息"
            RemoveHandler button.Click, AddressOf MyBase.btnClearSite_Click
            AddHandler button.Click, AddressOf MyBase.btnClearSite_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnClearWidget() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btnClearWidget = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnClearWidget"
            button.Text = "重新设置Widget信息"
            RemoveHandler button.Click, AddressOf MyBase.btnClearWidget_Click
            AddHandler button.Click, AddressOf MyBase.btnClearWidget_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnClearNews() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btnClearNews = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnClearNews"
            button.Text = "重新设置文章信息"
            RemoveHandler button.Click, AddressOf MyBase.btnClearNews_Click
            AddHandler button.Click, AddressOf MyBase.btnClearNews_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnClearConfig() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btnClearConfig = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnClearConfig"
            button.Text = "重新设置配置信息"
            RemoveHandler button.Click, AddressOf MyBase.btnClearConfig_Click
            AddHandler button.Click, AddressOf MyBase.btnClearConfig_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnClearRoles() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btnClearRoles = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnClearRoles"
            button.Text = "重新设置角色信息"
            RemoveHandler button.Click, AddressOf MyBase.btnClearRoles_Click
            AddHandler button.Click, AddressOf MyBase.btnClearRoles_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnClearModules() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btnClearModules = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnClearModules"
            button.Text = "重新设置模块信息"
            RemoveHandler button.Click, AddressOf MyBase.btnClearModules_Click
            AddHandler button.Click, AddressOf MyBase.btnClearModules_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnClearModuleOperations() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btnClearModuleOperations = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnClearModuleOperations"
            button.Text = "重新设置模块操作"
            RemoveHandler button.Click, AddressOf MyBase.btnClearModuleOperations_Click
            AddHandler button.Click, AddressOf MyBase.btnClearModuleOperations_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnClearRolePermission() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btnClearRolePermission = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnClearRolePermission"
            button.Text = "重新设置角色模块"
            RemoveHandler button.Click, AddressOf MyBase.btnClearRolePermission_Click
            AddHandler button.Click, AddressOf MyBase.btnClearRolePermission_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnClearRoleOperactonPermission() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            ' The field, ID and handler all use the spelling "Operacton"; renaming only one of
            ' them breaks the link to the inherited members.
            btnClearRoleOperactonPermission = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnClearRoleOperactonPermission"
            button.Text = "重新设置角色操作权限"
            RemoveHandler button.Click, AddressOf MyBase.btnClearRoleOperactonPermission_Click
            AddHandler button.Click, AddressOf MyBase.btnClearRoleOperactonPermission_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnClearScore() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btnClearScore = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnClearScore"
            button.Text = "重新设置积分信息"
            RemoveHandler button.Click, AddressOf MyBase.btnClearScore_Click
            AddHandler button.Click, AddressOf MyBase.btnClearScore_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnClearAvatar() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btnClearAvatar = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnClearAvatar"
            button.Text = "重新设置系统头像"
            RemoveHandler button.Click, AddressOf MyBase.btnClearAvatar_Click
            AddHandler button.Click, AddressOf MyBase.btnClearAvatar_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnClearFriendLink() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btnClearFriendLink = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnClearFriendLink"
            button.Text = "重新设置友情链接"
            RemoveHandler button.Click, AddressOf MyBase.btnClearFriendLink_Click
            AddHandler button.Click, AddressOf MyBase.btnClearFriendLink_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            ' Builds the "content" region, with the buttons and markup added strictly in render
            ' order so the table tags nest correctly.
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Opens the form wrapper and a full-width table whose cells are each 50% wide, then
            ' opens the first cell of row one.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div class=""m_form"">" & vbCrLf & "        <table cellpadding=""3"" cellspacing=""1"" width=""100%"" border=""0"" align=""center"" class=""tab1"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td style=""width: 50%"">" & vbCrLf & "                    "))
            Dim cleanAllCacheButton As System.Web.UI.WebControls.Button = __BuildControlbtnCleanAllCache()
            parser.AddParsedSubObject(cleanAllCacheButton)
            ' Arguments are an offset and a length into the page's string resource: 336006 + 365 =
            ' 336371, exactly where the next resource literal starts, so these chunks are read as
            ' one contiguous run.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(336006, 365, False))
            Dim clearColumnButton As System.Web.UI.WebControls.Button = __BuildControlbtnClearColumn()
            parser.AddParsedSubObject(clearColumnButton)
            ' Closes the left cell of row one and opens its right cell for the model button.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td style=""width: 50%"">" & vbCrLf & "                    "))
            Dim clearModelButton As System.Web.UI.WebControls.Button = __BuildControlbtnClearModel()
            parser.AddParsedSubObject(clearModelButton)
            ' Ends row one, leaves the left cell of row two holding only whitespace, and opens the
            ' right cell where the next group of buttons starts.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td style=""width: 50%"">" & vbCrLf & "                   " & vbCrLf & "                </td>" & vbCrLf & "                <td style=""width: 50%"">" & vbCrLf & "                    "))
            Dim clearSiteButton As System.Web.UI.WebControls.Button = __BuildControlbtnClearSite()
            parser.AddParsedSubObject(clearSiteButton)
            ' Continues the contiguous run: 336371 + 301 = 336672, the offset of the next literal.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(336371, 301, False))
            Dim clearWidgetButton As System.Web.UI.WebControls.Button = __BuildControlbtnClearWidget()
            parser.AddParsedSubObject(clearWidgetButton)
            ' 336672 + 729 = 337401, the start of the next chunk, so this longest piece of markup
            ' sits between the widget and article buttons.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(336672, 729, False))
            Dim clearNewsButton As System.Web.UI.WebControls.Button = __BuildControlbtnClearNews()
            parser.AddParsedSubObject(clearNewsButton)
            ' 337401 + 379 = 337780, which is the offset used before the friend-link button
            ' further down.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(337401, 379, False))
            Dim clearConfigButton As System.Web.UI.WebControls.Button = __BuildControlbtnClearConfig()
            parser.AddParsedSubObject(clearConfigButton)
            ' Closes the current cell, adds an empty right-hand cell, ends that row and opens the
            ' left cell of the roles row.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td style=""width: 50%"">" & vbCrLf & "                    " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td style=""width: 50%"">" & vbCrLf & "                    "))
            Dim clearRolesButton As System.Web.UI.WebControls.Button = __BuildControlbtnClearRoles()
            parser.AddParsedSubObject(clearRolesButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td style=""width: 50%"">" & vbCrLf & "                    "))
            Dim clearModulesButton As System.Web.UI.WebControls.Button = __BuildControlbtnClearModules()
            parser.AddParsedSubObject(clearModulesButton)
            ' Ends the roles/modules row and opens the next row for the module-operations button.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td style=""width: 50%"">" & vbCrLf & "                    "))
            Dim clearModuleOperationsButton As System.Web.UI.WebControls.Button = __BuildControlbtnClearModuleOperations()
            parser.AddParsedSubObject(clearModuleOperationsButton)
            ' This row's right cell is left empty before the permission row opens.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td style=""width: 50%"">" & vbCrLf & "                   " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td style=""width: 50%"">" & vbCrLf & "                    "))
            Dim clearRolePermissionButton As System.Web.UI.WebControls.Button = __BuildControlbtnClearRolePermission()
            parser.AddParsedSubObject(clearRolePermissionButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td style=""width: 50%"">" & vbCrLf & "                    "))
            Dim clearRoleOperactonPermissionButton As System.Web.UI.WebControls.Button = __BuildControlbtnClearRoleOperactonPermission()
            parser.AddParsedSubObject(clearRoleOperactonPermissionButton)
            ' Ends the permission row and opens the row for the score and avatar buttons.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td style=""width: 50%"">" & vbCrLf & "                    "))
            Dim clearScoreButton As System.Web.UI.WebControls.Button = __BuildControlbtnClearScore()
            parser.AddParsedSubObject(clearScoreButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td style=""width: 50%"">" & vbCrLf & "                    "))
            Dim clearAvatarButton As System.Web.UI.WebControls.Button = __BuildControlbtnClearAvatar()
            parser.AddParsedSubObject(clearAvatarButton)
            ' Resource chunk of length 301 starting at 337780, placed between the avatar and
            ' friend-link buttons.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(337780, 301, False))
            Dim clearFriendLinkButton As System.Web.UI.WebControls.Button = __BuildControlbtnClearFriendLink()
            parser.AddParsedSubObject(clearFriendLinkButton)
            ' Closes the last row with an empty right cell, then the table and the wrapper div; a
            ' button added after this literal would render outside the table.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td style=""width: 50%"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_cachemanage_cache_aspx)
            ' Resolved against ~/admin/CacheManage/cache.aspx this gives ~/admin/form.master, the
            ' same file listed in the shared dependencies.
            __ctrl.MasterPageFile = "../form.master"
            ' Default title ("Untitled page"); the master page or base class can still change it
            ' later in the lifecycle.
            __ctrl.Title = "无标题页"
            ' Runs before the templates are registered, so any culture chosen by an override of
            ' InitializeCulture is in place before content is built.
            Me.InitializeCulture()
            ' The keys "navigator" and "content" must match ContentPlaceHolder IDs in the master
            ' page chain; ASP.NET raises an error for a content template with no matching
            ' placeholder.
            MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Once a master page is set, only whitespace literals may sit outside content
            ' templates, and these two line breaks are that whitespace.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Must come before __BuildControlTree, because the resource-based literals in the
            ' content template read their markup through this pointer; offset 0 means the offsets
            ' used there count from the start of the resource.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Added after the tree is built, using the list prepared once in the constructor and
            ' shared by all instances.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A constant, so every instance returns the same value regardless of request or state.
            Return -936484855
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Adds no behavior of its own: the base page runs the full lifecycle, which includes
            ' FrameworkInitialize above and the inherited click handlers on postback.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
