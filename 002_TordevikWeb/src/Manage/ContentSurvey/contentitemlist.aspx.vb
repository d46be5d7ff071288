' Lists the items of one content survey and lets an admin open an item for editing, delete one
' item or delete the checked ones. The survey id comes from the query string on every request.
' Each data row's edit and delete buttons get the row's ItemId as command argument during binding,
' and RowCommand reads it back. Each deletion path rebinds afterwards so the grid shows only the
' remaining items.
Namespace Manage.ContentSurvey

    ''' <summary>~/admin/ContentSurvey/contentitemlist.aspx?surveyId=N: the items of content survey N.</summary>
    Public Class contentitemlist
        Inherits Base

        Protected WithEvents AddContentItem As HtmlAnchor
        Protected WithEvents LiteralSurveyName As Literal
        Protected WithEvents btnDel As LinkButton
        Protected WithEvents contentSurveyItemList As Tordevik.Control.GridView

        Private ReadOnly Property SurveyId As Integer
            Get
                Return GetInt("surveyId", 0)
            End Get
        End Property

        Private Sub contentitemlist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Set before the postback check so the add link carries the survey id on every
            ' request, not just the first.
            AddContentItem.HRef = "contentitemadd.aspx?surveyId=" & SurveyId
            If IsPostBack Then Return
            ' A missing survey stops here before Bind, so the grid is left unbound.
            Dim survey As DataRow = New Tordevik.DAL.ContentSurveyBll().GetSurvey(SurveyId)
            If survey Is Nothing Then
                ShowMessage("内容调查选项", "该内容调查不存在。", "contentlist.aspx")
                Return
            End If
            LiteralSurveyName.Text = Server.HtmlEncode(survey("SurveyName"))
            Bind()
        End Sub

        Private Sub Bind()
            contentSurveyItemList.DataSource = New Tordevik.DAL.ContentSurveyBll().GetItems(SurveyId)
            contentSurveyItemList.DataBind()
        End Sub

        Protected Sub contentSurveyItemList_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            ' DataItem is a DataRowView only while a data row is bound, which is why header and
            ' footer rows return above.
            Dim id As String = CType(e.Row.DataItem, DataRowView)("ItemId").ToString()
            CType(e.Row.FindControl("LinkEdit"), LinkButton).CommandArgument = id
            CType(e.Row.FindControl("LinkDelete"), LinkButton).CommandArgument = id
        End Sub

        Protected Sub contentSurveyItemList_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            Select Case e.CommandName
                Case "EditItem" : Response.Redirect("contentitemedit.aspx?itemId=" & CStr(e.CommandArgument))
                Case "DeleteItem"
                    ' The argument is the ItemId text set in RowDataBound, so CInt turns it back
                    ' into the id.
                    Call New Tordevik.DAL.ContentSurveyBll().DeleteItem(CInt(e.CommandArgument))
                    Bind()
            End Select
        End Sub

        Protected Sub btnDel_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Deletes one key at a time and rebinds only once, after the loop.
            For Each key As Object In CheckedKeys(contentSurveyItemList)
                Call New Tordevik.DAL.ContentSurveyBll().DeleteItem(CInt(key))
            Next
            Bind()
        End Sub

    End Class

End Namespace
