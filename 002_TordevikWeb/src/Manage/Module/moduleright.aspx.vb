' Shows one menu row looked up by moduleId, with links to add a row, edit it or list its
' operations. The returnUrl it was given is passed on to the add and edit pages so they can come
' back to the same list. It is also where the page goes when the row does not exist.
Namespace Manage.[Module]

    ''' <summary>~/admin/Menu/moduleright.aspx?moduleId=ID: the menu row's details (each label named by its column), with links to add a row under it, edit it and its operations, and back to the list it came from (returnUrl).</summary>
    Public Class moduleright
        Inherits Base

        Protected WithEvents BigPictureUrl As HtmlImage
        Protected WithEvents CreateDate As Label
        Protected WithEvents InstallGuid As Label
        Protected WithEvents IsAdminModule As Label
        Protected WithEvents ModuleState As Label
        Protected WithEvents ModuleType As Label
        Protected WithEvents NavigateUrl As Label
        Protected WithEvents Owner As Label
        Protected WithEvents ParentId As Label
        Protected WithEvents ResGuid As Label
        Protected WithEvents ShowOrder As Label
        Protected WithEvents SmallPictureUrl As HtmlImage
        Protected WithEvents Target As Label
        Protected WithEvents bigTd As HtmlTableCell
        Protected WithEvents btnAdd As LinkButton
        Protected WithEvents btnOper As LinkButton
        Protected WithEvents btnUpdate As LinkButton
        Protected WithEvents menuName As Label
        Protected WithEvents smalTd As HtmlTableCell

        Private ReadOnly Property ModuleId As Integer
            Get
                ' Val gives 0 for a missing or non-numeric id.
                Return Val(Request.QueryString("moduleId"))
            End Get
        End Property

        Private Sub moduleright_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim row As DataRow = New Tordevik.MembershipModule.BLL.Modules().GetModule(ModuleId)
            ' Redirect ends the response, so nothing below reads a missing row.
            If row Is Nothing Then Response.Redirect(ReturnUrl)
            menuName.Text = Server.HtmlEncode(row("ModuleName"))
            ' Each label's ID equals its column name, so the ParentId label shows row("ParentId");
            ' renaming a label breaks its lookup. ToString covers non-string columns, such as
            ' dates and numbers, before encoding.
            For Each label As Label In {ParentId, NavigateUrl, Target, ShowOrder, CreateDate, ResGuid}
                label.Text = Server.HtmlEncode(row(label.ID).ToString())
            Next
            ' ModuleType 1 shows the normal-menu text; any other value shows the extra-menu text.
            ModuleType.Text = If(row("ModuleType") = 1, "普通菜单", "附加菜单")
            ModuleState.Text = If(row("ModuleState"), "可用", "不可用")
            IsAdminModule.Text = If(row("IsAdminModule"), "是", "否")
            ' The stored path is taken relative to the folder above this page, so "img/a.gif"
            ' becomes "../img/a.gif".
            BigPictureUrl.Src = "../" & row("BigPictureUrl")
            SmallPictureUrl.Src = "../" & row("SmallPictureUrl")
        End Sub

        ''' <summary>The list the page came from (returnUrl), the admin menu's by default.</summary>
        Protected ReadOnly Property ReturnUrl As String
            Get
                ' Falls back only when returnUrl is absent, not when it is empty.
                Return If(Request.QueryString("returnUrl"), "adminmenulist.aspx")
            End Get
        End Property

        Protected Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Passes this row's id as moduleId to the add page, along with the returnUrl.
            Response.Redirect("addmenu.aspx?moduleId=" & ModuleId & "&returnUrl=" & ReturnUrl)
        End Sub

        Protected Sub btnUpdate_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("updatemenu.aspx?moduleId=" & ModuleId & "&returnUrl=" & ReturnUrl)
        End Sub

        Protected Sub btnOper_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The operation list is not given a returnUrl; it chooses its own back link from the
            ' row's IsAdminModule.
            Response.Redirect("menuoperationlist.aspx?moduleId=" & ModuleId)
        End Sub

    End Class

End Namespace
