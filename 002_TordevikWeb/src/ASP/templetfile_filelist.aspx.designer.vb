Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_templetfile_filelist_aspx
    Inherits Global.Tordevik.Web.Manage.TempletFile.filelist
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/TempletFile/filelist.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/TempletFile/filelist.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile 属性。
    '''</summary>
    '''<remarks>
    '''自动生成。
    '''</remarks>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance 属性。
    '''</summary>
    '''<remarks>
    '''自动生成。
    '''</remarks>
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.System.Web.UI.ServiceReference
        Dim reference As New Global.System.Web.UI.ServiceReference()
        reference.Path = "../service/template.asmx"
        Return reference
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.System.Web.UI.ServiceReferenceCollection)
        Dim reference As Global.System.Web.UI.ServiceReference = Me.__BuildControl__control3()
        __ctrl.Add(reference)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlScriptManagerProxy1() As Global.System.Web.UI.ScriptManagerProxy
        Dim proxy As New Global.System.Web.UI.ScriptManagerProxy()
        ScriptManagerProxy1 = proxy
        proxy.TemplateControl = Me
        proxy.ID = "ScriptManagerProxy1"
        Me.__BuildControl__control2(proxy.Services)
        Return proxy
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim proxy As Global.System.Web.UI.ScriptManagerProxy = Me.__BuildControlScriptManagerProxy1()
        parser.AddParsedSubObject(proxy)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt; 模板文件管理" & vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlreturnForder() As Global.System.Web.UI.WebControls.LinkButton
        Dim link As New Global.System.Web.UI.WebControls.LinkButton()
        returnForder = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "returnForder"
        Dim parser As Global.System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("返回上级目录"))
        RemoveHandler link.Click, AddressOf MyBase.returnForder_Click
        AddHandler link.Click, AddressOf MyBase.returnForder_Click
        Return link
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnAddForder() As Global.System.Web.UI.WebControls.HyperLink
        Dim link As New Global.System.Web.UI.WebControls.HyperLink()
        btnAddForder = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "btnAddForder"
        Dim parser As Global.System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("创建目录"))
        Return link
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnAddFile() As Global.System.Web.UI.WebControls.HyperLink
        Dim link As New Global.System.Web.UI.WebControls.HyperLink()
        btnAddFile = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "btnAddFile"
        Dim parser As Global.System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("新增模板"))
        Return link
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnUpLoadFile() As Global.System.Web.UI.WebControls.HyperLink
        Dim link As New Global.System.Web.UI.WebControls.HyperLink()
        btnUpLoadFile = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "btnUpLoadFile"
        Dim parser As Global.System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("上传模板"))
        Return link
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldelCheckFile() As Global.System.Web.UI.WebControls.LinkButton
        Dim link As New Global.System.Web.UI.WebControls.LinkButton()
        delCheckFile = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "delCheckFile"
        link.OnClientClick = "return confirm('确定要删除选中项吗？')"
        Dim parser As Global.System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("删除"))
        RemoveHandler link.Click, AddressOf MyBase.delCheckFile_Click
        AddHandler link.Click, AddressOf MyBase.delCheckFile_Click
        Return link
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlclearForderLink() As Global.System.Web.UI.WebControls.LinkButton
        Dim link As New Global.System.Web.UI.WebControls.LinkButton()
        clearForderLink = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "clearForderLink"
        link.OnClientClick = "return confirm('确定要清空选中文件夹吗？')"
        Dim parser As Global.System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("清空文件夹"))
        RemoveHandler link.Click, AddressOf MyBase.clearForderLink_Click
        AddHandler link.Click, AddressOf MyBase.clearForderLink_Click
        Return link
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(519453, 2199, False))
        Dim returnLink As Global.System.Web.UI.WebControls.LinkButton = Me.__BuildControlreturnForder()
        parser.AddParsedSubObject(returnLink)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    ┊  <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label>┊" & vbCrLf & "    "))
        Dim addFolderLink As Global.System.Web.UI.WebControls.HyperLink = Me.__BuildControlbtnAddForder()
        parser.AddParsedSubObject(addFolderLink)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim addFileLink As Global.System.Web.UI.WebControls.HyperLink = Me.__BuildControlbtnAddFile()
        parser.AddParsedSubObject(addFileLink)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim uploadLink As Global.System.Web.UI.WebControls.HyperLink = Me.__BuildControlbtnUpLoadFile()
        parser.AddParsedSubObject(uploadLink)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim deleteLink As Global.System.Web.UI.WebControls.LinkButton = Me.__BuildControldelCheckFile()
        parser.AddParsedSubObject(deleteLink)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim clearLink As Global.System.Web.UI.WebControls.LinkButton = Me.__BuildControlclearForderLink()
        parser.AddParsedSubObject(clearLink)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlthisForder() As Global.System.Web.UI.WebControls.Label
        Dim label As New Global.System.Web.UI.WebControls.Label()
        thisForder = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "thisForder"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(521652, 886, False))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As Global.System.Web.UI.WebControls.CheckBox
        Dim checkBox As New Global.System.Web.UI.WebControls.CheckBox()
        checkBox.TemplateControl = Me
        checkBox.ApplyStyleSheetSkin(Me)
        checkBox.ID = "cheOpt"
        Return checkBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As Global.System.Web.UI.WebControls.HiddenField
        Dim hidden As New Global.System.Web.UI.WebControls.HiddenField()
        hidden.TemplateControl = Me
        hidden.ID = "hiddenCheOpt"
        Return hidden
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As Global.System.Web.UI.WebControls.Image
        Dim image As New Global.System.Web.UI.WebControls.Image()
        image.TemplateControl = Me
        image.ApplyStyleSheetSkin(Me)
        image.ID = "fileItemImg"
        CType(image, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onerror", "this.onerror = null; this.src = '../images/file/unknown.gif';")
        Return image
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As Global.System.Web.UI.WebControls.HyperLink
        Dim link As New Global.System.Web.UI.WebControls.HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "labFileName"
        Return link
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Global.System.Web.UI.WebControls.Label
        Dim label As New Global.System.Web.UI.WebControls.Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "fileType"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As Global.System.Web.UI.WebControls.Label
        Dim label As New Global.System.Web.UI.WebControls.Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "fileSize"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As Global.System.Web.UI.WebControls.Label
        Dim label As New Global.System.Web.UI.WebControls.Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "fileEditTime"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As Global.System.Web.UI.WebControls.HyperLink
        Dim link As New Global.System.Web.UI.WebControls.HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "updateNameLink"
        Dim parser As Global.System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("改名"))
        Return link
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As Global.System.Web.UI.WebControls.LinkButton
        Dim link As New Global.System.Web.UI.WebControls.LinkButton()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "delLink"
        link.CommandName = "delete"
        link.OnClientClick = "return confirm('确定要删除吗？')"
        Dim parser As Global.System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("删除"))
        Return link
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As Global.System.Web.UI.WebControls.HyperLink
        Dim link As New Global.System.Web.UI.WebControls.HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "editTxtLink"
        Dim parser As Global.System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("编辑"))
        Return link
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td align=""center"">" & vbCrLf & "                        "))
        Dim optionCheckBox As Global.System.Web.UI.WebControls.CheckBox = Me.__BuildControl__control6()
        parser.AddParsedSubObject(optionCheckBox)
        Dim optionHidden As Global.System.Web.UI.WebControls.HiddenField = Me.__BuildControl__control7()
        parser.AddParsedSubObject(optionHidden)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim itemImage As Global.System.Web.UI.WebControls.Image = Me.__BuildControl__control8()
        parser.AddParsedSubObject(itemImage)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim nameLink As Global.System.Web.UI.WebControls.HyperLink = Me.__BuildControl__control9()
        parser.AddParsedSubObject(nameLink)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim typeLabel As Global.System.Web.UI.WebControls.Label = Me.__BuildControl__control10()
        parser.AddParsedSubObject(typeLabel)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim sizeLabel As Global.System.Web.UI.WebControls.Label = Me.__BuildControl__control11()
        parser.AddParsedSubObject(sizeLabel)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim editTimeLabel As Global.System.Web.UI.WebControls.Label = Me.__BuildControl__control12()
        parser.AddParsedSubObject(editTimeLabel)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td align=""center"">" & vbCrLf & "                        "))
        Dim renameLink As Global.System.Web.UI.WebControls.HyperLink = Me.__BuildControl__control13()
        parser.AddParsedSubObject(renameLink)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim deleteLink As Global.System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control14()
        parser.AddParsedSubObject(deleteLink)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim editLink As Global.System.Web.UI.WebControls.HyperLink = Me.__BuildControl__control15()
        parser.AddParsedSubObject(editLink)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            "))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </table>"))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlfileList() As Global.System.Web.UI.WebControls.Repeater
        Dim repeater As New Global.System.Web.UI.WebControls.Repeater()
        fileList = repeater
        repeater.TemplateControl = Me
        repeater.HeaderTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control4))
        repeater.ItemTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control5))
        repeater.FooterTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control16))
        repeater.ID = "fileList"
        RemoveHandler repeater.ItemDataBound, AddressOf MyBase.fileList_ItemDataBound
        AddHandler repeater.ItemDataBound, AddressOf MyBase.fileList_ItemDataBound
        RemoveHandler repeater.ItemCommand, AddressOf MyBase.fileList_ItemCommand
        AddHandler repeater.ItemCommand, AddressOf MyBase.fileList_ItemCommand
        Return repeater
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    当前目录:"))
        Dim folderLabel As Global.System.Web.UI.WebControls.Label = Me.__BuildControlthisForder()
        parser.AddParsedSubObject(folderLabel)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    <div class="""">" & vbCrLf & "        "))
        Dim repeater As Global.System.Web.UI.WebControls.Repeater = Me.__BuildControlfileList()
        parser.AddParsedSubObject(repeater)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(522538, 1028, False))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlfilePage() As Global.Wuqi.Webdiyer.AspNetPager
        Dim pager As New Global.Wuqi.Webdiyer.AspNetPager()
        filePage = pager
        pager.TemplateControl = Me
        pager.ApplyStyleSheetSkin(Me)
        pager.ID = "filePage"
        pager.UrlPaging = True
        Dim parser As Global.System.Web.UI.IParserAccessor = pager
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    "))
        RemoveHandler pager.PageChanging, AddressOf MyBase.filePage_PageChanging
        AddHandler pager.PageChanging, AddressOf MyBase.filePage_PageChanging
        Return pager
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim pager As Global.Wuqi.Webdiyer.AspNetPager = Me.__BuildControlfilePage()
        parser.AddParsedSubObject(pager)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_templetfile_filelist_aspx)
        __ctrl.MasterPageFile = "../list.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("menu", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent5)))
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1079175623
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal requestContext As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(requestContext)
    End Sub
End Class
End Namespace
