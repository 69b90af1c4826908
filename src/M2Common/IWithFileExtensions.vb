' Resolves the stored files of rows that implement IWithFile. GetFilePath asks Main.Master for the
' local path built from the row's ID and the format recorded for the file type. GetFile and
' GetFiles wrap a type that has a recorded format into a DataFile carrying its web download URL
' and update time. A type with an empty format counts as having no file.
Imports M2Common.Model.Abstraction

Public Module IWithFileExtensions
    <System.Runtime.CompilerServices.Extension()>
    Function GetFilePath(oRow As IWithFile, iDataFileType As DataFileType, Optional fCheckForNoExtension As Boolean = False) As String
        If oRow Is Nothing Then
            Return String.Empty
        Else
            Dim sPath As String = Main.Master.GetLocalPath(iDataFileType, oRow.ID, oRow.GetFileFormat(iDataFileType))
            ' When asked, a path missing on disk is retried without its extension by cutting at
            ' the last dot, so C:\data\12.pdf becomes C:\data\12, which is returned whether or not
            ' that file exists.
            If fCheckForNoExtension Then
                If Not System.IO.File.Exists(sPath) Then
                    If sPath.Contains(".") Then
                        sPath = sPath.Substring(0, sPath.LastIndexOf("."))
                    End If
                End If
            End If
            Return sPath
        End If
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Function GetFiles(oRow As IWithFile) As IEnumerable(Of DataFile)
        Dim oFiles As New List(Of DataFile)
        ' Unlike GetFilePath, this expects a non-null row, and only types with a non-empty format
        ' yield an entry.
        For Each eType As DataFileType In oRow.SupportedDataFileTypes
            Dim sFileFormat As String = oRow.GetFileFormat(eType)
            If Not Util.Empty(sFileFormat) Then
                Dim sURL As String = Main.Master.GetWebURL(eType, oRow.ID, False)
                oFiles.Add(New DataFile With {.ID = oRow.ID, .FileType = eType, .FileUpdated = oRow.GetFileUpdated(eType), .DownloadURL = sURL, .FileFormat = sFileFormat})
            End If
        Next
        Return oFiles
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Function GetFile(oRow As IWithFile, iType As DataFileType) As DataFile
        Dim sFileFormat As String = oRow.GetFileFormat(iType)
        If Util.Empty(sFileFormat) Then
            ' Callers get Nothing rather than an empty DataFile when no format is recorded.
            Return Nothing
        Else
            Dim sURL As String = Main.Master.GetWebURL(iType, oRow.ID, False)
            Return New DataFile With {.ID = oRow.ID, .FileType = iType, .FileUpdated = oRow.GetFileUpdated(iType), .DownloadURL = sURL, .FileFormat = sFileFormat}
        End If
    End Function

End Module
