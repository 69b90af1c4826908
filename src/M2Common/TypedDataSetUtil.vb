''' <summary>
''' Maps a data file type to the column names of its typed data set through the ByRef outputs. The
''' four file columns are FileFormat, FileData, FileUpdated and FileSize plus a suffix. The suffix
''' is Public, Staff, Board, Discussion or Comments for the listed types and empty otherwise, so
''' MinutesStaff gives FileFormatStaff while ResolutionBody gives plain FileFormat. The ID column
''' defaults to the type name plus "ID", but agenda, minutes, media event and resolution types use
''' their parent's key instead, so PublicMinutes gives MinutesID.
''' </summary>
Public Module TypedDataSetUtil

    Public Sub DataFileFieldNames(ByVal FileType As DataFileType, Optional ByRef IDField As String = Nothing, Optional ByRef FileFormatField As String = Nothing, Optional ByRef FileDataField As String = Nothing, Optional ByRef FileUpdatedField As String = Nothing, Optional ByRef FileSizeField As String = Nothing)
        Dim sSuffix As String = String.Empty
        Select Case FileType
            Case DataFileType.PublicAgenda : sSuffix = "Public"
            Case DataFileType.PublicMinutes : sSuffix = "Public"
            Case DataFileType.AgendaStaff : sSuffix = "Staff"
            Case DataFileType.AgendaBoard : sSuffix = "Board"
            Case DataFileType.MinutesStaff : sSuffix = "Staff"
            Case DataFileType.MinutesBoard : sSuffix = "Board"
            Case DataFileType.ResolutionDiscussion : sSuffix = "Discussion"
            Case DataFileType.ResolutionComments : sSuffix = "Comments"

        End Select
        FileFormatField = "FileFormat" & sSuffix
        FileDataField = "FileData" & sSuffix
        FileUpdatedField = "FileUpdated" & sSuffix
        FileSizeField = "FileSize" & sSuffix

        IDField = FileType.ToString & "ID"
        Select Case FileType
            Case DataFileType.AgendaStaff, DataFileType.AgendaBoard, DataFileType.PublicAgenda : IDField = "AgendaID"
            Case DataFileType.PublicMinutes, DataFileType.MinutesBoard, DataFileType.MinutesStaff : IDField = "MinutesID"
            Case DataFileType.MediaEventDoc : IDField = "MediaEventID"
            Case DataFileType.ResolutionBody : IDField = "ResolutionID"
            Case DataFileType.ResolutionDiscussion : IDField = "ResolutionID"
            Case DataFileType.ResolutionComments : IDField = "ResolutionID"
        End Select


    End Sub

End Module
