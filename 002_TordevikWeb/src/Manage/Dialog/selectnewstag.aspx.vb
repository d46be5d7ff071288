Namespace Manage.Dialog

    ''' <summary>~/admin/Dialog/selectnewstag.aspx: the news tags to choose from, a check box "Keys" each in the page's tag list, which
    ''' its script's loadTagList loads again after it has added or deleted tags through ~/admin/service/newstag.asmx.</summary>
    Public Class selectnewstag
        Inherits Base

        Protected WithEvents ScriptManagerProxy1 As ScriptManagerProxy
        Protected WithEvents cancelButton, okButton As Button

        Private Sub selectnewstag_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim tags As String = String.Concat(Tordevik.DAL.NewsItemBll.Tags.GetList("ShowOrder DESC, TagId DESC").Rows.Cast(Of DataRow)().Select(Function(tag) String.Format(
                "<label><input type=""checkbox"" name=""Keys"" value=""{0}"" />{1}</label> ", tag("TagId"), HttpUtility.HtmlEncode(tag("Tag")))))
            ClientScript.RegisterStartupScript(GetType(selectnewstag), "tagList", "function loadTagList() { location.reload(); }" & vbLf &
                "document.getElementById('tagList').innerHTML = """ & HttpUtility.JavaScriptStringEncode(tags) & """;", True)
        End Sub

    End Class

End Namespace
