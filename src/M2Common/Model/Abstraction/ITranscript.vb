' Declares a transcript row that converts between real times and media positions and returns
' ITranscriptLine entries as sync points; most members take a flag that chooses original timing
' over current timing.
Namespace Model.Abstraction
Public Interface ITranscript
    Inherits IDataRow

    ReadOnly Property Updated() As DateTime
    ReadOnly Property MeetingOrEvent As TypedLookup

    Function GetPreviousSyncedPoint(dRealTime As Date, fUseOriginalTime As Boolean) As ITranscriptLine
    Function GetNextSyncedNonPausePoint(dRealTime As Date, fUseOriginalTime As Boolean) As ITranscriptLine
    ''' <summary>
    ''' The item's StartTime and MediaPosition are both settable, which lets an implementation write
    ''' its sync results back.
    ''' </summary>
    Sub SyncMediaPoint(oMinutesItem As IWithMediaPoint, fUseOriginalTime As Boolean)
    Function GetMediaPositionFromTime(dTime As DateTime, fUseOriginalTime As Boolean) As Decimal?
    Function GetMediaPositionFromTimeEx(ByVal dTime As DateTime, ByVal fUseOriginalTime As Boolean) As MediaPositionEstimate
    Function CalcStartTimeFromMediaPosition(iPosition As Decimal, fIsTrimmedVideo As Boolean) As Date
End Interface
End Namespace
