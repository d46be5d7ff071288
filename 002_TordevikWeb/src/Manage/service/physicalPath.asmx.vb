Namespace Manage.service

    ''' <summary>~/admin/service/physicalPath.asmx: the folder on the server of a virtual path, which the Site pages' script fills in as a site's physical path (for a signed-in user only).</summary>
    <System.Web.Script.Services.ScriptService()>
    <System.Web.Services.WebService(Namespace:="http://tempuri.org/")>
    Public Class physicalPath
        Inherits System.Web.Services.WebService

        <System.Web.Services.WebMethod(EnableSession:=True)>
        Public Function GetPhysicalPath(ByVal virtualPath As String) As String
            If New Tordevik.MembershipModule.BLL.Users().GetCurrentUser() Is Nothing Then Throw New UnauthorizedAccessException()
            Return Server.MapPath(virtualPath)
        End Function

    End Class

End Namespace
