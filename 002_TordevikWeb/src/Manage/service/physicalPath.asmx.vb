Namespace Manage.service

    ''' <summary>~/admin/service/physicalPath.asmx: the folder on the server of a virtual path, which the Site pages' script fills in as a site's physical path (for a user who may add sites only).</summary>
    <System.Web.Script.Services.ScriptService()>
    <System.Web.Services.WebService(Namespace:="http://tempuri.org/")>
    Public Class physicalPath
        Inherits System.Web.Services.WebService

        <System.Web.Services.WebMethod(EnableSession:=True)>
        Public Function GetPhysicalPath(ByVal virtualPath As String) As String
            Dim user As Tordevik.MembershipModule.Entity.UserInfo = New Tordevik.MembershipModule.BLL.Users().GetCurrentUser()
            If user Is Nothing OrElse Not New Tordevik.MembershipModule.BLL.Modules().HasRight(user.UserId, "Site/addsite.aspx") Then Throw New UnauthorizedAccessException()
            Return Server.MapPath(virtualPath)
        End Function

    End Class

End Namespace
