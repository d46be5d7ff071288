' Adds or edits one survey question on a single form. On first load the survey comes from the
' query string, and when a question id is given the question's fields and options fill the
' controls; the survey id then stays in view state for the postbacks. btnSet resizes the option
' repeater through SetRowCount, which keeps what was typed. btnOk saves the question with its
' non-blank options, then returns to the survey's question list.
Namespace Manage.Survey

    ''' <summary>~/admin/Survey/surveyitemadd.aspx?surveyId=N: a new question of survey N; surveyitemedit.aspx?questionId=M
    ''' edits question M with the same form. A choice question (radioList, checklist) has the options of rowsList
    ''' (their number set by btnSet), a text question (singleText, multiText) its box's width and height.</summary>
    Public Class surveyitemadd
        Inherits Base

        Protected WithEvents ValidatorContainer1, ValidatorContainer2, ValidatorContainer4, ValidatorContainer5, ValidatorContainer7 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack, btnOk As Tordevik.Control.Button
        Protected WithEvents btnSet As Button
        Protected WithEvents dplDirectory, dplQuestionType As DropDownList
        Protected WithEvents dplQuestionTypeTip, txtHeightTip, txtNumTip, txtQuestionTitleTip, txtShowOrderTip, txtWidthTip As HtmlGenericControl
        Protected WithEvents rblIsEnable As RadioButtonList
        Protected WithEvents rowsList As Repeater
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtHeight, txtNum, txtQuestionTitle, txtShowOrder, txtWidth As TextBox

        ''' <summary>The question edited (query string questionId), 0 for a new one.</summary>
        Private ReadOnly Property QuestionId As Integer
            Get
                Return GetInt("questionId", 0)
            End Get
        End Property

        ''' <summary>The question's survey: kept in the view state, from query string surveyId or the question edited.</summary>
        Private Property SurveyId As Integer
            Get
                ' Before the first assignment the view-state entry is Nothing, which CInt turns
                ' into 0.
                Return CInt(ViewState("SurveyId"))
            End Get
            Set(ByVal value As Integer)
                ViewState("SurveyId") = value
            End Set
        End Property

        Private Sub surveyitemadd_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Postbacks keep the controls' values from view state, and reloading here would
            ' overwrite what was typed.
            If IsPostBack Then Return
            SurveyId = GetInt("surveyId", 0)
            ' A new question leaves the form at its defaults, with only the survey id from the
            ' query.
            If QuestionId = 0 Then Return
            Dim bll As New Tordevik.DAL.SurveyBll()
            Dim question As DataRow = bll.GetQuestion(QuestionId)
            If question Is Nothing Then
                ShowMessage("修改问题", "该问题不存在。", "surveylist.aspx")
                Return
            End If
            ' The question's own survey replaces the query's value, so edit links need no
            ' surveyId.
            SurveyId = CInt(question("SurveyId"))
            txtQuestionTitle.Text = question("QuestionTitle")
            txtShowOrder.Text = question("ShowOrder").ToString()
            ' The list's value "0" stands for enabled and "1" for disabled; btnOk_Click reads "0"
            ' back as enabled, so both ends must change together.
            rblIsEnable.SelectedValue = If(CBool(question("IsEnable")), "0", "1")
            dplQuestionType.SelectedValue = question("QuestionType")
            dplDirectory.SelectedValue = question("Direction").ToString()
            txtWidth.Text = question("Width").ToString()
            txtHeight.Text = question("Height").ToString()
            Dim options As DataTable = bll.GetOptions(QuestionId)
            ' The count box starts at the number of saved options, so pressing btnSet without
            ' changing it keeps every row.
            txtNum.Text = options.Rows.Count.ToString()
            ShowRows(rowsList, options.Rows.Cast(Of DataRow)().Select(Function(row) New KeyValuePair(Of String, String)(row("OptionValue"), row("OptionTitle"))).ToList())
        End Sub

        ''' <summary>The options entered in an option repeater (boxes txtValue, txtTitle), as (value, title).</summary>
        Friend Shared Function EnteredRows(ByVal rowsList As Repeater) As List(Of KeyValuePair(Of String, String))
            Return rowsList.Items.Cast(Of RepeaterItem)().Select(Function(item) New KeyValuePair(Of String, String)(
                CType(item.FindControl("txtValue"), TextBox).Text, CType(item.FindControl("txtTitle"), TextBox).Text)).ToList()
        End Function

        ''' <summary>The option rows of a field's options text, a line "value|title" each.</summary>
        Friend Shared Function OptionRows(ByVal options As String) As List(Of KeyValuePair(Of String, String))
            ' Empty lines are dropped. The value is the text before the first "|" and the title is
            ' everything after it, so "2|Yes|no" gives ("2", "Yes|no"). A line without "|" gives
            ' the whole line as both value and title, since IndexOf returns -1 and the substring
            ' starts at 0.
            Return options.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).
                Select(Function(line) New KeyValuePair(Of String, String)(line.Split("|"c)(0), line.Substring(line.IndexOf("|"c) + 1))).ToList()
        End Function

        ''' <summary>
        ''' Binding creates one repeater item per row, and each pair is then written into its item's
        ''' boxes by position, so the template need not bind them.
        ''' </summary>
        Friend Shared Sub ShowRows(ByVal rowsList As Repeater, ByVal rows As List(Of KeyValuePair(Of String, String)))
            rowsList.DataSource = rows
            rowsList.DataBind()
            For i As Integer = 0 To rows.Count - 1
                CType(rowsList.Items(i).FindControl("txtValue"), TextBox).Text = rows(i).Key
                CType(rowsList.Items(i).FindControl("txtTitle"), TextBox).Text = rows(i).Value
            Next
        End Sub

        ''' <summary>Shows <paramref name="count"/> option rows in the repeater, keeping those entered.</summary>
        Friend Shared Sub SetRowCount(ByVal rowsList As Repeater, ByVal count As Integer)
            Dim rows As List(Of KeyValuePair(Of String, String)) = EnteredRows(rowsList)
            ' Padding rows get their 1-based position as value and an empty title: two entered
            ' rows and a count of 4 give (v1, t1), (v2, t2), ("3", ""), ("4", "").
            Do While rows.Count < count
                rows.Add(New KeyValuePair(Of String, String)((rows.Count + 1).ToString(), ""))
            Loop
            ' A smaller count cuts rows off the end, and a count of zero or less shows none.
            ShowRows(rowsList, rows.Take(Math.Max(0, count)).ToList())
        End Sub

        Protected Sub btnSet_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Val reads the leading number and gives 0 for text without one, so "3 rows" sets 3
            ' and an empty box clears the list; a number too large for Integer makes CInt throw an
            ' OverflowException.
            SetRowCount(rowsList, CInt(Val(txtNum.Text)))
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Dim isChoice As Boolean = dplQuestionType.SelectedValue = "radioList" OrElse dplQuestionType.SelectedValue = "checklist"
            ' Only choice types keep options, and rows whose title is empty or blank are dropped,
            ' so a text question is saved with an empty option list.
            Dim options As List(Of KeyValuePair(Of String, String)) = If(isChoice, EnteredRows(rowsList).Where(Function(row) row.Value.Trim() <> "").ToList(), New List(Of KeyValuePair(Of String, String)))
            ' A QuestionId of 0 comes from the add page; the other numbers go through Val, so
            ' non-numeric text is saved as 0.
            Call New Tordevik.DAL.SurveyBll().SaveQuestion(QuestionId, SurveyId, txtQuestionTitle.Text, dplQuestionType.SelectedValue, CInt(Val(txtShowOrder.Text)),
                rblIsEnable.SelectedValue = "0", CInt(Val(dplDirectory.SelectedValue)), CInt(Val(txtWidth.Text)), CInt(Val(txtHeight.Text)), options)
            Response.Redirect("surveyitemlist.aspx?surveyId=" & SurveyId)
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("surveyitemlist.aspx?surveyId=" & SurveyId)
        End Sub

    End Class

    ''' <summary>~/admin/Survey/surveyitemedit.aspx?questionId=M: the form of <see cref="surveyitemadd"/> on question M.</summary>
    Public Class surveyitemedit
        Inherits surveyitemadd
    End Class

End Namespace
