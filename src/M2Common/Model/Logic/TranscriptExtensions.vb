' Builds transcript detail models from transcript rows and their line rows. The transcript
' overload maps every line through the line overload. It resolves the meeting, the media event and
' the updating user into lookups, and uses empty lookups when a related row is missing.
Imports DB_1_0
Imports M2Common.Model.Abstraction

Namespace Model.Logic
Public Module TranscriptExtensions
    <System.Runtime.CompilerServices.Extension>
    Public Function ToDetailModel(transcriptRow As TranscriptRow) As Abstraction.TranscriptDetail
        ' A missing transcript gives Nothing, unlike the related rows below, which fall back to
        ' empty lookups.
        If transcriptRow Is Nothing Then
            Return Nothing
        End If

        Return New Abstraction.TranscriptDetail With {
            .ID = transcriptRow.TranscriptID,
            .IsViewable = transcriptRow.IsViewable,
            .Lines = transcriptRow.GetTranscriptLineRows().Select(Function(row) ToDetailModel(row)).ToArray(),
            .Meeting = If(transcriptRow.MeetingRow IsNot Nothing, transcriptRow.MeetingRow.ToLookup(Of MeetingLookup)(), New MeetingLookup),
            .MediaEvent = If(transcriptRow.MediaEventRow IsNot Nothing, transcriptRow.MediaEventRow.ToLookup(Of MediaEventLookup)(), New MediaEventLookup),
            .Published = If(transcriptRow.IsPublishedNull, New Date?(), transcriptRow.Published),
            .Updated = transcriptRow.Updated,
            .UpdatedUser = transcriptRow.DS.UserAccount.FindByUserID(transcriptRow.UpdatedUserID).ToLookup(Of UserLookup)()
        }
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Public Function ToDetailModel(transcriptLineRow As TranscriptLineRow) As TranscriptLineDetail
        Return New TranscriptLineDetail With {
            .ID = transcriptLineRow.TranscriptLineID,
            .MediaPosition = transcriptLineRow.MediaPosition,
            .OriginalMediaPosition = If(transcriptLineRow.IsOriginalMediaPositionNull, transcriptLineRow.MediaPosition, transcriptLineRow.OriginalMediaPosition),
            .Text = transcriptLineRow.Text,
            .Time = transcriptLineRow.FieldValueSafe(Of Date)("Time", Date.MinValue),
            .Transcript = transcriptLineRow.TranscriptRow.ToLookup(Of TranscriptLookup)(),
            .TranscriptlineType = transcriptLineRow.TranscriptLineTypeID
        }
    End Function
End Module
End Namespace
