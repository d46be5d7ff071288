' Builds the control tree for an admin page that shows the details of one menu entry inside a
' master page. The constructor records, once per class, the string resource and the four files the
' page depends on. FrameworkInitialize installs both and calls __BuildControlTree, which sets the
' master page and registers two content templates. The navigator template builds three link
' buttons wired to the base class's click handlers and draws them through a custom render method.
' The content template lays out a table of labels and image cells, assigning each one to a field
' inherited from moduleright.
Imports Tordevik.Web
Imports Tordevik.Web.Manage.[Module]
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web.UI
Imports Tordevik.Web.UI

Namespace Global.ASP
''' <summary>
''' Implements IRequiresSessionState so requests run with session state available, and IHttpHandler
''' so the runtime can call ProcessRequest directly.
''' </summary>
Public Class admin_menu_moduleright_aspx
    Inherits moduleright
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by all instances: it becomes True after the first constructor run, so the resource
    ''' read and the dependency wrapping happen once per class rather than once per request.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' String resource block read once and passed to every instance in FrameworkInitialize; the
    ''' resource-based literal in the content template reads its markup from it.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Wrapped form of the dependency list, built once and reused by each instance when it
    ''' registers its file dependencies.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/admin/Menu/moduleright.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' The upper bound of 3 gives four slots, indices 0 through 3, one for each file
            ' assigned below.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Menu/moduleright.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' Registering these files makes a change to the page, either master page or the footer
            ' control mark this page as out of date.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Casts the context's profile to DefaultProfile; CType throws InvalidCastException if the
    ''' configured profile is of an unrelated type.
    ''' </summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnAdd() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        btnAdd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnAdd"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("新增子菜单"))
        ' On a new button RemoveHandler does nothing, so the pair leaves exactly one subscription
        ' to the base class's btnAdd_Click.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnAdd_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnAdd_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnUpdate() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        btnUpdate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnUpdate"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("修改菜单"))
        RemoveHandler ctrl.Click, AddressOf MyBase.btnUpdate_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnUpdate_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnOper() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        btnOper = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnOper"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("操作项管理"))
        RemoveHandler ctrl.Click, AddressOf MyBase.btnOper_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnOper_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim addButton As LinkButton = Me.__BuildControlbtnAdd()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(addButton)
        Dim updateButton As LinkButton = Me.__BuildControlbtnUpdate()
        parser.AddParsedSubObject(updateButton)
        Dim operButton As LinkButton = Me.__BuildControlbtnOper()
        parser.AddParsedSubObject(operButton)
        ' Replaces the default child rendering with __RenderContent1, so this container's output
        ' comes only from that method's literal writes and its indexed child renders.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
    End Sub

    ''' <summary>
    ''' Writes the breadcrumb followed by the button row. parameterContainer is the navigator
    ''' container, so Controls(0), (1) and (2) are btnAdd, btnUpdate and btnOper. Inserting another
    ''' child ahead of them in __BuildControlContent1 would shift these indexes and render the wrong
    ''' controls, or throw ArgumentOutOfRangeException if fewer than three children exist.
    ''' </summary>
    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & vbCrLf & "        首页 &gt; <a href=""")
        ' ReturnUrl from the base class is written unchanged as the href of the menu-management
        ' link.
        __w.Write(MyBase.ReturnUrl)
        __w.Write(""">" & vbCrLf & "        菜单管理</a>" & vbCrLf & "         &gt; <a href=""#"">菜单详细信息</a>" & vbCrLf & "        <br />" & vbCrLf & "        ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(" " & vbCrLf & "        ┊ ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "        ┊ ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlmenuName() As Label
        Dim ctrl As Label = New Label()
        menuName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "menuName"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlParentId() As Label
        Dim ctrl As Label = New Label()
        ParentId = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ParentId"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNavigateUrl() As Label
        Dim ctrl As Label = New Label()
        NavigateUrl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "NavigateUrl"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTarget() As Label
        Dim ctrl As Label = New Label()
        Target = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Target"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlModuleType() As Label
        Dim ctrl As Label = New Label()
        ModuleType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ModuleType"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlBigPictureUrl() As HtmlImage
        Dim ctrl As HtmlImage = New HtmlImage()
        BigPictureUrl = ctrl
        ctrl.ID = "BigPictureUrl"
        ctrl.Src = "../images/menu/question.gif"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbigTd() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        bigTd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "bigTd"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim image As HtmlImage = Me.__BuildControlBigPictureUrl()
        parser.AddParsedSubObject(image)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSmallPictureUrl() As HtmlImage
        Dim ctrl As HtmlImage = New HtmlImage()
        SmallPictureUrl = ctrl
        ctrl.ID = "SmallPictureUrl"
        ctrl.Src = "../images/menu/question.gif"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsmalTd() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        smalTd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "smalTd"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim image As HtmlImage = Me.__BuildControlSmallPictureUrl()
        parser.AddParsedSubObject(image)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlShowOrder() As Label
        Dim ctrl As Label = New Label()
        ShowOrder = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ShowOrder"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlModuleState() As Label
        Dim ctrl As Label = New Label()
        ModuleState = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ModuleState"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlOwner() As Label
        Dim ctrl As Label = New Label()
        Owner = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Owner"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCreateDate() As Label
        Dim ctrl As Label = New Label()
        CreateDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CreateDate"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlInstallGuid() As Label
        Dim ctrl As Label = New Label()
        InstallGuid = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "InstallGuid"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlResGuid() As Label
        Dim ctrl As Label = New Label()
        ResGuid = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ResGuid"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlIsAdminModule() As Label
        Dim ctrl As Label = New Label()
        IsAdminModule = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "IsAdminModule"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' This opening markup is read from the page's string resource rather than from an inline
        ' string. It therefore depends on FrameworkInitialize having called
        ' SetStringResourcePointer first.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(339577, 305, False))
        Dim menuNameLabel As Label = Me.__BuildControlmenuName()
        parser.AddParsedSubObject(menuNameLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "                <td align=""right"" style=""width: 15%"" class=""textright"">" & vbCrLf &
            "                    上级菜单:" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        Dim parentIdLabel As Label = Me.__BuildControlParentId()
        parser.AddParsedSubObject(parentIdLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td align=""right"" class=""textright"">" & vbCrLf &
            "                    链接地址:" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        Dim navigateUrlLabel As Label = Me.__BuildControlNavigateUrl()
        parser.AddParsedSubObject(navigateUrlLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "                <td align=""right"" class=""textright"">" & vbCrLf &
            "                    链接目标:" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        Dim targetLabel As Label = Me.__BuildControlTarget()
        parser.AddParsedSubObject(targetLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td align=""right"" class=""textright"">" & vbCrLf &
            "                    菜单类型:" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        Dim moduleTypeLabel As Label = Me.__BuildControlModuleType()
        parser.AddParsedSubObject(moduleTypeLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "                <td align=""right"" class=""textright"">" & vbCrLf &
            "                    菜单大图标:" & vbCrLf &
            "                </td>" & vbCrLf &
            "                "))
        ' The image cells bring their own td element. The literal before each one therefore ends
        ' at its header cell, and the literal after it starts outside any cell.
        Dim bigCell As HtmlTableCell = Me.__BuildControlbigTd()
        parser.AddParsedSubObject(bigCell)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td align=""right"" class=""textright"">" & vbCrLf &
            "                    菜单小图标:" & vbCrLf &
            "                </td>" & vbCrLf &
            "                "))
        ' Unlike the big-icon row, no row break follows the small-icon cell. The next literal
        ' opens the display-order header in the same tr, which gives that row four cells.
        Dim smallCell As HtmlTableCell = Me.__BuildControlsmalTd()
        parser.AddParsedSubObject(smallCell)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <td align=""right"" class=""textright"">" & vbCrLf &
            "                    显示顺序:" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        Dim showOrderLabel As Label = Me.__BuildControlShowOrder()
        parser.AddParsedSubObject(showOrderLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td align=""right"" class=""textright"">" & vbCrLf &
            "                    菜单状态:" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        Dim moduleStateLabel As Label = Me.__BuildControlModuleState()
        parser.AddParsedSubObject(moduleStateLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "                <td align=""right"" class=""textright"">" & vbCrLf &
            "                    创建人:" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        Dim ownerLabel As Label = Me.__BuildControlOwner()
        parser.AddParsedSubObject(ownerLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td align=""right"" class=""textright"">" & vbCrLf &
            "                    创建日期:" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        Dim createDateLabel As Label = Me.__BuildControlCreateDate()
        parser.AddParsedSubObject(createDateLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "                <td align=""right"" class=""textright"">" & vbCrLf &
            "                    安装卸载标识:" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        Dim installGuidLabel As Label = Me.__BuildControlInstallGuid()
        parser.AddParsedSubObject(installGuidLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td align=""right"" class=""textright"">" & vbCrLf &
            "                    菜单标识:" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        Dim resGuidLabel As Label = Me.__BuildControlResGuid()
        parser.AddParsedSubObject(resGuidLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "                <td align=""right"" class=""textright"">" & vbCrLf &
            "                    系统菜单:" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        Dim isAdminModuleLabel As Label = Me.__BuildControlIsAdminModule()
        parser.AddParsedSubObject(isAdminModuleLabel)
        ' Closes the final row, then the table and the div.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "        </table>" & vbCrLf &
            "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_menu_moduleright_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        ' Only whitespace literals are added at page level. With a master page set, page content
        ' outside the content templates is limited to whitespace.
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
        Return 1302342189
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
