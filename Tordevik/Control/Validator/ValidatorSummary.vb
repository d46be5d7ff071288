Namespace Tordevik.Control.Validator

    ''' <summary>
    ''' Lists the messages of the failed <see cref="ValidatorContainer"/>s whose ContainerId is this
    ''' summary's ID: those of the server's check when the page was validated, and those of the
    ''' browser's check, which fills the same element.
    ''' </summary>
    Public Class ValidatorSummary
        Inherits WebControls.ValidationSummary

        Public Sub New()
            EnableClientScript = False
        End Sub

        Protected Overrides Sub Render(writer As HtmlTextWriter)
            Dim messages As List(Of String) = Page.Validators.OfType(Of ValidatorContainer)().
                Where(Function(container) Not container.IsValid AndAlso container.ContainerId = ID).
                Select(Function(container) container.ErrorMessage).ToList()
            writer.AddAttribute(HtmlTextWriterAttribute.Id, ClientID)
            If CssClass <> "" Then writer.AddAttribute(HtmlTextWriterAttribute.Class, CssClass)
            If messages.Count = 0 Then writer.AddStyleAttribute(HtmlTextWriterStyle.Display, "none")
            writer.RenderBeginTag(HtmlTextWriterTag.Div)
            writer.RenderBeginTag(HtmlTextWriterTag.Ul)
            For Each message As String In messages
                writer.RenderBeginTag(HtmlTextWriterTag.Li)
                writer.WriteEncodedText(message)
                writer.RenderEndTag()
            Next
            writer.RenderEndTag()
            writer.RenderEndTag()
        End Sub

    End Class

End Namespace
