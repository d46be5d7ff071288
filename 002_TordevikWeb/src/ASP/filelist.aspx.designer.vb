Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class admin_accessoriefile_filelist_aspx
    Inherits Tordevik.Web.Manage.AccessorieFile.filelist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/AccessorieFile/filelist.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/AccessorieFile/filelist.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ServiceReference
        Dim reference As New ServiceReference()
        reference.Path = "../service/accessories.asmx"
        Return reference
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ServiceReferenceCollection)
        Dim reference As ServiceReference = __BuildControl__control3()
        __ctrl.Add(reference)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlScriptManagerProxy1() As ScriptManagerProxy
        Dim proxy As New ScriptManagerProxy()
        ScriptManagerProxy1 = proxy
        proxy.TemplateControl = Me
        proxy.ID = "ScriptManagerProxy1"
        __BuildControl__control2(proxy.Services)
        Return proxy
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim proxy As ScriptManagerProxy = __BuildControlScriptManagerProxy1()
        parser.AddParsedSubObject(proxy)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt; 附件管理  " & vbCrLf & "    " & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As ListItem
        Dim item As New ListItem()
        item.Text = "选择附件位置"
        item.Value = "0"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As ListItemCollection)
        Dim item As ListItem = __BuildControl__control5()
        __ctrl.Add(item)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlaccessoriesList() As DropDownList
        Dim list As New DropDownList()
        accessoriesList = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "accessoriesList"
        DirectCast(list, IAttributeAccessor).SetAttribute("onchange", "selectserver(this)")
        __BuildControl__control4(list.Items)
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlreturnForder() As LinkButton
        Dim link As New LinkButton()
        returnForder = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "returnForder"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("返回上级目录"))
        RemoveHandler link.Click, AddressOf returnForder_Click
        AddHandler link.Click, AddressOf returnForder_Click
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnAddForder() As HyperLink
        Dim link As New HyperLink()
        btnAddForder = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "btnAddForder"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("创建目录"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnUpLoadFile() As HyperLink
        Dim link As New HyperLink()
        btnUpLoadFile = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "btnUpLoadFile"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("上传文件"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal __ctrl As Control)
        Dim list As DropDownList = __BuildControlaccessoriesList()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(list)
        Dim returnLink As LinkButton = __BuildControlreturnForder()
        parser.AddParsedSubObject(returnLink)
        Dim addFolderLink As HyperLink = __BuildControlbtnAddForder()
        parser.AddParsedSubObject(addFolderLink)
        Dim uploadLink As HyperLink = __BuildControlbtnUpLoadFile()
        parser.AddParsedSubObject(uploadLink)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent3))
    End Sub

    Private Sub __RenderContent3(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        MyBase.WriteUTF8ResourceString(__w, 165119, 296, False)
        __w.Write(serverId)
        MyBase.WriteUTF8ResourceString(__w, 165415, 881, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(" " & vbCrLf & vbCrLf & "    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "    ┊ ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "    ┊ ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlthisForder() As Label
        Dim label As New Label()
        thisForder = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "thisForder"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(166296, 752, False))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As Image
        Dim image As New Image()
        image.TemplateControl = Me
        image.ApplyStyleSheetSkin(Me)
        image.ID = "fileItemImg"
        DirectCast(image, IAttributeAccessor).SetAttribute("onerror", "this.onerror = null; this.src = '../images/file/unknown.gif';")
        Return image
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As HyperLink
        Dim link As New HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "labFileName"
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Label
        Dim label As New Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "fileType"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As Label
        Dim label As New Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "fileSize"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As Label
        Dim label As New Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "fileEditTime"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As HyperLink
        Dim link As New HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "updateNameLink"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("改名"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As LinkButton
        Dim link As New LinkButton()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "delLink"
        link.CommandName = "delete"
        link.OnClientClick = "return confirm('确定要删除吗？')"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("删除"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As HyperLink
        Dim link As New HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "editTxtLink"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("文本编辑"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim fileImage As Image = __BuildControl__control8()
        parser.AddParsedSubObject(fileImage)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim fileNameLink As HyperLink = __BuildControl__control9()
        parser.AddParsedSubObject(fileNameLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim fileTypeLabel As Label = __BuildControl__control10()
        parser.AddParsedSubObject(fileTypeLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim fileSizeLabel As Label = __BuildControl__control11()
        parser.AddParsedSubObject(fileSizeLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim editTimeLabel As Label = __BuildControl__control12()
        parser.AddParsedSubObject(editTimeLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td align=""center"">" & vbCrLf & "                        "))
        Dim renameLink As HyperLink = __BuildControl__control13()
        parser.AddParsedSubObject(renameLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim deleteLink As LinkButton = __BuildControl__control14()
        parser.AddParsedSubObject(deleteLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim editTextLink As HyperLink = __BuildControl__control15()
        parser.AddParsedSubObject(editTextLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </table>"))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlfileList() As Repeater
        Dim repeater As New Repeater()
        fileList = repeater
        repeater.TemplateControl = Me
        repeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control6))
        repeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control7))
        repeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control16))
        repeater.ID = "fileList"
        RemoveHandler repeater.ItemDataBound, AddressOf fileList_ItemDataBound
        AddHandler repeater.ItemDataBound, AddressOf fileList_ItemDataBound
        RemoveHandler repeater.ItemCommand, AddressOf fileList_ItemCommand
        AddHandler repeater.ItemCommand, AddressOf fileList_ItemCommand
        Return repeater
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal __ctrl As Control)
        Dim folderLabel As Label = __BuildControlthisForder()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(folderLabel)
        Dim repeater As Repeater = __BuildControlfileList()
        parser.AddParsedSubObject(repeater)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent4))
    End Sub

    Private Sub __RenderContent4(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "当前目录:")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "    <div class="""">" & vbCrLf & "        ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "    </div>" & vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        " & vbCrLf & "function EditFolder(path,oldName,type)   " & vbCrLf & "{" & vbCrLf & vbTab & "showEditForderOrFileNameDialog(""重命名文件"",""editFileName"" ,path,oldName,type);" & vbCrLf & "}" & vbCrLf & vbCrLf & "function editFileName(obj) {" & vbCrLf & "    var serverId=")
        __w.Write(serverId)
        MyBase.WriteUTF8ResourceString(__w, 167048, 634, False)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_accessoriefile_filelist_aspx)
        __ctrl.MasterPageFile = "../list.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent5)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1240710534
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
