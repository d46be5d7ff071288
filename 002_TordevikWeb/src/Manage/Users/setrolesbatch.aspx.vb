' Reuses the role page for several users at once: the ids come from the comma-separated userIds
' query value, and the names go into lblUserList.
Namespace Manage.Users

    ''' <summary>~/admin/Users/setrolesbatch.aspx?userIds=1,2: the roles of the users checked in the list, set at once.</summary>
    Public Class setrolesbatch
        Inherits setuserinroles

        Protected WithEvents lblUserList As Literal

        Protected Overrides ReadOnly Property UserIds As Integer()
            Get
                Dim id As Integer
                ' Parts that are not whole numbers are dropped and duplicates stay, so "3,x,,7"
                ' gives {3, 7} and a missing value gives an empty array; id is there only to take
                ' TryParse's output.
                Return If(Request.QueryString("userIds"), "").Split(","c).Where(Function(text) Integer.TryParse(text, id)).Select(Function(text) CInt(text)).ToArray()
            End Get
        End Property

        Protected Overrides Sub ShowUsers(ByVal names As String)
            lblUserList.Text = names
        End Sub

    End Class

End Namespace
