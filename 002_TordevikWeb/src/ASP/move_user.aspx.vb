' Builds the admin page for moving menu entries. It stores its controls in fields inherited from
' move_user and fills the "navigator" and "content" placeholders of main.Master.
' FrameworkInitialize sets the shared string resource pointer, registers both templates through
' __BuildControlTree and adds the dependency list made by the first instance. The content template
' lays out four hidden fields and two list boxes side by side under "current menu" and "target
' menu" headings. It ends with a submit button and a return button whose clicks go to
' btnMove_Click and Button1_Click in the base class.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Tordevik.Web.Manage.Menu

Namespace Global.ASP
Partial Public Class admin_menu_move_user_aspx
    Inherits move_user
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared flag. The first constructor reads the string resource and builds the dependency list,
    ''' and every later instance reuses both.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set per instance so "../main.Master" below resolves from ~/admin/Menu/ to
        ' ~/admin/main.Master, the second dependency path.
        Me.AppRelativeVirtualPath = "~/admin/Menu/move_user.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' dependencies(2) declares indices 0 to 2, so the list has three paths: the page, its
            ' master and the footer control.
            Dim dependencies(2) As String
            dependencies(0) = "~/admin/Menu/move_user.aspx"
            dependencies(1) = "~/admin/main.Master"
            dependencies(2) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlmenuManage() As HtmlAnchor
        Dim anchor As New HtmlAnchor()
        menuManage = anchor
        anchor.TemplateControl = Me
        anchor.ID = "menuManage"
        anchor.HRef = "usermenulist.aspx"
        Dim parser As IParserAccessor = anchor
        parser.AddParsedSubObject(New LiteralControl("菜单管理"))
        Return anchor
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' LiteralControl writes its text unchanged, so the breadcrumb separators are already
        ' escaped as &gt;.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        首页 &gt; "))
        ' The anchor sits between the two literal pieces so the breadcrumb reads Home > menu
        ' management > move menu.
        Dim manageLink As HtmlAnchor = __BuildControlmenuManage()
        parser.AddParsedSubObject(manageLink)
        parser.AddParsedSubObject(New LiteralControl(" &gt; <a href=""#"">移动菜单</a>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidForm() As HiddenField
        ' None of the four hidden fields is given a Value here. Whatever they carry is set by the
        ' base class or posted back by the browser under these IDs.
        Dim field As New HiddenField()
        hidForm = field
        field.TemplateControl = Me
        field.ID = "hidForm"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidTo() As HiddenField
        Dim field As New HiddenField()
        hidTo = field
        field.TemplateControl = Me
        field.ID = "hidTo"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtForm() As HiddenField
        Dim field As New HiddenField()
        txtForm = field
        field.TemplateControl = Me
        field.ID = "txtForm"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTo() As HiddenField
        Dim field As New HiddenField()
        txtTo = field
        field.TemplateControl = Me
        field.ID = "txtTo"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlleftMenuList() As ListBox
        ' The 90% width is relative to the enclosing table cell, and the height is fixed at 300
        ' px. No items are added here.
        Dim list As New ListBox()
        leftMenuList = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "leftMenuList"
        list.Width = New Unit(90.0R, UnitType.Percentage)
        list.Height = New Unit(300.0R, UnitType.Pixel)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlrightMenuList() As ListBox
        Dim list As New ListBox()
        rightMenuList = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "rightMenuList"
        list.Width = New Unit(90.0R, UnitType.Percentage)
        list.Height = New Unit(300.0R, UnitType.Pixel)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnMove() As Tordevik.Control.Button
        Dim btn As New Tordevik.Control.Button()
        btnMove = btn
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnMove"
        btn.EnableClientValidate = True
        btn.Text = "提 交"
        ' The button is new, so RemoveHandler removes nothing. The pair leaves a single
        ' subscription to btnMove_Click.
        RemoveHandler btn.Click, AddressOf MyBase.btnMove_Click
        AddHandler btn.Click, AddressOf MyBase.btnMove_Click
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButton1() As Tordevik.Control.Button
        Dim btn As New Tordevik.Control.Button()
        Button1 = btn
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "Button1"
        btn.EnableClientValidate = False
        btn.Text = "返 回"
        ' The same pair for the return button, leaving one subscription to Button1_Click.
        RemoveHandler btn.Click, AddressOf MyBase.Button1_Click
        AddHandler btn.Click, AddressOf MyBase.Button1_Click
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Children are appended in order, so the four hidden fields are emitted inside the table
        ' tag, ahead of the heading row.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table width=""100%"" border=""0"" cellpadding=""0"" cellspacing=""0"" class=""tab"">" & vbCrLf & "        "))
        Dim formField As HiddenField = __BuildControlhidForm()
        parser.AddParsedSubObject(formField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Dim toField As HiddenField = __BuildControlhidTo()
        parser.AddParsedSubObject(toField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Dim formText As HiddenField = __BuildControltxtForm()
        parser.AddParsedSubObject(formText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Dim toText As HiddenField = __BuildControltxtTo()
        parser.AddParsedSubObject(toText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <tr align=""center"" class=""head"">" & vbCrLf &
            "            <td>" & vbCrLf &
            "                当前菜单" & vbCrLf &
            "            </td>" & vbCrLf &
            "            <td class=""head"">" & vbCrLf &
            "                目标菜单" & vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td valign=""top"">" & vbCrLf &
            "                "))
        ' The left list sits under the "current menu" heading and the right list under "target
        ' menu".
        Dim leftList As ListBox = __BuildControlleftMenuList()
        parser.AddParsedSubObject(leftList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf &
            "            <td valign=""top"">" & vbCrLf &
            "                "))
        Dim rightList As ListBox = __BuildControlrightMenuList()
        parser.AddParsedSubObject(rightList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "    </table>" & vbCrLf &
            "    <div class=""submitWrap"">" & vbCrLf &
            "        "))
        Dim moveButton As Tordevik.Control.Button = __BuildControlbtnMove()
        parser.AddParsedSubObject(moveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Dim returnButton As Tordevik.Control.Button = __BuildControlButton1()
        parser.AddParsedSubObject(returnButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_menu_move_user_aspx)
        __ctrl.MasterPageFile = "../main.Master"
        ' The title reads "Untitled page".
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        ' Both keys must match ContentPlaceHolder IDs in main.Master. The builder methods run only
        ' when the master instantiates those placeholders.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' Base initialization comes first, then the string resource pointer, then the control
        ' tree. The dependency list comes last, from the shared field filled by the first
        ' constructor.
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Returns a fixed constant for this page type.
        Return 1058171709
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal currentContext As System.Web.HttpContext)
        ' Passes request handling, including the life cycle that calls FrameworkInitialize, to the
        ' base class.
        MyBase.ProcessRequest(currentContext)
    End Sub
End Class
End Namespace
