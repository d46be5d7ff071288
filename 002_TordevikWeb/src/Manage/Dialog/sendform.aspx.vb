Namespace Manage.Dialog

    ''' <summary>~/admin/Dialog/sendform.aspx?schemaId=N: the recipients and subject of a mail about form schema N, handed
    ''' by the page's script to its opener; the sender (LiteralFrom) is the site's mail address.</summary>
    Public Class sendform
        Inherits Base

        Protected WithEvents LiteralFrom As Literal
        Protected WithEvents TextBoxRecivers, TextBoxTitle As TextBox

        Private Sub sendform_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim smtp As Net.Configuration.SmtpSection = CType(Configuration.ConfigurationManager.GetSection("system.net/mailSettings/smtp"), Net.Configuration.SmtpSection)
            LiteralFrom.Text = Server.HtmlEncode(smtp.From)
            Dim schema As DataRow = New Tordevik.DAL.FormBll().GetSchema(GetInt("schemaId", 0))
            If schema IsNot Nothing Then TextBoxTitle.Text = schema("SchemaName")
        End Sub

    End Class

End Namespace
