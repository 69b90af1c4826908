' Pairs one media record with its meeting and transcript, exposing the media through the IMedia
' and IMediaView members that IMediaTranscriptView requires. It stores a single file format and
' update time, so the per-file-type accessors give the same answer whichever type is asked for.
Namespace Model.Abstraction
Public Class MediaTranscriptView
    Implements IMediaTranscriptView

    Public Property ID As Long Implements IDataRow.ID, IMedia.ID

    Public ReadOnly Property TableType As M2Table Implements IDataRow.TableType
        Get
            Return M2Table.Media
        End Get
    End Property

    Public Property Created As Date Implements IDatedItem.Created
    Public Property Updated As Date Implements IDatedItem.Updated

    Public Property FileFormat As String Implements IMedia.FileFormat

    Public Property FileUpdated As Date Implements IMedia.FileUpdated
    ''' <summary>
    ''' The DataFileType argument is ignored; Media is the only supported type, so FileFormat
    ''' answers every request.
    ''' </summary>
    Public Function GetFileFormat(iDataFileType As DataFileType) As String Implements IMediaView.GetFileFormat
        Return FileFormat
    End Function

    Public Function GetFileUpdated(iDataFileType As DataFileType) As Date Implements IMediaView.GetFileUpdated
        Return FileUpdated
    End Function

    ''' <summary>
    ''' A new one-element array is built on each call.
    ''' </summary>
    Public Function SupportedDataFileTypes() As DataFileType() Implements IMitsView.SupportedDataFileTypes
        Return {DataFileType.Media}
    End Function

    Public Property Encoder As IMediaEncoder Implements IMedia.Encoder

    Public Property Status As MediaStatus Implements IMedia.Status

    Public Property URLInfo As MediaURLInfo Implements IMedia.URLInfo

    Public Property Meeting As MeetingLookup Implements IMediaTranscriptView.Meeting

    Public Property Transcript As ITranscript Implements IMediaTranscriptView.Transcript

End Class
End Namespace
