Namespace Survey

    ''' <summary>Base of the front's survey pages: a <see cref="PageBase"/> without the admin's sign-in.</summary>
    Public Class Base
        Inherits PageBase

        ''' <summary>The survey of query string id, or Nothing when there is none.</summary>
        Protected Function GetSurvey() As DataRow
            Return New Tordevik.DAL.SurveyBll().GetSurvey(Val(Request.QueryString("id")))
        End Function

        ''' <summary>Writes a plain page with the title and the body's html.</summary>
        Protected Sub WritePage(ByVal writer As HtmlTextWriter, ByVal title As String, ByVal body As String)
            writer.Write("<!DOCTYPE html>" & vbCrLf & "<html><head><meta charset=""utf-8"" /><title>" & Server.HtmlEncode(title) & "</title></head><body>" & vbCrLf &
                "<h1>" & Server.HtmlEncode(title) & "</h1>" & vbCrLf & body & vbCrLf & "</body></html>")
        End Sub

    End Class

End Namespace
