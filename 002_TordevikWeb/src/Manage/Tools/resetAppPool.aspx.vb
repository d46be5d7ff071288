Namespace Manage.Tools

    ''' <summary>~/admin/Tools/resetAppPool.aspx: restarts the application (its application domain is unloaded and started anew on the next request).</summary>
    Public Class resetAppPool
        Inherits Base

        Protected WithEvents btnReset As WebControls.Button

        Protected Sub btnReset_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Mono unloads at once, losing the answer to this request: unload once it is sent.
            Threading.ThreadPool.QueueUserWorkItem(Sub(state)
                                                       Threading.Thread.Sleep(1000)
                                                       HttpRuntime.UnloadAppDomain()
                                                   End Sub)
            ShowMessage("重启应用程序池", "应用程序已重启。", "~/admin/desktop.aspx")
        End Sub

    End Class

End Namespace
