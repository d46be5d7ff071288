' Stands in for the product maker's licence server, which checks a licence file against its request
' code: none can be reached here. Served by the site itself under the path that the run's web.config
' registers (start.sh) and that appSetting LicenceServerUrl names, on 127.0.0.1. It refuses every licence.

Namespace Stubs.Licence

    Public Class LicenceServerStandIn
        Implements IHttpHandler

        Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
            Get
                Return True
            End Get
        End Property

        Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
            context.Response.StatusCode = 403
            context.Response.ContentType = "text/plain"
            context.Response.Write("REFUSED")
        End Sub

    End Class

End Namespace
