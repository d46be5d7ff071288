Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_sitefile_filelist_aspx
    Inherits Global.Tordevik.Web.Manage.SiteFile.filelist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/SiteFile/filelist.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/SiteFile/filelist.aspx"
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
    '''自动生成的属性。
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
    '''自动生成的属性。
    '''</remarks>
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As System.Web.UI.ServiceReference
        Dim reference As System.Web.UI.ServiceReference = New System.Web.UI.ServiceReference()
        reference.Path = "../service/sitefile.asmx"
        Return reference
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.ServiceReferenceCollection)
        Dim reference As System.Web.UI.ServiceReference = __BuildControl__control3()
        __ctrl.Add(reference)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlScriptManagerProxy1() As System.Web.UI.ScriptManagerProxy
        Dim proxy As System.Web.UI.ScriptManagerProxy = New System.Web.UI.ScriptManagerProxy()
        ScriptManagerProxy1 = proxy
        proxy.TemplateControl = Me
        proxy.ID = "ScriptManagerProxy1"
        __BuildControl__control2(proxy.Services)
        Return proxy
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim proxy As System.Web.UI.ScriptManagerProxy = __BuildControlScriptManagerProxy1()
        parser.AddParsedSubObject(proxy)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt; 站点文件管理" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlreturnForder() As System.Web.UI.WebControls.LinkButton
        Dim link As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        returnForder = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "returnForder"
        Dim parser As System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("返回上级目录"))
        RemoveHandler link.Click, AddressOf Me.returnForder_Click
        AddHandler link.Click, AddressOf Me.returnForder_Click
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnAddForder() As System.Web.UI.WebControls.HyperLink
        Dim link As System.Web.UI.WebControls.HyperLink = New System.Web.UI.WebControls.HyperLink()
        btnAddForder = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "btnAddForder"
        Dim parser As System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("创建目录"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnUpLoadFile() As System.Web.UI.WebControls.HyperLink
        Dim link As System.Web.UI.WebControls.HyperLink = New System.Web.UI.WebControls.HyperLink()
        btnUpLoadFile = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "btnUpLoadFile"
        Dim parser As System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("上传文件"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControldelCheckFile() As System.Web.UI.WebControls.LinkButton
        Dim link As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        delCheckFile = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "delCheckFile"
        link.OnClientClick = "return confirm('确定要删除选中项吗？')"
        Dim parser As System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除"))
        RemoveHandler link.Click, AddressOf Me.delCheckFile_Click
        AddHandler link.Click, AddressOf Me.delCheckFile_Click
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlclearForderLink() As System.Web.UI.WebControls.LinkButton
        Dim link As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        clearForderLink = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "clearForderLink"
        link.OnClientClick = "return confirm('确定要清空选中文件夹吗？')"
        Dim parser As System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("清空文件夹"))
        RemoveHandler link.Click, AddressOf Me.clearForderLink_Click
        AddHandler link.Click, AddressOf Me.clearForderLink_Click
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent3(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(390048, 1268, False))
        Dim returnLink As System.Web.UI.WebControls.LinkButton = __BuildControlreturnForder()
        parser.AddParsedSubObject(returnLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    ┊  <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label> ┊" & vbCrLf & "    "))
        Dim addForderLink As System.Web.UI.WebControls.HyperLink = __BuildControlbtnAddForder()
        parser.AddParsedSubObject(addForderLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim upLoadFileLink As System.Web.UI.WebControls.HyperLink = __BuildControlbtnUpLoadFile()
        parser.AddParsedSubObject(upLoadFileLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim deleteLink As System.Web.UI.WebControls.LinkButton = __BuildControldelCheckFile()
        parser.AddParsedSubObject(deleteLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim clearLink As System.Web.UI.WebControls.LinkButton = __BuildControlclearForderLink()
        parser.AddParsedSubObject(clearLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlthisForder() As System.Web.UI.WebControls.Label
        Dim label As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        thisForder = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "thisForder"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control4(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(391316, 864, False))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As System.Web.UI.WebControls.CheckBox
        Dim checkBox As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
        checkBox.TemplateControl = Me
        checkBox.ApplyStyleSheetSkin(Me)
        checkBox.ID = "cheOpt"
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control7() As System.Web.UI.WebControls.HiddenField
        Dim hidden As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
        hidden.TemplateControl = Me
        hidden.ID = "hiddenCheOpt"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control8() As System.Web.UI.WebControls.Image
        Dim image As System.Web.UI.WebControls.Image = New System.Web.UI.WebControls.Image()
        image.TemplateControl = Me
        image.ApplyStyleSheetSkin(Me)
        image.ID = "fileItemImg"
        CType(image, System.Web.UI.IAttributeAccessor).SetAttribute("onerror", "this.onerror = null; this.src = '../images/file/unknown.gif';")
        Return image
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control9() As System.Web.UI.WebControls.HyperLink
        Dim link As System.Web.UI.WebControls.HyperLink = New System.Web.UI.WebControls.HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "labFileName"
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control10() As System.Web.UI.WebControls.Label
        Dim label As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "fileType"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control11() As System.Web.UI.WebControls.Label
        Dim label As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "fileSize"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control12() As System.Web.UI.WebControls.Label
        Dim label As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "fileEditTime"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control13() As System.Web.UI.WebControls.HyperLink
        Dim link As System.Web.UI.WebControls.HyperLink = New System.Web.UI.WebControls.HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "updateNameLink"
        Dim parser As System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("改名"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control14() As System.Web.UI.WebControls.LinkButton
        Dim link As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "delLink"
        link.CommandName = "delete"
        link.OnClientClick = "return confirm('确定要删除吗？')"
        Dim parser As System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control15() As System.Web.UI.WebControls.HyperLink
        Dim link As System.Web.UI.WebControls.HyperLink = New System.Web.UI.WebControls.HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "editTxtLink"
        Dim parser As System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("文本编辑"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control5(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td align=""center"">" & vbCrLf & "                        "))
        Dim checkBox As System.Web.UI.WebControls.CheckBox = __BuildControl__control6()
        parser.AddParsedSubObject(checkBox)
        Dim hidden As System.Web.UI.WebControls.HiddenField = __BuildControl__control7()
        parser.AddParsedSubObject(hidden)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim image As System.Web.UI.WebControls.Image = __BuildControl__control8()
        parser.AddParsedSubObject(image)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim fileNameLink As System.Web.UI.WebControls.HyperLink = __BuildControl__control9()
        parser.AddParsedSubObject(fileNameLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim typeLabel As System.Web.UI.WebControls.Label = __BuildControl__control10()
        parser.AddParsedSubObject(typeLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim sizeLabel As System.Web.UI.WebControls.Label = __BuildControl__control11()
        parser.AddParsedSubObject(sizeLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim editTimeLabel As System.Web.UI.WebControls.Label = __BuildControl__control12()
        parser.AddParsedSubObject(editTimeLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td align=""center"">" & vbCrLf & "                        "))
        Dim updateNameLink As System.Web.UI.WebControls.HyperLink = __BuildControl__control13()
        parser.AddParsedSubObject(updateNameLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim deleteLink As System.Web.UI.WebControls.LinkButton = __BuildControl__control14()
        parser.AddParsedSubObject(deleteLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim editTextLink As System.Web.UI.WebControls.HyperLink = __BuildControl__control15()
        parser.AddParsedSubObject(editTextLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control16(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </table>"))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlfileList() As System.Web.UI.WebControls.Repeater
        Dim repeater As System.Web.UI.WebControls.Repeater = New System.Web.UI.WebControls.Repeater()
        fileList = repeater
        repeater.TemplateControl = Me
        repeater.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control4))
        repeater.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control5))
        repeater.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control16))
        repeater.ID = "fileList"
        RemoveHandler repeater.ItemDataBound, AddressOf Me.fileList_ItemDataBound
        AddHandler repeater.ItemDataBound, AddressOf Me.fileList_ItemDataBound
        RemoveHandler repeater.ItemCommand, AddressOf Me.fileList_ItemCommand
        AddHandler repeater.ItemCommand, AddressOf Me.fileList_ItemCommand
        Return repeater
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent4(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    当前目录:"))
        Dim folderLabel As System.Web.UI.WebControls.Label = __BuildControlthisForder()
        parser.AddParsedSubObject(folderLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div class="""">" & vbCrLf & "        "))
        Dim repeater As System.Web.UI.WebControls.Repeater = __BuildControlfileList()
        parser.AddParsedSubObject(repeater)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(392180, 999, False))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlfilePage() As Global.Wuqi.Webdiyer.AspNetPager
        Dim pager As Global.Wuqi.Webdiyer.AspNetPager = New Global.Wuqi.Webdiyer.AspNetPager()
        filePage = pager
        pager.TemplateControl = Me
        pager.ApplyStyleSheetSkin(Me)
        pager.ID = "filePage"
        pager.UrlPaging = True
        Dim parser As System.Web.UI.IParserAccessor = pager
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        RemoveHandler pager.PageChanging, AddressOf Me.filePage_PageChanging
        AddHandler pager.PageChanging, AddressOf Me.filePage_PageChanging
        Return pager
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent5(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim pager As Global.Wuqi.Webdiyer.AspNetPager = __BuildControlfilePage()
        parser.AddParsedSubObject(pager)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As admin_sitefile_filelist_aspx)
        __ctrl.MasterPageFile = "../list.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent5)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1634385702
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
