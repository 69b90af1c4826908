' Data-only IMediaEncoder implementation: every member is a plain auto-property except TableType,
' which is fixed. An instance can stand wherever an IMediaEncoder, IDataRow or INamedDataRow is
' expected.
Namespace Model.Abstraction
Public Class MediaEncoderRemoteControlView
    Implements IMediaEncoder

    ''' <summary>
    ''' One backing value answers both IMediaEncoder.ID and IDataRow.ID, so the two can never
    ''' differ.
    ''' </summary>
    Public Property ID As Long Implements IMediaEncoder.ID, IDataRow.ID
    Public Property Name As String Implements IMediaEncoder.Name, INamedDataRow.Name
    Public Property MediaStatus As MediaStatus Implements IMediaEncoder.MediaStatus

    Public Property Status As M2Common.MediaTraq.MediaEncoderStatusOld Implements IMediaEncoder.Status

    Public Property TranscriptUpdated As Date Implements IMediaEncoder.TranscriptUpdated

    Public Property MediaUpdated As Date Implements IMediaEncoder.MediaUpdated

    Public Property MostRecentRecordedMeeting As MeetingLookup Implements IMediaEncoder.MostRecentRecordedMeeting

    ''' <summary>
    ''' Private, so it is reachable only through IDataRow, where it always reports MediaEncoder.
    ''' </summary>
    Private ReadOnly Property TableType As M2Table Implements IDataRow.TableType
        Get
            Return M2Table.MediaEncoder
        End Get
    End Property

    Public Property NetworkInfo As EncoderNetworkInfo Implements IMediaEncoder.NetworkInfo

    Public Property IsG2Encoder As Boolean Implements IMediaEncoder.IsG2Encoder

End Class

End Namespace
