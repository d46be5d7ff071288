Namespace Manage.service

    ''' <summary>~/admin/service/common.asmx: the checks that the admin pages' validators ask from the browser.</summary>
    <System.Web.Script.Services.ScriptService()>
    <System.Web.Services.WebService(Namespace:="http://tempuri.org/")>
    Public Class common
        Inherits System.Web.Services.WebService

        ''' <summary>True when <paramref name="fileName"/> may name a file: not empty, not hidden (a leading "."), with none of the
        ''' characters that a file name can't hold on Windows (the control characters and \ / : * ? " &lt; &gt; |).</summary>
        <System.Web.Services.WebMethod()>
        Public Function checkFileName(ByVal fileName As String) As Boolean
            Return IsFileName(fileName)
        End Function

        Friend Shared Function IsFileName(ByVal fileName As String) As Boolean
            Return fileName <> "" AndAlso Not fileName.StartsWith(".") AndAlso Not fileName.Any(Function(c) c < " "c OrElse "\/:*?""<>|".Contains(c))
        End Function

    End Class

End Namespace
