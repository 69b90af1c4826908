Imports Infragistics.Win.UltraWinToolbars

Namespace MTCUtil

Partial Module InfragisticsUtil

    ''' <summary>The toolbar manager's tool with the key, of whatever kind; Nothing when the manager has none.</summary>
    Public Function GetTool(ByVal tb As UltraToolbarsManager, ByVal Key As String) As ToolBase
        If tb Is Nothing OrElse tb.Tools.IndexOf(Key) < 0 Then Return Nothing
        Return tb.Tools.Item(Key)
    End Function

End Module

End Namespace
