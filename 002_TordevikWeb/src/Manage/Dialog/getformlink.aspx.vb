Namespace Manage.Dialog

    ''' <summary>~/admin/Dialog/getformlink.aspx?schemaId=N: the name of form schema N and the address of its form page (its FormPath under the site).</summary>
    Public Class getformlink
        Inherits Base

        Protected WithEvents LiteralFormName As Literal
        Protected WithEvents txtLinkUrl As TextBox

        Private Sub getformlink_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim schema As DataRow = New Tordevik.DAL.FormBll().GetSchema(GetInt("schemaId", 0))
            If schema Is Nothing Then Return
            LiteralFormName.Text = Server.HtmlEncode(schema("SchemaName"))
            txtLinkUrl.Text = New Uri(Request.Url, ResolveUrl("~/" & schema("FormPath").ToString().TrimStart("/"c, "~"c))).ToString()
        End Sub

    End Class

End Namespace
