Namespace Manage.Dialog

    ''' <summary>~/admin/Dialog/selectspecial.aspx: the special topics to choose from, ten a page, in the list of <see cref="Special.speciallist"/>;
    ''' the page's script hands the choice back.</summary>
    Public Class selectspecial
        Inherits Special.speciallist

        Protected WithEvents cancelButton, okButton As Button

        Protected Overrides Function Row(ByVal special As Tordevik.Entity.Special) As String
            Return String.Format("<tr><td><input type=""checkbox"" name=""specialId"" value=""{0}"" /> {1}</td></tr>", special.SpecialId, HttpUtility.HtmlEncode(special.SpecialName))
        End Function

    End Class

End Namespace
