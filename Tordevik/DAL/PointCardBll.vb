' Stores point card types and point cards and redeems a card for a user. Card types are listed,
' read, added, renamed and deleted by id; cards are filtered by number and three optional flags,
' then saved, locked and deleted. UseCard finds a card by number and password, checks in turn that
' it is unused, unlocked and not expired, and looks up the user. It then adds the card's points to
' the extended score named by its ScoreType and to Score in tordevik_Users, and last marks the
' card used with the user's name and the time. Single rows come back through FirstRow, so an
' unknown id gives Nothing.
Namespace Tordevik.DAL

    ''' <summary>Point card types (tordevik_PointCardType) and point cards (tordevik_PointCard), whose points go to a user's extended score.</summary>
    Public Class PointCardBll

        ''' <summary>The kinds of score a card's points go to: the user's extended scores (ExtScore1 to ExtScore8).</summary>
        Public Shared ReadOnly ScoreTypes As Integer() = {1, 2, 3, 4, 5, 6, 7, 8}

        Public Function GetCardTypes() As DataTable
            Return New Data.Database().CustomSql("SELECT * FROM tordevik_PointCardType ORDER BY CardTypeId").ToDataTable()
        End Function

        Public Function GetCardType(ByVal cardTypeId As Integer) As DataRow
            Return FirstRow(New Data.Database().CustomSql("SELECT * FROM tordevik_PointCardType WHERE CardTypeId = @CardTypeId").AddInputParameter("CardTypeId", cardTypeId))
        End Function

        ''' <summary>Adds a card type (<paramref name="cardTypeId"/> 0, made by <paramref name="creator"/>) or renames it.</summary>
        Public Sub SaveCardType(ByVal cardTypeId As Integer, ByVal name As String, ByVal comment As String, ByVal creator As String)
            ' Both statements get all four parameters, though the INSERT never uses CardTypeId and
            ' the UPDATE never uses Creator, so a type's creator is set only when it is added.
            Call New Data.Database().CustomSql(If(cardTypeId = 0, "INSERT INTO tordevik_PointCardType (CardTypeName, Comment, Creator) VALUES (@Name, @Comment, @Creator)",
                "UPDATE tordevik_PointCardType SET CardTypeName = @Name, Comment = @Comment WHERE CardTypeId = @CardTypeId")) _
                .AddInputParameter("Name", name).AddInputParameter("Comment", comment).AddInputParameter("Creator", creator).AddInputParameter("CardTypeId", cardTypeId).ExecuteNonQuery()
        End Sub

        Public Sub DeleteCardType(ByVal cardTypeId As Integer)
            Call New Data.Database().CustomSql("DELETE FROM tordevik_PointCardType WHERE CardTypeId = @CardTypeId").AddInputParameter("CardTypeId", cardTypeId).ExecuteNonQuery()
        End Sub

        ''' <summary>The cards whose number holds <paramref name="key"/>, locked or not, expired or not, used or not ("1", "0", or "" for either), with their type's name (CardTypeName).</summary>
        Public Function GetCards(ByVal key As String, ByVal isLock As String, ByVal isExpired As String, ByVal isUse As String) As DataTable
            ' The LEFT JOIN keeps cards whose type no longer exists; their CardTypeName is DBNull.
            ' An empty key becomes "%%", which matches every non-null card number.
            Dim sql As String = "SELECT c.*, t.CardTypeName FROM tordevik_PointCard c LEFT JOIN tordevik_PointCardType t ON t.CardTypeId = c.CardTypeId WHERE c.CardGuid LIKE @Key"
            ' A filter is added only when its argument is not empty, and any value other than "1"
            ' selects False.
            If isLock <> "" Then sql &= " AND c.IsLock = @IsLock"
            ' A card with no ExpireDate never counts as expired. One expiring exactly now counts
            ' as expired, which is the same test UseCard makes.
            If isExpired <> "" Then sql &= If(isExpired = "1", " AND c.ExpireDate <= @Now", " AND (c.ExpireDate IS NULL OR c.ExpireDate > @Now)")
            If isUse <> "" Then sql &= " AND c.IsUse = @IsUse"
            ' Every parameter is always supplied, even when the built text never refers to it. For
            ' example, isLock "0", isExpired "" and isUse "1" give "AND c.IsLock = @IsLock AND
            ' c.IsUse = @IsUse" with False and True.
            Return New Data.Database().CustomSql(sql & " ORDER BY c.CardId DESC").AddInputParameter("Key", "%" & key & "%").AddInputParameter("IsLock", isLock = "1") _
                .AddInputParameter("Now", DateTime.Now).AddInputParameter("IsUse", isUse = "1").ToDataTable()
        End Function

        Public Function GetCard(ByVal cardId As Integer) As DataRow
            Return FirstRow(New Data.Database().CustomSql("SELECT * FROM tordevik_PointCard WHERE CardId = @CardId").AddInputParameter("CardId", cardId))
        End Function

        ''' <summary>
        ''' The whole card number must match exactly, unlike the LIKE search in GetCards.
        ''' </summary>
        Public Function CardExists(ByVal cardGuid As String) As Boolean
            Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_PointCard WHERE CardGuid = @CardGuid").AddInputParameter("CardGuid", cardGuid).ToScalar()) > 0
        End Function

        ''' <summary>Adds a card (<paramref name="cardId"/> 0, numbered <paramref name="cardGuid"/>) or updates it.</summary>
        Public Sub SaveCard(ByVal cardId As Integer, ByVal cardGuid As String, ByVal password As String, ByVal cardTypeId As Integer, ByVal scoreType As Integer, ByVal money As Decimal, ByVal point As Integer, ByVal isLock As Boolean, ByVal expireDate As Object)
            ' The UPDATE never touches CardGuid, so a card keeps the number it was added with.
            ' expireDate is an Object, so it is passed as given and may be a date or a null value.
            Call New Data.Database().CustomSql(If(cardId = 0, "INSERT INTO tordevik_PointCard (CardGuid, CardPassword, CardTypeId, ScoreType, Money, Point, IsLock, ExpireDate) VALUES (@CardGuid, @Password, @CardTypeId, @ScoreType, @Money, @Point, @IsLock, @ExpireDate)",
                "UPDATE tordevik_PointCard SET CardPassword = @Password, CardTypeId = @CardTypeId, ScoreType = @ScoreType, Money = @Money, Point = @Point, IsLock = @IsLock, ExpireDate = @ExpireDate WHERE CardId = @CardId")) _
                .AddInputParameter("CardGuid", cardGuid).AddInputParameter("Password", password).AddInputParameter("CardTypeId", cardTypeId).AddInputParameter("ScoreType", scoreType) _
                .AddInputParameter("Money", money).AddInputParameter("Point", point).AddInputParameter("IsLock", isLock).AddInputParameter("ExpireDate", expireDate).AddInputParameter("CardId", cardId).ExecuteNonQuery()
        End Sub

        Public Sub DeleteCard(ByVal cardId As Integer)
            Call New Data.Database().CustomSql("DELETE FROM tordevik_PointCard WHERE CardId = @CardId").AddInputParameter("CardId", cardId).ExecuteNonQuery()
        End Sub

        Public Sub SetLock(ByVal cardId As Integer, ByVal isLock As Boolean)
            Call New Data.Database().CustomSql("UPDATE tordevik_PointCard SET IsLock = @IsLock WHERE CardId = @CardId").AddInputParameter("IsLock", isLock).AddInputParameter("CardId", cardId).ExecuteNonQuery()
        End Sub

        ''' <summary>
        ''' Uses the card numbered <paramref name="cardGuid"/> with <paramref name="password"/> for the user: its points go to the user's
        ''' extended score of the card's kind (logged with <paramref name="reason"/>) and to the score. Returns why it cannot be used, or Nothing once used.
        ''' </summary>
        Public Function UseCard(ByVal cardGuid As String, ByVal password As String, ByVal userName As String, ByVal reason As String) As String
            Dim db As New Data.Database()
            ' Number and password must match together, so an unknown number and a wrong password
            ' both return the same message.
            Dim table As DataTable = db.CustomSql("SELECT * FROM tordevik_PointCard WHERE CardGuid = @CardGuid AND CardPassword = @Password").AddInputParameter("CardGuid", cardGuid).AddInputParameter("Password", password).ToDataTable()
            If table.Rows.Count = 0 Then Return "卡号或密码不正确。"
            Dim card As DataRow = table.Rows(0)
            ' The checks run in this order, so a used card reports that it is used even when it is
            ' also locked or expired.
            If CBool(card("IsUse")) Then Return "此卡已经使用。"
            If CBool(card("IsLock")) Then Return "此卡已被锁定。"
            ' A DBNull ExpireDate means the card never expires.
            If Not IsDBNull(card("ExpireDate")) AndAlso CDate(card("ExpireDate")) <= DateTime.Now Then Return "此卡已经到期。"
            Dim user As MembershipModule.Entity.UserInfo = New MembershipModule.BLL.Users().GetUserInfo(userName)
            If user Is Nothing Then Return "用户名不存在。"
            ' The card's ScoreType, one of ScoreTypes, picks which extended score gets the points,
            ' and the reason is passed along with them.
            Call New MembershipModule.BLL.Users().ChangeScore(user.UserId, CInt(card("ScoreType")), CInt(card("Point")), reason, True)
            ' Score receives the same points in a separate statement from the extended score.
            db.CustomSql("UPDATE tordevik_Users SET Score = Score + @Point WHERE UserId = @UserId").AddInputParameter("Point", card("Point")).AddInputParameter("UserId", user.UserId).ExecuteNonQuery()
            ' The card is marked used only after both scores have been raised.
            db.CustomSql("UPDATE tordevik_PointCard SET IsUse = 1, UserName = @UserName, UseDate = @Now WHERE CardId = @CardId") _
                .AddInputParameter("UserName", userName).AddInputParameter("Now", DateTime.Now).AddInputParameter("CardId", card("CardId")).ExecuteNonQuery()
            ' Nothing means success; every failure returns a non-empty message instead.
            Return Nothing
        End Function

    End Class

End Namespace
