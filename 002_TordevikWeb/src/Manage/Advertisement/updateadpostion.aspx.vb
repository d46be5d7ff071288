' Loads the ad position named by the query's id into the base page's form, but only on the first
' request. It keeps the position's id and its guid as loaded in hidden fields, which postbacks
' return through the overridden PositionId and OldGuid.
Namespace Manage.Advertisement

    ''' <summary>~/admin/Advertisement/updateadpostion.aspx?id=PositionId: edits an ad position; back to the list.</summary>
    Public Class updateadpostion
        Inherits addadpostion

        Protected WithEvents txtGuidOld As HiddenField
        Protected WithEvents hiddenFieldPostionID As HiddenField

        Protected Overrides ReadOnly Property PositionId As Integer
            Get
                ' This field is filled only by the first load, from the row's PositionId; each
                ' postback reads it back from the posted form.
                Return CInt(hiddenFieldPostionID.Value)
            End Get
        End Property

        Protected Overrides ReadOnly Property OldGuid As String
            Get
                Return txtGuidOld.Value
            End Get
        End Property

        Private Sub updateadpostion_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Refilling the controls on a postback would replace what the user has just edited.
            If IsPostBack Then Return
            ' Val turns a missing or non-numeric id into 0.
            Dim position As DataRow = New Tordevik.DAL.AdsBll().GetPosition(Val(Request.QueryString("id")))
            If position Is Nothing Then
                ShowMessage("修改广告位", "广告位不存在。", "adpostionlist.aspx")
                Return
            End If
            hiddenFieldPostionID.Value = position("PositionId").ToString()
            txtGuid.Text = CStr(position("PositionGuid"))
            ' The guid as stored is kept apart from the editable box, so a changed guid can be
            ' told from the original.
            txtGuidOld.Value = txtGuid.Text
            txtName.Text = CStr(position("PositionName"))
            txtWidth.Text = position("Width").ToString()
            txtHeight.Text = position("Height").ToString()
            txtTips.Text = Convert.ToString(position("Comment"))
        End Sub

    End Class

End Namespace
