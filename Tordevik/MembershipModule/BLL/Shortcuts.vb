Namespace Tordevik.MembershipModule.BLL

    ''' <summary>The shortcuts (tordevik_Shortcuts) of the admin ("admin"), of the front ("user") and a user's own ("me", by Creator).</summary>
    Public Class Shortcuts

        Private Const Columns As String = "ShortcutId, ShortcutName, NavigateUrl, Target, ShowOrder, Description, ShortcutType, IsSystem, Creator, CreateDate"

        ''' <summary>The shortcuts of the type (a user's own: <paramref name="creator"/>'s) whose name holds <paramref name="search"/>, by order.</summary>
        Public Function GetShortcuts(ByVal shortcutType As String, ByVal creator As String, ByVal search As String) As DataTable
            Return New Data.Database().CustomSql("SELECT " & Columns & " FROM tordevik_Shortcuts WHERE ShortcutType = @ShortcutType AND (@ShortcutType <> 'me' OR Creator = @Creator) " &
                "AND ShortcutName LIKE @Search ORDER BY ShowOrder, ShortcutId").AddInputParameter("ShortcutType", shortcutType).AddInputParameter("Creator", creator) _
                .AddInputParameter("Search", "%" & search & "%").ToDataTable()
        End Function

        ''' <summary>The shortcut's row, Nothing if none.</summary>
        Public Function GetShortcut(ByVal shortcutId As Integer) As DataRow
            Return New Data.Database().CustomSql("SELECT " & Columns & " FROM tordevik_Shortcuts WHERE ShortcutId = @ShortcutId") _
                .AddInputParameter("ShortcutId", shortcutId).ToDataTable().Rows.Cast(Of DataRow)().FirstOrDefault()
        End Function

        ''' <summary>Saves the shortcut <paramref name="shortcutId"/>, or a new one of the type by <paramref name="creator"/> when it is 0.</summary>
        Public Sub SaveShortcut(ByVal shortcutId As Integer, ByVal shortcutType As String, ByVal creator As String, ByVal shortcutName As String, ByVal navigateUrl As String,
                                ByVal target As String, ByVal showOrder As Integer, ByVal description As String)
            Dim sql As String = If(shortcutId = 0,
                "INSERT INTO tordevik_Shortcuts (ShortcutName, NavigateUrl, Target, ShowOrder, Description, ShortcutType, Creator) VALUES (@ShortcutName, @NavigateUrl, @Target, @ShowOrder, @Description, @ShortcutType, @Creator)",
                "UPDATE tordevik_Shortcuts SET ShortcutName = @ShortcutName, NavigateUrl = @NavigateUrl, Target = @Target, ShowOrder = @ShowOrder, Description = @Description WHERE ShortcutId = @ShortcutId")
            Call New Data.Database().CustomSql(sql).AddInputParameter("ShortcutId", shortcutId).AddInputParameter("ShortcutType", shortcutType).AddInputParameter("Creator", creator) _
                .AddInputParameter("ShortcutName", shortcutName).AddInputParameter("NavigateUrl", navigateUrl).AddInputParameter("Target", target) _
                .AddInputParameter("ShowOrder", showOrder).AddInputParameter("Description", description).ExecuteNonQuery()
        End Sub

        Public Sub DeleteShortcut(ByVal shortcutId As Integer)
            Call New Data.Database().CustomSql("DELETE FROM tordevik_Shortcuts WHERE ShortcutId = @ShortcutId").AddInputParameter("ShortcutId", shortcutId).ExecuteNonQuery()
        End Sub

    End Class

End Namespace
