' Returns the UserAgent row with exactly this text. If there is none, it adds a new row to the
' table and returns it.
Imports System.Runtime.CompilerServices

Public Module UserConnectionExtensions

    <Extension()>
    Function GetOrCreateUserAgentRow(oUserAgentTable As DB_1_0.UserAgentDataTable, sUserAgent As String) As DB_1_0.UserAgentRow
        ' The value is quoted before it goes into the filter, since user agent strings contain
        ' spaces and punctuation.
        Dim oRow As DB_1_0.UserAgentRow = oUserAgentTable.FindTableRow(Of DB_1_0.UserAgentRow)("UserAgent=" & Util.Quote(sUserAgent), "", System.Data.DataViewRowState.CurrentRows)
        If oRow Is Nothing Then
            oRow = oUserAgentTable.NewUserAgentRow()
            oRow.UserAgent = sUserAgent
            oUserAgentTable.AddUserAgentRow(oRow)
        End If
        Return oRow
    End Function

End Module
