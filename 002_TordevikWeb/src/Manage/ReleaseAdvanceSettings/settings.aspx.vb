Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebControl
Imports System.Web.UI.HtmlControls
Imports System.Web.HttpContext

Imports System.Data.SqlClient

Imports Tordevik.Entity
Imports Tordevik.DAL
Imports Tordevik.Common.Utility
Imports Tordevik.Web.Manage.Common.ValidationHelper
Imports Tordevik.Common.Configuration
Imports Tordevik.Web.Manage.Templates
Imports Tordevik.Common

Namespace Manage.ReleaseAdvanceSettings
Partial Class settings
    Inherits Tordevik.Web.Manage.Base


    Sub InitData()

    End Sub

    Private Sub settings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the first request runs InitData, so on a ButtonSubmit postback the posted form
        ' values are not replaced by the initial ones.
        If Not IsPostBack Then
            InitData()
        End If
    End Sub

    Protected Sub ButtonSubmit_Click(sender As Object, e As EventArgs)

    End Sub

End Class
End Namespace
