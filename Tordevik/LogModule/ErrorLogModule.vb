Namespace Tordevik.LogModule

    ''' <summary>Writes each unhandled error of the site into the system log (an error, LogType 3, with the page and the IP);
    ''' the site's web.config names it among its httpModules.</summary>
    Public Class ErrorLogModule
        Implements IHttpModule

        Public Sub Init(ByVal application As HttpApplication) Implements IHttpModule.Init
            AddHandler application.Error, Sub(sender, e) Call New BLL.SystemLogs().Add(3, application.Request.RawUrl, application.Request.UserHostAddress, application.Server.GetLastError().GetBaseException().ToString())
        End Sub

        Public Sub Dispose() Implements IHttpModule.Dispose
        End Sub

    End Class

End Namespace
