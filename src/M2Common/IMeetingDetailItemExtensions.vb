' Finds the agenda or minutes item row that refers to a given detail item inside one meeting.
' GetWhereClause picks the ID column that matches the item's type. GetItemFromMeeting looks in the
' meeting's first minutes row if there is one, otherwise in its first agenda row.
' GetOutlineNumFull uses that lookup to give the item's full outline number, or an empty string
' when no row is found.
Imports System.Runtime.CompilerServices
Imports M2Common.Model

Public Module IMeetingDetailItemExtensions

    <Extension()> Public Function GetItemFromMeeting(oItem As Model.Abstraction.IMeetingDetailItem, oMeeting As DB_1_0.MeetingRow) As AgendaOrMinutesItem
        If oMeeting Is Nothing OrElse oItem Is Nothing Then
            Return Nothing
        Else
            Dim soDetailItem As AgendaOrMinutesItem = Nothing
            Dim sWhereClause As String = oItem.GetWhereClause()
            ' When the meeting has any minutes, only the minutes are searched. If the item is
            ' missing from them, Nothing is returned without looking at the agenda.
            If oMeeting.GetMinutesRowsByMeetingMinutes.Count > 0 Then
                'Meeting Status: Minutes, Count: Items in Minutes
                Dim oMinutes As DB_1_0.MinutesRow = oMeeting.GetMinutesRowsByMeetingMinutes()(0)
                ' The filter looks like "MinutesID=5 AND ResolutionID=12". Only current rows are
                ' searched, so rows deleted but not yet saved are skipped.
                Dim oMinutesItem As DB_1_0.MinutesItemRow = oMeeting.DS.MinutesItem.FindTableRow(Of DB_1_0.MinutesItemRow)("MinutesID=" & oMinutes.MinutesID & " AND " & sWhereClause, "", System.Data.DataViewRowState.CurrentRows)
                If oMinutesItem IsNot Nothing Then
                    soDetailItem = New AgendaOrMinutesItem(oMinutesItem, oMeeting.DS)
                End If
            ElseIf oMeeting.GetAgendaRows.Count > 0 Then
                Dim oAgenda As DB_1_0.AgendaRow = oMeeting.GetAgendaRows(0)
                Dim oAgendaItem As DB_1_0.AgendaItemRow = oMeeting.DS.AgendaItem.FindTableRow(Of DB_1_0.AgendaItemRow)("AgendaID=" & oAgenda.AgendaID & " AND " & sWhereClause, "", System.Data.DataViewRowState.CurrentRows)
                If oAgendaItem IsNot Nothing Then
                    soDetailItem = New AgendaOrMinutesItem(oAgendaItem, oMeeting.DS)
                End If
            End If
            Return soDetailItem
        End If
    End Function

    <Extension()> Function GetOutlineNumFull(oDetailItem As Model.Abstraction.IMeetingDetailItem, oMeeting As DB_1_0.MeetingRow) As String
        Dim oDetailItemLoaded As AgendaOrMinutesItem = oDetailItem.GetItemFromMeeting(oMeeting)
        If oDetailItemLoaded Is Nothing Then
            Return String.Empty
        Else
            Return oDetailItemLoaded.OutlineNumFull()
        End If
    End Function

    ''' <summary>
    ''' Maps the item type to its foreign key column, for example Resolution with ID 12 gives
    ''' "ResolutionID=12". Any other item type throws.
    ''' </summary>
    <Extension()> Private Function GetWhereClause(oItem As Model.Abstraction.IMeetingDetailItem) As String

        Select Case oItem.ItemType
            Case MinutesItemType.Attachment
                Return "AttachmentID=" & oItem.ID
            Case MinutesItemType.Communication
                Return "CommunicationID=" & oItem.ID
            Case MinutesItemType.MinutesAcceptance
                Return "MinutesAcceptanceID=" & oItem.ID
            Case MinutesItemType.PublicHearing
                Return "PublicHearingID=" & oItem.ID
            Case MinutesItemType.Resolution
                Return "ResolutionID=" & oItem.ID
            Case MinutesItemType.SpeakerSignup
                Return "SpeakerSignupID=" & oItem.ID
            Case Else
                Throw New Exception(oItem.ItemType.ToString & " is not a valid minutes item type: ")
        End Select

    End Function
End Module
