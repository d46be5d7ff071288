Namespace Tordevik.Config

    ''' <summary>
    ''' The site's settings (tordevik_Settings), a text value a key. The admin's Settings pages keep each
    ''' field under "page.ControlID" (e.g. "basesetting.txtMaxPictureSize", "registersetting.chkRequireCodeWhenLogin"),
    ''' the score types under "scoreN.ControlID" (N from 1 to 8).
    ''' </summary>
    Public Class Settings

        ''' <summary>The settings whose keys start with <paramref name="prefix"/>, by key.</summary>
        Public Function GetValues(ByVal prefix As String) As Dictionary(Of String, String)
            Return New Data.Database().CustomSql("SELECT SettingKey, SettingValue FROM tordevik_Settings WHERE SettingKey LIKE @Prefix") _
                .AddInputParameter("Prefix", prefix & "%").ToDataTable().Rows.Cast(Of DataRow)() _
                .ToDictionary(Function(row) CStr(row("SettingKey")), Function(row) CStr(row("SettingValue")), StringComparer.OrdinalIgnoreCase)
        End Function

        ''' <summary>The setting <paramref name="key"/>, or <paramref name="unset"/> when none was saved.</summary>
        Public Function GetValue(ByVal key As String, ByVal unset As String) As String
            Dim value As String = Nothing
            Return If(GetValues(key).TryGetValue(key, value), value, unset)
        End Function

        Public Sub Save(ByVal values As Dictionary(Of String, String))
            For Each setting As KeyValuePair(Of String, String) In values
                Call New Data.Database().CustomSql("UPDATE tordevik_Settings SET SettingValue = @SettingValue WHERE SettingKey = @SettingKey; " &
                    "INSERT INTO tordevik_Settings (SettingKey, SettingValue) SELECT @SettingKey, @SettingValue WHERE NOT EXISTS (SELECT 1 FROM tordevik_Settings WHERE SettingKey = @SettingKey)") _
                    .AddInputParameter("SettingKey", setting.Key).AddInputParameter("SettingValue", setting.Value).ExecuteNonQuery()
            Next
        End Sub

    End Class

End Namespace
