' Describes one available client update and turns it into an XML element. DownloadPath builds the
' download URL by putting LatestVersion, rendered by ToStringEx with "_", in place of the "#" in
' DownloadFilePattern and adding DownloadRoot in front. ToXMLNode gathers the version, date, URL,
' size and minimum version into name/value pairs and wraps them in an element whose name depends
' on ClientType. DownloadRoot and DownloadFilePattern are left out of JSON.
Imports System.Xml
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Converters

Namespace Model.Abstraction
Public Class ClientVersionInfo
  Public Sub New()

  End Sub

  <JsonIgnore()>
  Public Property DownloadRoot As String
  <JsonIgnore()>
  Public Property DownloadFilePattern As String
  ''' <summary>
  ''' Gets the full path to the download URL
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public ReadOnly Property DownloadPath As String
    Get
      ' DownloadFilePattern and LatestVersion must both be set before this is read, because the
      ' getter uses both; every "#" in the pattern is replaced.
      Dim sFileName As String = Me.DownloadFilePattern.Replace("#", Me.LatestVersion.ToStringEx("_"))
      ' This is plain string joining, so DownloadRoot must already end with any separator the URL
      ' needs.
      Return DownloadRoot & sFileName
    End Get
  End Property

  ''' <summary>
  ''' Writes ClientType to JSON as its enum name rather than its number.
  ''' </summary>
  <JsonConverter(GetType(StringEnumConverter))>
  Public Property ClientType As ClientType
  Public Property LatestVersion As Version
  Public Property MinimumRequiredVersion As Version
  Public Property DownloadBytes As Integer
  Public Property VersionDate As DateTime

  Private ReadOnly Property ClientXMLNodeName As String
    Get
      Select Case Me.ClientType
        Case ClientType.iPadApp
          Return "iPadAppUpdate"
        Case ClientType.MediaTraqG1
          Return "EncoderUpdate"
        ' G2 and G3 encoders share one element name.
        Case ClientType.MediaTraqG2, ClientType.MediaTraqG3
          Return "EncoderUpdateG2"
        Case Else
          ' Any other type uses its enum name, so a type named X gives "XUpdate".
          Return Me.ClientType.ToString & "Update"
      End Select
    End Get
  End Property

  ''' <summary>
  ''' Reads DownloadPath, so the same properties must be set; MinimumRequiredVersion must also be
  ''' set.
  ''' </summary>
  Public Function ToXMLNode() As XmlNode
    Dim oDict As New Generic.Dictionary(Of String, String)
    oDict.Add("VersionNum", Me.LatestVersion.ToStringEx("."))
    oDict.Add("VersionDate", Util.ToStandardDateFormat(Me.VersionDate))
    oDict.Add("DownloadURL", DownloadPath)
    oDict.Add("DownloadSize", Me.DownloadBytes.ToString)
    oDict.Add("MinimumVersionNum", Me.MinimumRequiredVersion.ToStringEx("."))
    Return Util.DictionaryToXMLElement(Me.ClientXMLNodeName, oDict)

  End Function


End Class
End Namespace
