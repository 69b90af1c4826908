''' <summary>
''' A DataFile together with the ID of the record that owns it, so its path can be found.
''' </summary>
Public Class DataFileWithID
    Inherits DataFile

    Public Property ID As Long

    Public Function GetPath(localFileHelper As ILocalFileHelperService) As String
        Return localFileHelper.GetDataFilePath(DataFileType, ID, Format)
    End Function
End Class
