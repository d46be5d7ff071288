Namespace Manage.Service

    ''' <summary>~/admin/service/personalizedform.asmx: the checks that the personalized form pages' validators ask
    ''' from the browser (a name already taken is refused).</summary>
    <System.Web.Script.Services.ScriptService()>
    Public Class personalizedform
        Inherits System.Web.Services.WebService

        ''' <summary>True when no form schema has the table name yet.</summary>
        <System.Web.Services.WebMethod()>
        Public Function PersonalizeTableNameIsExists(ByVal tableName As String) As Boolean
            Return Not New Tordevik.DAL.FormBll().TableNameExists(tableName)
        End Function

        ''' <summary>True when schema <paramref name="schemaId"/> has no field of the name yet.</summary>
        <System.Web.Services.WebMethod()>
        Public Function PersonalizeFieldNameIsExists(ByVal schemaId As Integer, ByVal fieldName As String) As Boolean
            Return New Tordevik.DAL.FormBll().GetField(schemaId, fieldName) Is Nothing
        End Function

    End Class

End Namespace
