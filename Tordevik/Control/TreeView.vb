Namespace Tordevik.Control

    ''' <summary>
    ''' A tree of nodes rendered as nested lists, the markup the "filetree" stylesheet classes style:
    ''' each node is a list item whose span (class folder or file) holds its text, as a link when the
    ''' node has a NavigateUrl.
    ''' </summary>
    Public Class TreeView
        Inherits System.Web.UI.WebControls.TreeView

        Protected Overrides Sub Render(writer As HtmlTextWriter)
            writer.AddAttribute(HtmlTextWriterAttribute.Id, ClientID)
            If CssClass <> "" Then writer.AddAttribute(HtmlTextWriterAttribute.Class, CssClass)
            RenderNodes(writer, Nodes)
        End Sub

        Private Sub RenderNodes(writer As HtmlTextWriter, nodes As WebControls.TreeNodeCollection)
            writer.RenderBeginTag(HtmlTextWriterTag.Ul)
            For Each node As WebControls.TreeNode In nodes
                writer.RenderBeginTag(HtmlTextWriterTag.Li)
                writer.AddAttribute(HtmlTextWriterAttribute.Class, If(node.ChildNodes.Count > 0, "folder", "file"))
                writer.RenderBeginTag(HtmlTextWriterTag.Span)
                If node.NavigateUrl <> "" Then
                    writer.AddAttribute(HtmlTextWriterAttribute.Href, ResolveClientUrl(node.NavigateUrl))
                    If node.Target <> "" Then writer.AddAttribute(HtmlTextWriterAttribute.Target, node.Target)
                    If node.ToolTip <> "" Then writer.AddAttribute(HtmlTextWriterAttribute.Title, node.ToolTip)
                    writer.RenderBeginTag(HtmlTextWriterTag.A)
                    writer.Write(node.Text)
                    writer.RenderEndTag()
                Else
                    writer.Write(node.Text)
                End If
                writer.RenderEndTag()
                If node.ChildNodes.Count > 0 Then RenderNodes(writer, node.ChildNodes)
                writer.RenderEndTag()
            Next
            writer.RenderEndTag()
        End Sub

    End Class

End Namespace
