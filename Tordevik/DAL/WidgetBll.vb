Namespace Tordevik.DAL

    ''' <summary>The settings of the desktop widgets that have them (tordevik_Widgets, a row a widget folder): title, display (1 maximized, 2 minimized) and the number of items shown.</summary>
    Public Class WidgetBll

        ''' <summary>The settings of the widget (Title, DisplayMode, ShowCount), or Nothing when it has none.</summary>
        Public Function GetWidget(ByVal widgetName As String) As DataRow
            Return FirstRow(New Data.Database().CustomSql("SELECT Title, DisplayMode, ShowCount FROM tordevik_Widgets WHERE WidgetName = @WidgetName") _
                .AddInputParameter("WidgetName", widgetName))
        End Function

        Public Sub Update(ByVal widgetName As String, ByVal title As String, ByVal displayMode As Integer, ByVal showCount As Integer)
            Call New Data.Database().CustomSql("UPDATE tordevik_Widgets SET Title = @Title, DisplayMode = @DisplayMode, ShowCount = @ShowCount WHERE WidgetName = @WidgetName") _
                .AddInputParameter("Title", title).AddInputParameter("DisplayMode", displayMode).AddInputParameter("ShowCount", showCount) _
                .AddInputParameter("WidgetName", widgetName).ExecuteNonQuery()
        End Sub

    End Class

End Namespace
