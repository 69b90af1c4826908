' Records in the dataset's History table that an agenda, minutes, template or media encoder row
' was deleted. Each overload chooses a readable name for its row and passes it to
' AddHistoryEntryEx.
Imports M2Common.Model.Logic

Public Module HistoryExtensions

    <System.Runtime.CompilerServices.Extension()>
    Public Sub AddDeleteHistoryEntry(oRow As DB_1_0.AgendaRow)
        ' The placeholders are filled from the row's meeting, for example "Council - Regular - Mar
        ' 4, 2024 7:00 PM".
        AddHistoryEntryEx(oRow, RecordType.Agenda, oRow.MeetingRow.GetMeetingDescription("{MeetingGroupName} - {MeetingTypeName} - {MeetingDate:MMM d, yyyy h:mm tt}", Nothing))
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Sub AddDeleteHistoryEntry(oRow As DB_1_0.MinutesRow)
        AddHistoryEntryEx(oRow, RecordType.Minutes, oRow.MeetingRowByMeetingMinutes.GetMeetingDescription("{MeetingGroupName} - {MeetingTypeName} - {MeetingDate:MMM d, yyyy h:mm tt}", Nothing))
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Sub AddDeleteHistoryEntry(oRow As DB_1_0.TemplateRow)
        AddHistoryEntryEx(oRow, RecordType.Template, oRow.TemplateName)
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Sub AddDeleteHistoryEntry(oRow As DB_1_0.MediaEncoderRow)
        AddHistoryEntryEx(oRow, RecordType.MediaEncoder, oRow.MediaEncoderName)
    End Sub

    Private Sub AddHistoryEntryEx(oRow As System.Data.DataRow, iType As RecordType, sName As String)
        ' The history row is made in the same dataset as the deleted row, through DS().
        Dim soHistory As DB_1_0.HistoryRow = oRow.DS().History.NewHistoryRow()
        ' For example, "Template Record Budget was deleted". The table name comes from the row's
        ' DataTable.
        soHistory.Comment = oRow.Table.TableName & " Record " & sName & " was deleted"
        soHistory.RecordTypeID = CUInt(iType)
        soHistory.SeverityID = 10UI
        ' Stamped with the current user and the current time, with severity 10.
        soHistory.CreatedUserID = Main.Master.CurrentUser.UserID
        soHistory.Created = Date.Now
        oRow.DS().History.AddHistoryRow(soHistory)
    End Sub

End Module
