Namespace Survey

    ''' <summary>Base of the front's survey pages: a page whose two string-resource members are shadowed, as
    ''' <see cref="Manage.Base"/>'s are, without the admin's sign-in.</summary>
    Public Class Base
        Inherits System.Web.UI.Page

        Protected Shadows Function ReadStringResource() As Object
            Return Nothing
        End Function

        Protected Shadows Function CreateResourceBasedLiteralControl(ByVal offset As Integer, ByVal size As Integer, ByVal fAsciiOnly As Boolean) As LiteralControl
            Return New LiteralControl()
        End Function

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
