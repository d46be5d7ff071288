' Saves an avatar's address and display order through UserPics.SavePic, then returns to the avatar
' list. The id it saves under comes from the overridable PicId. This class saves under 0 for a new
' avatar, while editpic inherits it and reuses the same button handlers to update an existing one.
Namespace Manage.UserPic

    ''' <summary>~/admin/UserPic/addpic.aspx: adds an avatar (its address and order).</summary>
    Public Class addpic
        Inherits Base

        Protected WithEvents ValidatorContainer2 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtOrder As TextBox
        Protected WithEvents txtOrderTip As HtmlGenericControl
        Protected WithEvents txtUrl As Tordevik.Control.TextBox
        Protected WithEvents txtUrlTip As HtmlGenericControl

        ''' <summary>The avatar the page saves: 0 for a new one.</summary>
        Protected Overridable ReadOnly Property PicId As Integer
            Get
                Return 0
            End Get
        End Property

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            ' The order goes through Val, so "12" and "12abc" both give 12 and an empty box gives
            ' 0. The address is trimmed before saving.
            Call New Tordevik.MembershipModule.BLL.UserPics().SavePic(PicId, txtUrl.Text.Trim(), CInt(Val(txtOrder.Text)))
            ShowMessage("保存成功", "头像已保存。", "list.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("list.aspx")
        End Sub

    End Class

End Namespace
