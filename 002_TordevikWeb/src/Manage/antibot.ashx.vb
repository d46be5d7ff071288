Namespace Manage

    ''' <summary>
    ''' ~/admin/antibot.ashx: draws a new random code for the sign-in as a PNG image and keeps it in the
    ''' session, where the sign-in page checks the code that the user types.
    ''' </summary>
    Public Class antibot
        Implements IHttpHandler, SessionState.IRequiresSessionState

        Public Const SessionKey As String = "Tordevik.AntiBotCode"
        Public Const CodeLength As Integer = 4
        ''' <summary>The code's font (DejaVu Sans, bold, in pixels), the place of its first character and the step to the next.</summary>
        Public Const FontName As String = "DejaVu Sans"
        Public Const FontSize As Single = 20
        Public Const Left As Integer = 4
        Public Const Top As Integer = 2
        Public Const [Step] As Integer = 20

        Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
            Get
                Return True
            End Get
        End Property

        Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
            Dim code As String = Tordevik.Common.StringHelper.GenRandomString(CodeLength)
            context.Session(SessionKey) = code
            Using image As New Drawing.Bitmap(Left * 2 + [Step] * CodeLength, 30), g As Drawing.Graphics = Drawing.Graphics.FromImage(image),
                  font As New Drawing.Font(FontName, FontSize, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Pixel), png As New IO.MemoryStream()
                g.Clear(Drawing.Color.White)
                For i As Integer = 0 To code.Length - 1
                    g.DrawString(code(i), font, Drawing.Brushes.Black, Left + i * [Step], Top)
                Next
                image.Save(png, Drawing.Imaging.ImageFormat.Png)
                context.Response.ContentType = "image/png"
                context.Response.Cache.SetCacheability(HttpCacheability.NoCache)
                png.WriteTo(context.Response.OutputStream)
            End Using
        End Sub

    End Class

End Namespace
