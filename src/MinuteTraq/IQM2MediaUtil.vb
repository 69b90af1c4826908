' Wraps a native media library's crop, append and caption-export entry points, and builds caption
' extraction on the export call. ExtractCaptions exports to a .ccxml file, then GetCaptionCount
' reads that XML back to decide between returning the path or Nothing. Option Compare Text makes
' the string comparison there case-insensitive.
Option Compare Text

Imports System.Runtime.InteropServices
Imports M2Common.Util35

Public Class IQM2MediaUtil

    ''' <summary>
    ''' ExactSpelling requires the native export name to match exactly, and SetLastError keeps the
    ''' native error code for Marshal.GetLastWin32Error; ExtractCaptions treats a return of 0 as
    ''' success.
    ''' </summary>
    <DllImport("IQM2MediaLibrary.dll", CharSet:=CharSet.Unicode, ExactSpelling:=True, SetLastError:=True)> _
    Public Shared Function CropWMV(ByVal sInputFilename As String, ByVal sOutputFilename As String, ByVal StartTime As Long, ByVal EndTime As Long) As Integer
    End Function

    <DllImport("IQM2MediaLibrary.dll", CharSet:=CharSet.Unicode, ExactSpelling:=True, SetLastError:=True)> _
    Public Shared Function ExportClosedCaptions(ByVal sInputFilename As String, ByVal sOutputFilename As String, ByVal StartTime As Long, ByVal EndTime As Long) As Integer
    End Function

    <DllImport("IQM2MediaLibrary.dll", CharSet:=CharSet.Unicode, ExactSpelling:=True, SetLastError:=True)> _
    Public Shared Function AppendWMV(ByVal sInputFilename As String, ByVal sInputFilename2 As String, ByVal sOutputFilename As String) As Integer
    End Function

    ''' <summary>
    ''' Extract captions and return a path to the .ccxml file, or a null value if there are no captions.
    ''' </summary>
    Public Shared Function ExtractCaptions(ByVal sArchivePath As String) As String
        ' For example "C:\a\meeting.wmv" gives "C:\a\meeting.ccxml", written beside the archive.
        Dim sCCPath As String = IO.Path.ChangeExtension(sArchivePath, ".ccxml")
        Return ExtractCaptions(sArchivePath, sCCPath)
    End Function

    Public Shared Function ExtractCaptions(ByVal sArchivePath As String, sCCPath As String) As String
        ' Requests captions from time 0 to a fixed large end time; any nonzero result aborts with
        ' the code in the message.
        Dim iResult As Integer = ExportClosedCaptions(sArchivePath, sCCPath, 0, 9999999999999)

        If iResult <> 0 Then
            Throw New Exception("Closed Caption Export Error " & iResult & " occurred.")
        End If

        If GetCaptionCount(sCCPath) > 0 Then
            Return sCCPath
        End If

        Return Nothing
    End Function

    Private Shared Function GetCaptionCount(sCCPath As String, Optional DeleteEmptyFile As Boolean = True) As Integer
        Dim fi As New IO.FileInfo(sCCPath)
        If Not fi.Exists Then Return 0
        Dim ds As New DataSet
        ds.ReadXml(sCCPath)
        Dim dt = ds.Tables("Caption")
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            Return dt.Rows.Count
        Else
            ' Only files under 50 bytes are checked: "<ClosedCaption>" CR LF "</ClosedCaption>"
            ' loses its CR and LF, matches, and is deleted, while tabs or any other content keep
            ' the file.
            If DeleteEmptyFile AndAlso fi.Length < 50 Then
                Dim sData As String = IO.File.ReadAllText(sCCPath)
                sData = sData.Replace(" ", String.Empty)
                sData = sData.Replace(vbCr, String.Empty)
                sData = sData.Replace(vbLf, String.Empty)

                If sData = "<ClosedCaption></ClosedCaption>" Then
                    IO.File.Delete(sCCPath)
                End If
            End If
            Return 0
        End If
    End Function

End Class
