' Form that creates an ad position and, through the overridable PositionId and OldGuid, is also
' the base of an update page. A position code must not be taken by another position. btnSave_Click
' checks this with AdsBll.PositionExists unless the code equals OldGuid, and then saves through
' SavePosition, which also receives OldGuid.
Namespace Manage.Advertisement

    ''' <summary>~/admin/Advertisement/addadpostion.aspx: a new ad position (code, name, size, remark); back to the list.</summary>
    Public Class addadpostion
        Inherits Base

        Protected WithEvents txtGuid As Tordevik.Control.TextBox
        Protected WithEvents txtGuidTip As HtmlGenericControl
        Protected WithEvents txtName As Tordevik.Control.TextBox
        Protected WithEvents txtNameTip As HtmlGenericControl
        Protected WithEvents txtWidth As Tordevik.Control.TextBox
        Protected WithEvents txtWidthTip As HtmlGenericControl
        Protected WithEvents txtHeight As Tordevik.Control.TextBox
        Protected WithEvents txtHeightTip As HtmlGenericControl
        Protected WithEvents txtTips As Tordevik.Control.TextBox
        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer2 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer3 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer4 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnSave As Tordevik.Control.Button
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents sumSiteSetting As Tordevik.Control.Validator.ValidatorSummary

        ''' <summary>The position edited: 0 here, its id on the update page.</summary>
        Protected Overridable ReadOnly Property PositionId As Integer
            Get
                Return 0
            End Get
        End Property

        Protected Overridable ReadOnly Property OldGuid As String
            Get
                ' Empty here, so every code entered on this page is checked against the existing
                ' positions.
                Return ""
            End Get
        End Property

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Dim bll As New Tordevik.DAL.AdsBll()
            ' A code that still equals OldGuid skips the lookup, so an edit can keep its own code.
            ' A taken code shows a message that leads back to the list without saving.
            If txtGuid.Text.Trim() <> OldGuid AndAlso bll.PositionExists(txtGuid.Text.Trim()) Then
                ShowMessage("广告位", "广告位编号已被占用。", "adpostionlist.aspx")
                Return
            End If
            ' CInt converts the width and height text after validation. The tips text is passed
            ' untrimmed.
            bll.SavePosition(PositionId, OldGuid, txtGuid.Text.Trim(), txtName.Text.Trim(), CInt(txtWidth.Text), CInt(txtHeight.Text), txtTips.Text)
            Response.Redirect("adpostionlist.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("adpostionlist.aspx")
        End Sub

    End Class

End Namespace
