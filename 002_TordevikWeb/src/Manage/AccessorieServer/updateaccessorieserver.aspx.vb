' Reuses the add form to edit a place, taking the id from the query string and filling the fields
' on first load.
Namespace Manage.Accessories

    ''' <summary>~/admin/AccessorieServer/updateaccessorieserver.aspx?id=ServerId: edits a place for attachments; back to the list.</summary>
    Public Class updateserver
        Inherits AccessoriesServer.servermanage

        Protected Overrides ReadOnly Property ServerId As Integer
            Get
                ' Val reads the leading number of id, so a missing or non-numeric id gives 0 and
                ' 12abc gives 12.
                Return CInt(Val(Request.QueryString("id")))
            End Get
        End Property

        Private Sub updateserver_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim place As DataRow = New Tordevik.DAL.AccessorieServerBll().GetServer(ServerId)
            ' An unknown id shows a message that leads back to the list instead of showing an
            ' empty form.
            If place Is Nothing Then
                ShowMessage("修改位置", "附件位置不存在。", "accessorieserverlist.aspx")
                Return
            End If
            txtServerName.Text = CStr(place("ServerName"))
            txtServerUrl.Text = CStr(place("ServerUrl"))
            txtPhysicalPath.Text = CStr(place("PhysicalPath"))
            ' Maps the boolean back to the "1" or "0" value that the save handler compares
            ' against.
            DropDownListIsDefault.SelectedValue = If(CBool(place("IsDefault")), "1", "0")
        End Sub

    End Class

End Namespace
