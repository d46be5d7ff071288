Namespace Manage.FriendLink

    ''' <summary>Base of the two pages that keep a friend link (linkadd.aspx, linkedit.aspx): its type (text or image), name,
    ''' address, image address and place in the order; both go back to the class list.</summary>
    Public MustInherit Class LinkForm
        Inherits Base

        Protected WithEvents showClassName As HtmlGenericControl
        Protected WithEvents linkType As RadioButtonList
        Protected WithEvents txtSiteName As TextBox
        Protected WithEvents txtSiteUrl As TextBox
        Protected WithEvents txtSiteUrlTip As HtmlGenericControl
        Protected WithEvents ValidatorContainer2 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents txtLogoUrl As TextBox
        Protected WithEvents txtShowOrder As TextBox
        Protected WithEvents txtShowOrderTip As HtmlGenericControl
        Protected WithEvents ValidatorContainer4 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnSave As Tordevik.Control.Button
        Protected WithEvents btnReturn As Tordevik.Control.Button
        Protected WithEvents sumMenu As Tordevik.Control.Validator.ValidatorSummary

        Protected ReadOnly Links As New Tordevik.DAL.FriendLinkBll()

        ''' <summary>Adds the link to the class, or saves link <paramref name="linkId"/> when it is not 0, if the page is valid.</summary>
        Protected Sub Save(ByVal linkId As Integer, ByVal classId As Integer)
            If Not Page.IsValid Then Return
            Links.SaveLink(linkId, classId, txtSiteName.Text, txtSiteUrl.Text, txtLogoUrl.Text, CInt(linkType.SelectedValue), CInt(txtShowOrder.Text))
            ShowMessage("保存成功", "友情链接已保存。", "classlist.aspx")
        End Sub

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("classlist.aspx")
        End Sub

    End Class

End Namespace
