Namespace Tordevik.MembershipModule.BLL

    Partial Public Class Users

        ''' <summary>The T-SQL expression of a total-score formula written with {@ExtScore1} to {@ExtScore8}, numbers,
        ''' + - * / and brackets; Nothing when the formula holds anything else.</summary>
        Public Shared Function ScoreExpression(ByVal formula As String) As String
            Dim expression As String = Text.RegularExpressions.Regex.Replace(formula, "\{@ExtScore([1-8])\}", "ExtScore$1")
            Return If(Text.RegularExpressions.Regex.IsMatch(Text.RegularExpressions.Regex.Replace(expression, "ExtScore[1-8]", "0"), "^[\d\s+\-*/().]+$"), expression, Nothing)
        End Function

        ''' <summary>Works every user's total score out anew from the expression (see <see cref="ScoreExpression"/>).</summary>
        Public Sub UpdateScores(ByVal expression As String)
            Call New Data.Database().CustomSql("UPDATE tordevik_Users SET Score = " & expression).ExecuteNonQuery()
        End Sub

        ''' <summary>Gives the user each score type's points of the setting <paramref name="field"/> (scoreN.txtStart for a new user, scoreN.txtComment for a comment) and logs them with the reason.</summary>
        Public Sub AddScores(ByVal userId As Integer, ByVal field As String, ByVal reason As String)
            Dim values As Dictionary(Of String, String) = New Config.Settings().GetValues("score")
            For scoreType As Integer = 1 To 8
                Dim points As String = Nothing
                If values.TryGetValue("score" & scoreType & "." & field, points) AndAlso CInt(Val(points)) <> 0 Then ChangeScore(userId, scoreType, CInt(Val(points)), reason, True)
            Next
        End Sub

    End Class

End Namespace
