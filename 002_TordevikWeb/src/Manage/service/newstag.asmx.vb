Namespace Global.webservice

    ''' <summary>~/admin/service/newstag.asmx: adds and deletes news tags for the tag dialog's script (webservice.newsTags), for a user
    ''' who may open the tag list.</summary>
    <System.Web.Script.Services.ScriptService()>
    <System.Web.Services.WebService(Namespace:="http://tempuri.org/")>
    Public Class newsTags
        Inherits System.Web.Services.WebService

        Private Shared Sub Demand()
            Dim user As Tordevik.MembershipModule.Entity.UserInfo = New Tordevik.MembershipModule.BLL.Users().GetCurrentUser()
            If user Is Nothing OrElse Not New Tordevik.MembershipModule.BLL.Modules().HasRight(user.UserId, "News/newstaglist.aspx") Then Throw New UnauthorizedAccessException()
        End Sub

        ''' <summary>Adds the tag; False when a tag of the name exists.</summary>
        <System.Web.Services.WebMethod(EnableSession:=True)>
        Public Function UpdateTag(ByVal tag As String) As Boolean
            Demand()
            If Tordevik.DAL.NewsItemBll.Tags.Exists("Tag", tag, 0) Then Return False
            Tordevik.DAL.NewsItemBll.Tags.Save(0, New Dictionary(Of String, Object) From {{"Tag", tag}, {"ShowOrder", 0}})
            Return True
        End Function

        ''' <summary>Deletes the tags of the ids.</summary>
        <System.Web.Services.WebMethod(EnableSession:=True)>
        Public Function DelTag(ByVal ids As String()) As Boolean
            Demand()
            For Each id As String In ids
                Tordevik.DAL.NewsItemBll.Tags.Delete(CInt(id))
            Next
            Return True
        End Function

    End Class

End Namespace
