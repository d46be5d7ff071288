' Stands in for the SMTP server that the site's mail settings (web.config system.net/mailSettings) name:
' no mail server runs here. It listens on 127.0.0.1 at the port given first and writes each message it
' receives, as sent (headers and body), to a new .eml file in the folder given second.
' Usage: mono SmtpStandIn.exe PORT FOLDER
Module SmtpStandIn

    Sub Main(ByVal args() As String)
        Dim folder As String = args(1)
        Directory.CreateDirectory(folder)
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Try
                    Converse(client.GetStream(), folder)
                Catch ex As IOException
                End Try
            End Using
        Loop
    End Sub

    ''' <summary>One session: greeting, the commands answered in turn, each DATA saved to a file.</summary>
    Private Sub Converse(ByVal stream As NetworkStream, ByVal folder As String)
        Dim reader As New StreamReader(stream, Encoding.ASCII)
        Dim writer As New StreamWriter(stream, Encoding.ASCII) With {.NewLine = vbCrLf, .AutoFlush = True}
        writer.WriteLine("220 127.0.0.1 SMTP stand-in")
        Do
            Dim line As String = reader.ReadLine()
            If line Is Nothing Then Return
            Dim command As String = line.Split(" "c)(0).ToUpperInvariant()
            Select Case command
                Case "QUIT"
                    writer.WriteLine("221 Bye")
                    Return
                Case "DATA"
                    writer.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                    Dim message As New StringBuilder()
                    Do
                        line = reader.ReadLine()
                        If line Is Nothing Then Return
                        If line = "." Then Exit Do
                        message.Append(If(line.StartsWith(".."), line.Substring(1), line)).Append(vbCrLf)
                    Loop
                    File.WriteAllText(Path.Combine(folder, DateTime.Now.ToString("yyyyMMddHHmmssfff") & "-" & Guid.NewGuid().ToString("N") & ".eml"), message.ToString())
                    writer.WriteLine("250 OK")
                Case Else
                    writer.WriteLine("250 OK")
            End Select
        Loop
    End Sub

End Module
