' Lists the avatars in a grid keyed by PicId. A row's edit command goes to editpic.aspx, and
' deletes remove either one row's avatar or every checked one. The grid is rebound from UserPics
' after each change.
Namespace Manage.UserPic

    ''' <summary>~/admin/UserPic/list.aspx: the avatars that users pick from, with their removal.</summary>
    Public Class list
        Inherits Base

        Protected WithEvents AddPic As HtmlAnchor
        Protected WithEvents btnDel As LinkButton
        Protected WithEvents picList As Tordevik.Control.GridView

        Private Sub list_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then BindPics()
        End Sub

        Private Sub BindPics()
            ' Rows are keyed by PicId, which is the key btnDel_Click converts with CInt for each
            ' checked row.
            picList.DataKeyNames = {"PicId"}
            picList.DataSource = New Tordevik.MembershipModule.BLL.UserPics().GetPics()
            picList.DataBind()
        End Sub

        Protected Sub picList_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            ' Both link buttons carry the row's PicId as their CommandArgument, which
            ' picList_RowCommand reads back.
            CType(e.Row.FindControl("LinkEdit"), LinkButton).CommandArgument = DataBinder.Eval(e.Row.DataItem, "PicId").ToString()
            CType(e.Row.FindControl("LinkDelete"), LinkButton).CommandArgument = DataBinder.Eval(e.Row.DataItem, "PicId").ToString()
        End Sub

        Protected Sub picList_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            Select Case e.CommandName
                ' Response.Redirect ends the request here, so the rebind below runs only for a
                ' delete or another command.
                Case "EditItem" : Response.Redirect("editpic.aspx?id=" & e.CommandArgument)
                Case "DeleteItem" : Call New Tordevik.MembershipModule.BLL.UserPics().DeletePic(CInt(e.CommandArgument))
            End Select
            BindPics()
        End Sub

        Protected Sub btnDel_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim pics As New Tordevik.MembershipModule.BLL.UserPics()
            For Each key As Object In CheckedKeys(picList)
                pics.DeletePic(CInt(key))
            Next
            BindPics()
        End Sub

    End Class

End Namespace
