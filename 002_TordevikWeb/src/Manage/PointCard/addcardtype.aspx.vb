' Saves a point card type's name and comment, recording the signed-in user's name, then returns to
' the type list. The id handed to the store comes from the overridable CardTypeId, so the same
' save serves adding here and updating in updatecardtype.
Namespace Manage.PointCard

    ''' <summary>~/admin/PointCard/addcardtype.aspx: a new point card type, made by the signed-in user; back to the list.</summary>
    Public Class addcardtype
        Inherits Base

        Protected WithEvents txtName As Tordevik.Control.TextBox
        Protected WithEvents txtNameTip As HtmlGenericControl
        Protected WithEvents InputStringValidator As Tordevik.Control.Validator.InputStringClientValidator
        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents txtTips As Tordevik.Control.TextBox
        Protected WithEvents Div1 As HtmlGenericControl
        Protected WithEvents btnSave As Tordevik.Control.Button
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents sumSiteSetting As Tordevik.Control.Validator.ValidatorSummary

        ''' <summary>The type edited: 0 here, its id on the update page.</summary>
        Protected Overridable ReadOnly Property CardTypeId As Integer
            Get
                ' This stays 0 on this page; updatecardtype overrides it with the id from the
                ' query string.
                Return 0
            End Get
        End Property

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            ' The name is trimmed, but the comment is stored as typed.
            Call New Tordevik.DAL.PointCardBll().SaveCardType(CardTypeId, txtName.Text.Trim(), txtTips.Text, CurrentUser.UserName)
            Response.Redirect("cardtypelist.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("cardtypelist.aspx")
        End Sub

    End Class

End Namespace
