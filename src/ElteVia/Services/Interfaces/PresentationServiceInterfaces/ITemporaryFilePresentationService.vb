Namespace Services.Interfaces.PresentationServiceInterfaces
''' <summary>
''' Contract for storing uploaded streams as temporary files and finding them again.
''' </summary>
Public Interface ITemporaryFilePresentationService

    ''' <summary>
    ''' Returns a FileToken. GetFileInfo instead takes a file name without its extension.
    ''' </summary>
    Function UploadFile(Stream As IO.Stream,
                        DataFileType As MinuteTraqMisc.Enums.DataFileType,
                        FileFormat As String) As MinuteTraqMisc.FileToken

    ''' <summary>
    ''' Gets a file info object for a temporary file
    ''' </summary>
    ''' <param name="FileNameWithoutExtention">FileID</param>
    Function GetFileInfo(FileNameWithoutExtention As String) As IO.FileInfo

End Interface
End Namespace
