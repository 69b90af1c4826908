Imports System.IO
Imports MinuteTraqMisc.Enums

''' <summary>
''' Holds a download's stream with its name and format. Built from a local path, the file is opened
''' on first read; built from a token, the stream is opened at once.
''' </summary>
Public Class DownloadStreamDataModel
    Private mLocalFile As String
    Private mStream As Stream

    '''<summary>Creates a new download data model from a local file path</summary>
    Public Sub New(localFile As String)
        mLocalFile = localFile
        Format = M2Common.Util.GetFileFormat(localFile)
        Name = Path.GetFileName(localFile)
    End Sub

    '''<summary>Creates new download data from a FileToken and a name</summary>
    Public Sub New(fileToken As FileToken, name As String, localFileService As ILocalFileHelperService)
        Stream = FileTokenUtil.OpenTokenStream(localFileService, fileToken)
        Me.Format = fileToken.Format
        ' Only this constructor sets ContentType; the local-path constructor leaves it Nothing.
        Me.ContentType = GetContentTypeFromFileFormat(Me.Format)
        Me.Name = name
    End Sub

    '''<summary>Returns the content type from file format</summary>
    Private Function GetContentTypeFromFileFormat(format As String) As String
        ' Matching ignores case, so "TXT" gives text/plain; any unlisted format falls back to
        ' octet-stream.
        Select Case format.ToLower()
            Case "txt"
                Return "text/plain"
            Case "rtf"
                Return "text/rtf"
            Case "doc"
                Return "application/msword"
            Case Else
                Return "application/octet-stream"
        End Select
    End Function

    '''<summary>The file type for the text</summary>
    Public Property Format As String

    '''<summary>Returns content type.</summary>
    Public Property ContentType As String

    '''<summary>Returns the name of the data.</summary>
    Public Property Name As String

    Public Property Stream() As Stream
        Get
            ' A stream set directly wins; otherwise the local file is opened once and the same
            ' stream is reused.
            If mStream IsNot Nothing Then Return mStream
            If mLocalFile IsNot Nothing Then mStream = File.OpenRead(mLocalFile)
            Return mStream
        End Get
        Set(ByVal value As Stream)
            mStream = value
        End Set
    End Property
End Class
