''' <summary>
''' Lightweight IWithFile row for a temporary recipient import/export file, holding only an ID and
''' one file format. It reports that same format for every file type it is asked about and supports
''' only the TempFileRecipientImportExport type. It belongs to no table, reporting M2Table.Default,
''' and it returns a fixed constant timestamp as its update time.
''' </summary>
Public Class TempFileRecipientImportExportRow
    Implements M2Common.IWithFile
    Private miID As Int64
    Private msFileFormat As String

    Public Sub New(iID As Int64, sFormat As String)
        miID = iID
        msFileFormat = sFormat
    End Sub

    Public Function GetFileFormat(iDataFileType As DataFileType) As String Implements M2Common.IWithFile.GetFileFormat
        Return msFileFormat
    End Function

    ReadOnly Property ID As Long Implements M2Common.IDataRow.ID
        Get
            Return miID
        End Get
    End Property

    Public Function GetFileUpdated(iDataFileType As DataFileType) As Date Implements M2Common.IWithFile.GetFileUpdated
        Return New DateTime(864000000000L)
    End Function

    Public Sub SetFileData(FileType As DataFileType, data() As Byte) Implements M2Common.IWithFile.SetFileData

    End Sub

    Public Function SupportedDataFileTypes() As DataFileType() Implements M2Common.IWithFile.SupportedDataFileTypes
        Return {DataFileType.TempFileRecipientImportExport}
    End Function

    ReadOnly Property TableType As M2Table Implements M2Common.IDataRow.TableType
        Get
            Return M2Table.Default
        End Get
    End Property

End Class
