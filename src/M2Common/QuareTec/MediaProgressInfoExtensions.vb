Option Strict On
Option Infer Off
Imports M2Common
Namespace Global.M2Common
Public Module MediaProgressInfoExtensions

    ''' <summary>
    ''' returns the media in the uploading state
    ''' it will retrun the media that is uploaded, and uploading
    ''' </summary>
    <Runtime.CompilerServices.Extension> _
    Public Function GetUploadingMedia( _
        oInfo As IEnumerable(Of MediaProgressInfo) _
        ) As IEnumerable(Of MediaProgressInfo)
        ' Processing and UploadError also count, so failed media and media still being processed
        ' stay listed.
        Return ( _
        From u In oInfo _
        Where u.Status = MediaStatus.Processing Or u.Status = MediaStatus.Uploaded Or u.Status = MediaStatus.Uploading Or u.Status = MediaStatus.UploadError
        ).ToArray
    End Function

End Module

''' <summary>
''' information about the upload process
''' </summary>
Public Class MediaProgressInfo

    Private msTitle As String
    Public Title As String
    Public Status As MediaStatus
    Public PercentUploaded As Decimal
    Public FileFormat As String
    Public Action As String ' Upload - transcript ...

    ''' <summary>
    ''' string that indicates the current status
    ''' Uploading (WMV) - 56%
    ''' Uploading (VS) - 46%
    ''' Uploading (WMV) - 25%
    ''' Compressing (WMV) - 54%
    ''' Encoding (PTX) - 70%
    ''' </summary>
    Public ReadOnly Property StatusString() As String
        Get
            ' PercentUploaded is a fraction: Action "Uploading", FileFormat "wmv" and 0.56 give
            ' "Uploading WMV - 56%". A null FileFormat throws.
            Return Me.Action & " " & Me.FileFormat.ToUpper & " - " & (Me.PercentUploaded * 100).ToString("0") & "%"
        End Get
    End Property

    Public Shared Function ToXML( _
        oItems As IEnumerable(Of MediaProgressInfo)) As String
        ' Null or empty input gives an empty string.
        If oItems Is Nothing OrElse oItems.Count = 0 Then Return String.Empty

        ' Each item becomes one Upload element with no root, so FromXML needs them inside a parent
        ' element. CStr and Decimal.Parse both use the current culture, so both ends must share
        ' it.
        Return String.Join("", (From o In oItems _
                    Select Util.DictionaryToXMLString("Upload", _
                        New Dictionary(Of String, String) From { _
                            {"Title", o.Title}, _
                            {"Status", o.Status.ToString}, _
                            {"PercentUploaded", CStr(o.PercentUploaded)}, _
                            {"FileFormat", o.FileFormat}, _
                            {"Action", o.Action}}) _
            ).ToArray)
    End Function

    Public Shared Function FromXML( _
        oXMLElement As Xml.XmlElement) As IEnumerable(Of MediaProgressInfo)

        If oXMLElement Is Nothing Then Return New List(Of MediaProgressInfo)

        Dim oNodes As Xml.XmlNodeList = oXMLElement.SelectNodes("Upload")

        Dim oList As New List(Of MediaProgressInfo)

        ' go through all the uploads in the original 
        '   sequence and add them into the latest sequence
        For Each oNode As Xml.XmlElement In oNodes
            ' create a new progress info 
            Dim i As New MediaProgressInfo
            ' assign the value to the new upload
            i.Title = oNode.GetAttribute("Title")
            ' An absent or unknown status throws and loses the whole list.
            i.Status = CType(System.Enum.Parse(GetType(MediaStatus), oNode.GetAttribute("Status")), MediaStatus)
            i.PercentUploaded = Decimal.Parse(oNode.GetAttribute("PercentUploaded"))
            i.FileFormat = oNode.GetAttribute("FileFormat")
            i.Action = oNode.GetAttribute("Action")

            ' add it to the list
            ' "Recording" will be removed because it is handled better in the UI
            If i.Status = MediaStatus.Recording Then
                Continue For
            End If
            oList.Add(i)
        Next

        Return oList
    End Function

End Class

''' <summary>
''' class to store the information about the vault
''' </summary>
Public Class MediaVaultInfo

    Public DiskSpaceAvailable As Decimal
    Public DiskSpaceUsed As Decimal

End Class
End Namespace
