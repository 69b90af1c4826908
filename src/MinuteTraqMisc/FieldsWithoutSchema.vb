Imports System.Runtime.CompilerServices
Imports System.Data.SqlTypes
Imports M2Common

''' <summary>2017-01-16; encapsulates the work of retrieving and storing
''' needed fields that are not yet defined in the corresponding schema.
''' </summary>
Public Module FieldsWithoutSchema

#Region "MeetingCancelNotice"

    <Extension>
    Public Function GetMeetingCancelNotice(meeting As M2Common.DB_1_0.MeetingRow) As String
        ' Reads return Nothing when no value is present.
        Return meeting.FieldValueSafeNoSchema("MeetingCancelNotice", CStr(Nothing))
    End Function

    <Extension>
    Public Sub SetMeetingCancelNotice(meeting As M2Common.DB_1_0.MeetingRow, ByVal text As String)
        meeting.SetFieldNoSchema("MeetingCancelNotice", text)
    End Sub

#End Region

#Region "TimestampStart"

    ''' <summary>
    ''' See method description for SetTimestampStart
    ''' </summary>
    ''' <param name="meeting"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension>
    Public Function GetTimestampStart(meeting As M2Common.DB_1_0.MeetingRow) As Date
        ' When unset this returns SqlDateTime.MinValue, not Date.MinValue, so callers must compare
        ' against that value.
        Return meeting.FieldValueSafeNoSchema("TimestampStart", CType(SqlDateTime.MinValue, Date))
    End Function

    ''' <summary>
    ''' 2018-09-06 -- I am experimenting with making TimestampStart be the ONLY
    ''' timestamp on the meeting. The intent is to make meeting times (much)
    ''' more timezone-neutral. On the server we should just NOT set these times
    ''' based on client times, but in the database UTC should be stored, and in
    ''' the client model "relative" times should be tracked. This means that
    ''' database rows and client model rows will vary.
    ''' </summary>
    ''' <param name="meeting"></param>
    ''' <param name="dt"></param>
    ''' <remarks></remarks>
    <Extension>
    Public Sub SetTimestampStart(meeting As M2Common.DB_1_0.MeetingRow, ByVal dt As Date)
        meeting.SetFieldNoSchema("TimestampStart", dt)
    End Sub


    <Extension>
    Public Function GetTimestampStartDelta(meeting As M2Common.DB_1_0.MeetingRow) As Integer
        ' 0 is returned when no delta is stored.
        Return meeting.FieldValueSafeNoSchema("TimestampStartDelta", 0)
    End Function

    <Extension>
    Public Sub SetTimestampStartDelta(meeting As M2Common.DB_1_0.MeetingRow, ByVal delta As Integer)
        meeting.SetFieldNoSchema("TimestampStartDelta", delta)
    End Sub

#End Region

#Region "SpeakerSignupPolicy"

    <Extension>
    Public Function GetSpeakerSignupPolicy(ByVal minutesItem As M2Common.DB_1_0.MinutesItemRow) As Enums.SpeakerSignupPolicy?
        ' The value is read as Byte?, so policy values are expected to fit from 0 to 255.
        Dim byteValue As Byte? = minutesItem.FieldValueSafeNoSchema("SpeakerSignupPolicyID", CType(Nothing, Byte?))
        If byteValue.HasValue = False Then
            Return Nothing
        End If
        ' CType to an enum accepts any byte, including values that are not defined members.
        Return CType(byteValue.Value, Enums.SpeakerSignupPolicy)
    End Function

    <Extension>
    Public Sub SetSpeakerSignupPolicy(ByVal minutesItem As M2Common.DB_1_0.MinutesItemRow, ByVal value As Enums.SpeakerSignupPolicy?)
        If value.HasValue Then
            ' The enum is written as a Byte, the type the getters read back.
            minutesItem.SetFieldNoSchema("SpeakerSignupPolicyID", CByte(value.Value))
            Return
        End If
        ' Nothing is written as DBNull rather than skipped, so an earlier policy is cleared.
        minutesItem.SetFieldNoSchema("SpeakerSignupPolicyID", CObj(DBNull.Value))
    End Sub

    <Extension>
    Public Function GetIsSpeakerSignupDefault(ByVal minutesItem As M2Common.DB_1_0.MinutesItemRow) As Boolean
        ' False is returned when the field is absent.
        Return minutesItem.FieldValueSafeNoSchema("IsSpeakerSignupDefault", False)
    End Function

    <Extension>
    Public Sub SetIsSpeakerSignupDefault(ByVal minutesItem As M2Common.DB_1_0.MinutesItemRow, ByVal value As Boolean)
        minutesItem.SetFieldNoSchema("IsSpeakerSignupDefault", value)
    End Sub

    <Extension>
    Public Function GetSpeakerSignupPolicy(ByVal AgendaItem As M2Common.DB_1_0.AgendaItemRow) As Enums.SpeakerSignupPolicy?
        Dim byteValue As Byte? = AgendaItem.FieldValueSafeNoSchema("SpeakerSignupPolicyID", CType(Nothing, Byte?))
        If byteValue.HasValue = False Then
            Return Nothing
        End If
        ' Same rules as the MinutesItemRow overload: the value is read as a Byte, and CType does
        ' not check that it is a defined member.
        Return CType(byteValue.Value, Enums.SpeakerSignupPolicy)
    End Function

    <Extension>
    Public Sub SetSpeakerSignupPolicy(ByVal AgendaItem As M2Common.DB_1_0.AgendaItemRow, ByVal value As Enums.SpeakerSignupPolicy?)
        If value.HasValue Then
            AgendaItem.SetFieldNoSchema("SpeakerSignupPolicyID", CByte(value.Value))
            Return
        End If
        ' Nothing clears an earlier policy by writing DBNull.
        AgendaItem.SetFieldNoSchema("SpeakerSignupPolicyID", CObj(DBNull.Value))
    End Sub

    <Extension>
    Public Function GetIsSpeakerSignupDefault(ByVal AgendaItem As M2Common.DB_1_0.AgendaItemRow) As Boolean
        Return AgendaItem.FieldValueSafeNoSchema("IsSpeakerSignupDefault", False)
    End Function

    <Extension>
    Public Sub SetIsSpeakerSignupDefault(ByVal AgendaItem As M2Common.DB_1_0.AgendaItemRow, ByVal value As Boolean)
        AgendaItem.SetFieldNoSchema("IsSpeakerSignupDefault", value)
    End Sub

#End Region

#Region "CountMembers"

    ''' <summary>
    ''' Specifies how many members of the parent organization the vote pass value uses. 
    ''' </summary>
    ''' <param name="votePassBasis"></param>
    ''' <param name="value"></param>
    <Extension>
    Public Sub SetCountMembers(votePassBasis As M2Common.DB_1_0.VotePassBasisRow, ByVal value As Byte)
        ' Only a setter exists here, so the value is stored as a Byte.
        votePassBasis.SetFieldNoSchema("CountMembers", value)
    End Sub

#End Region

End Module
