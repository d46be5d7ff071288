Namespace Manage.Dialog
    Public Class message
        Inherits Tordevik.Web.Manage.Base

        Protected WithEvents icon As HtmlGenericControl
        Protected WithEvents LiteralTitle As Literal
        Protected WithEvents LiteralMessage As Literal
        Protected WithEvents HyperLinkBack As HyperLink
    End Class
End Namespace
