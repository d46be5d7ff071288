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
            For Each scoreType As Integer In DAL.PointCardBll.ScoreTypes
                Dim points As String = Nothing
                If values.TryGetValue("score" & scoreType & "." & field, points) AndAlso CInt(Val(points)) <> 0 Then ChangeScore(userId, scoreType, CInt(Val(points)), reason, True)
            Next
        End Sub

        ''' <summary>The user's points of the score type (0 the score, 1 to 8 the extended scores).</summary>
        Public Function GetScore(ByVal userId As Integer, ByVal scoreType As Integer) As Integer
            Return CInt(GetUserRow(userId)(ScoreColumn(scoreType)))
        End Function

        ''' <summary>
        ''' The user's read of article <paramref name="newsId"/> (<paramref name="title"/>, named in the score log) that costs <paramref name="points"/>
        ''' of the score type: charged at the first read and, by <paramref name="repeatMode"/> (-1 never, 0 once <paramref name="hours"/> hours have
        ''' passed since the last charge, 1 once <paramref name="times"/> reads have, 2 both, 3 either), again; a read not charged is counted. The last
        ''' charge and the reads since it are kept in tordevik_ReadCharges. False, nothing taken, when the user has fewer points than a due charge.
        ''' </summary>
        Public Function ChargeReading(ByVal userId As Integer, ByVal newsId As Integer, ByVal title As String, ByVal scoreType As Integer, ByVal points As Integer,
                                      ByVal repeatMode As Integer, ByVal hours As Integer, ByVal times As Integer) As Boolean
            Dim db As New Data.Database()
            Dim last As DataRow = DAL.FirstRow(db.CustomSql("SELECT ChargeDate, ReadTimes FROM tordevik_ReadCharges WHERE UserId = @UserId AND NewsId = @NewsId") _
                .AddInputParameter("UserId", userId).AddInputParameter("NewsId", newsId))
            If last IsNot Nothing Then
                Dim hoursPast As Boolean = CDate(last("ChargeDate")).AddHours(hours) <= Date.Now, timesPast As Boolean = CInt(last("ReadTimes")) >= times
                If repeatMode < 0 OrElse Not {hoursPast, timesPast, hoursPast AndAlso timesPast, hoursPast OrElse timesPast}(repeatMode) Then
                    db.CustomSql("UPDATE tordevik_ReadCharges SET ReadTimes = ReadTimes + 1 WHERE UserId = @UserId AND NewsId = @NewsId") _
                        .AddInputParameter("UserId", userId).AddInputParameter("NewsId", newsId).ExecuteNonQuery()
                    Return True
                End If
            End If
            If GetScore(userId, scoreType) < points Then Return False
            ChangeScore(userId, scoreType, -points, "阅读文章：" & title, True)
            db.CustomSql(If(last Is Nothing, "INSERT INTO tordevik_ReadCharges (UserId, NewsId, ChargeDate, ReadTimes) VALUES (@UserId, @NewsId, GETDATE(), 0)",
                "UPDATE tordevik_ReadCharges SET ChargeDate = GETDATE(), ReadTimes = 0 WHERE UserId = @UserId AND NewsId = @NewsId")) _
                .AddInputParameter("UserId", userId).AddInputParameter("NewsId", newsId).ExecuteNonQuery()
            Return True
        End Function

    End Class

End Namespace
