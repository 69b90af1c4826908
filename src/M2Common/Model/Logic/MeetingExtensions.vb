' Extension methods that project a meeting row into lookup, detail, summary, outline and list
' models. The outline and list views both start from ToDetailModel. They then search the row's own
' dataset for the meeting's agenda, minutes and media, and attach full or summary views of
' whichever are found. GetMeetingDescription passes the formatting to the row's Util.
' AcceptedMeetingDate follows a minutes row to the meeting that accepted it.
Imports M2Common.Model.Abstraction
Imports DB_1_0
Namespace Model.Logic
Public Module MeetingExtensions

    <System.Runtime.CompilerServices.Extension()>
    Public Function ToTypedLookup(oRow As MeetingRow) As TypedLookup
        Return New TypedLookup With {
            .ID = oRow.MeetingID,
            .Type = M2Table.Meeting
        }
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function ToDetailModel(ByVal oRow As MeetingRow) As MeetingDetail
        ' Department and meeting type come from the related rows through ToLookup, so the model
        ' holds small lookups rather than whole rows.
        Return New M2Common.Model.Abstraction.MeetingDetail With {
            .ID = oRow.MeetingID,
            .Date = oRow.MeetingDate,
            .Department = oRow.DepartmentRow.ToLookup(Of DepartmentLookup)(),
            .Status = oRow.MeetingStatusID,
            .Type = oRow.MeetingTypeRow.ToLookup(Of MeetingTypeLookup)()
        }
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Public Function ToSummaryView(ByVal oRow As MeetingRow) As M2Common.Model.Abstraction.MeetingSummaryView
        Return New M2Common.Model.Abstraction.MeetingSummaryView With {.MeetingID = oRow.MeetingID, .Date = oRow.MeetingDate}
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Public Function ToOutlineView(ByVal oRow As MeetingRow) As M2Common.Model.Abstraction.MeetingOutlineView
        Dim oView As New M2Common.Model.Abstraction.MeetingOutlineView()
        oView.Meeting = oRow.ToDetailModel
        ' Each related table is filtered by "MeetingID=" plus this meeting's ID, within the same
        ' dataset as the row.
        Dim oAgenda = oRow.DS.Agenda.FindTableRow(Of AgendaRow)("MeetingID=" & oRow.MeetingID)
        Dim oMinutes = oRow.DS.Minutes.FindTableRow(Of MinutesRow)("MeetingID=" & oRow.MeetingID)
        Dim oMedia = oRow.DS.Media.FindTableRow(Of MediaRow)("MeetingID=" & oRow.MeetingID)
        ' Agenda, minutes and media are each optional. A missing one leaves that property of the
        ' view unset.
        If oAgenda IsNot Nothing Then
            oView.Agenda = oAgenda.ToFullView()
        End If
        If oMinutes IsNot Nothing Then
            oView.Minutes = oMinutes.ToFullView()
        End If
        If oMedia IsNot Nothing Then
            oView.Media = oMedia.ToOutlineView()
        End If
        Return oView
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function ToListView(ByVal oRow As MeetingRow) As M2Common.Model.Abstraction.MeetingListView
        Dim oView As New M2Common.Model.Abstraction.MeetingListView()
        oView.Meeting = oRow.ToDetailModel
        ' Same search as ToOutlineView, but the related rows become list and summary views instead
        ' of full ones.
        Dim oAgenda = oRow.DS.Agenda.FindTableRow(Of AgendaRow)("MeetingID=" & oRow.MeetingID)
        Dim oMinutes = oRow.DS.Minutes.FindTableRow(Of MinutesRow)("MeetingID=" & oRow.MeetingID)
        Dim oMedia = oRow.DS.Media.FindTableRow(Of MediaRow)("MeetingID=" & oRow.MeetingID)
        If oAgenda IsNot Nothing Then
            oView.Agenda = oAgenda.ToListSummaryView()
        End If
        If oMinutes IsNot Nothing Then
            oView.Minutes = oMinutes.ToListSummaryView()
        End If
        If oMedia IsNot Nothing Then
            oView.Media = oMedia.ToSummaryView()
        End If
        Return oView
    End Function

    ''' <summary>
    ''' In the default format, the braced placeholders name meeting fields, and the date part
    ''' carries a .NET-style format string. TimeZone defaults to Nothing.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function GetMeetingDescription(ByVal oMeeting As MeetingRow, Optional ByVal Format As String = "{MeetingGroupName} - {MeetingTypeName} - {MeetingDate:MMM d, yyyy h:mm tt}", Optional ByVal TimeZone As CSTimeZone.Win32TimeZone = Nothing) As String
        Return oMeeting.Util.GetMeetingDescription(oMeeting.MeetingID, Format, TimeZone)
    End Function


    <System.Runtime.CompilerServices.Extension()>
    Public Function AcceptedMeetingDate(oMinutes As MinutesRow) As Date?
        ' A null AcceptMeetingID, or one with no matching meeting row, gives Nothing instead of a
        ' date.
        If oMinutes.IsAcceptMeetingIDNull Then
            Return Nothing
        End If
        Dim oAcceptMeeting = oMinutes.MeetingRowByMeetingMinutes_Accept
        If oAcceptMeeting Is Nothing Then
            Return Nothing
        End If
        Return oAcceptMeeting.MeetingDate
    End Function
End Module
End Namespace
