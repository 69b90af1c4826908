' Extension methods that read encoder state and turn encoder rows into views for remote control.
' IsRecording classifies an encoder's status. ToRemoteControlView builds a view from the row and
' its most recent recorded media and meeting, showing the media time only when that meeting is the
' one asked about. GetEncoderNetworkInfo reads four broadcast columns by name into a network info
' object.
Imports M2Common.Model.Abstraction
Imports M2Common.MediaTraq
Imports DB_1_0
Namespace Model.Logic
Public Module MediaEncoderExtensions

    <System.Runtime.CompilerServices.Extension()>
    Public Function IsRecording(encoder As IMediaEncoder) As Boolean
        ' Starting, Paused, Pausing, Stopping and Live24x7 count as recording along with Recording
        ' itself, so an encoder that is mid-transition or paused still reports True.
        Select Case encoder.Status
            Case MediaEncoderStatusOld.Recording, MediaEncoderStatusOld.Starting, MediaEncoderStatusOld.Paused, MediaEncoderStatusOld.Pausing, _
                MediaEncoderStatusOld.Stopping, MediaEncoderStatusOld.Live24x7
                Return True
            Case Else
                Return False
        End Select
    End Function



    <System.Runtime.CompilerServices.Extension()>
    Public Function ToRemoteControlView(encoderRow As MediaEncoderRow, MeetingID As Integer) As MediaEncoderRemoteControlView
        ' A missing row yields Nothing rather than an empty view, so callers must check the
        ' result.
        If encoderRow Is Nothing Then
            Return Nothing
        End If
        Dim oView As New MediaEncoderRemoteControlView()
        oView.ID = encoderRow.MediaEncoderID
        oView.IsG2Encoder = encoderRow.IsG2Encoder
        Dim oMostRecentMedia = encoderRow.MostRecentRecordedMedia
        ' With no recorded media, the encoder is shown as Stopped and no meeting is attached.
        If oMostRecentMedia Is Nothing Then
            oView.MediaStatus = MediaStatus.Stopped
            oView.MostRecentRecordedMeeting = Nothing
        Else
            oView.MediaStatus = oMostRecentMedia.MediaStatusID
            oView.MostRecentRecordedMeeting = encoderRow.MostRecentRecordedMeeting
            ' IDOrDefaultInt(0) supplies the meeting ID that is compared. For example, with
            ' MeetingID 42 and a most recent meeting of 42, MediaUpdated is filled; with a most
            ' recent meeting of 17, it keeps its default.
            If oView.MostRecentRecordedMeeting.IDOrDefaultInt(0) = MeetingID Then
                oView.MediaUpdated = oMostRecentMedia.Updated 'only show media updated time for this meeting
            End If
        End If
        oView.Name = encoderRow.Name
        oView.Status = encoderRow.Status
        ' The transcript time is always cleared here and is not taken from the row.
        oView.TranscriptUpdated = Nothing
        oView.NetworkInfo = encoderRow.NetworkInfo
        Return oView
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Public Function GetEncoderNetworkInfo(encoderRow As MediaEncoderRow) As EncoderNetworkInfo
        ' Each column is read through FieldValueSafe with Nothing as the fallback, which for the
        ' Integer port means 0.
        Return New EncoderNetworkInfo() With {
            .BroadcastPort = encoderRow.FieldValueSafe(Of Integer)("BroadcastPort", Nothing),
            .NetworkName = encoderRow.FieldValueSafe(Of String)("NetworkName", Nothing),
            .PublicIP = encoderRow.FieldValueSafe(Of String)("PublicIP", Nothing),
            .BroadcastURL = encoderRow.FieldValueSafe(Of String)("BroadcastURL", Nothing)
        }
    End Function
End Module
End Namespace
