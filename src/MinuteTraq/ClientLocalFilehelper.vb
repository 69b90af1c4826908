''' <summary>
''' Supplies file locations for the client by passing data and temporary paths on to Data. It is
''' exposed as one shared instance that Instance creates on first access and reuses afterwards.
''' Several interface members are not provided here and throw when called.
''' </summary>
Public Class ClientLocalFileHelper
    Implements MinuteTraqMisc.ILocalFileHelperService

    Private Shared _Instance As MinuteTraqMisc.ILocalFileHelperService
    Public Shared ReadOnly Property Instance As MinuteTraqMisc.ILocalFileHelperService
        Get
            If _Instance Is Nothing Then _Instance = New ClientLocalFileHelper
            Return _Instance
        End Get
    End Property

    Public Function GetDataFilePath(FileType As MinuteTraqMisc.Enums.DataFileType, ID As Long, Format As String) As String Implements MinuteTraqMisc.ILocalFileHelperService.GetDataFilePath
        Return Data.GetCachedFilePath(FileType, ID, Format)
    End Function

    Public Function GetDataFolder(FileType As MinuteTraqMisc.Enums.DataFileType, ID As Long) As String Implements MinuteTraqMisc.ILocalFileHelperService.GetDataFolder
        ' Builds the cached path for ID 0 and strips trailing '0' characters to get the folder;
        ' the ID argument does not affect the result.
        Return Data.GetCachedFilePath(FileType, 0).TrimEnd("0"c)
    End Function

    Public Function GetEncoderProfileFileInfo(Profile As MinuteTraqMisc.Enums.MediaEncoderPreset) As IO.FileInfo Implements MinuteTraqMisc.ILocalFileHelperService.GetEncoderProfileFileInfo
        Throw New NotImplementedException
    End Function

    Public Function GetLogsFolder() As String Implements MinuteTraqMisc.ILocalFileHelperService.GetLogsFolder
        Throw New NotImplementedException
    End Function

    Public Function GetTempFilePath(Filename As String, format As String) As String Implements MinuteTraqMisc.ILocalFileHelperService.GetTempFilePath
        ' An empty name becomes a new GUID and an empty format becomes tmp, so the result is
        ' always a file in the temp work folder with an extension.
        If Util.IsNullOrEmpty(Filename) Then Filename = Guid.NewGuid.ToString
        If Util.IsNullOrEmpty(format) Then format = "tmp"
        Return IO.Path.Combine(GetTempFolder, Filename & "." & format)
    End Function

    Public Function GetTempFilePath(FileName As String) As String Implements MinuteTraqMisc.ILocalFileHelperService.GetTempFilePath
        ' Finds an existing file with this name and any extension, returning the first match or
        ' Nothing when none exists.
        Return IO.Directory.GetFiles(GetTempFolder, FileName & ".*").FirstOrDefault
    End Function

    Private Function GetTempFolder() As String
        Return Data.GetTempWorkFilePath()
    End Function

    Public Function GetWebRootPath() As String Implements MinuteTraqMisc.ILocalFileHelperService.GetWebRootPath
        Throw New NotSupportedException
    End Function
End Class
