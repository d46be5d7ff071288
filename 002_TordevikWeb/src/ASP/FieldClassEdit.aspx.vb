Imports Tordevik.Web
Imports System.Web
Imports System.Web.Security
Imports Wuqi.Webdiyer
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Tordevik.Web.Manage.CustomFields

Namespace Global.ASP

Partial Class admin_customfields_fieldclassedit_aspx
    Inherits Tordevik.Web.Manage.CustomFields.fieldclassedit
    Implements System.Web.SessionState.IRequiresSessionState
End Class

End Namespace
