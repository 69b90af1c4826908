' Client-side Shared helpers. They encode text for HTML display, format byte counts, copy a file
' into a stream, set the default thread culture and validate email addresses, and they wrap
' appLogicLib for file assignment and time-zone conversion. Apart from the size helpers, which end
' in GetNiceFileSize, and the GetFileAssignId overloads, which end in the library call, no method
' calls another.
Imports Microsoft.VisualBasic
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports appLogicLib = IQM2AppSP.App_Code.LogicLib.LogicLib

' The program's own helpers; in their own namespace, so that Util elsewhere in MinuteTraq is M2Common.Util.
Namespace Client
Partial Public Class Util
#Region "constants"
    ''' <summary>
    ''' 1024 × 1024 bytes.
    ''' </summary>
    Public Const cMeg As Integer = 1048576
#End Region

#Region "enums"
    Public Enum AttachmentType
        Attachment
        Response
    End Enum

    Public Enum ImageFileType
        Image
        File
    End Enum

    Public Enum CaseType
        UpperCase
        SentenceCase
        TitleCase
        LowerCase
    End Enum

    Public Enum SortDirection
        Ascending = 0
        Descending = 1
    End Enum
#End Region

#Region "methods"

    ''' <summary>
    ''' converts special characters to web encoded html entities
    ''' </summary>
    ''' <param name="html">html to encode</param>
    ''' <returns></returns>
    Public Shared Function WebEncodeHtml(ByVal html As String) As String
        ' replace and track '&' 
        Const tempAmpCharacter As String = "{AMP@}"
        ' Nothing throws here. The ampersand is parked first so entities added below are not
        ' encoded twice. Any literal '{AMP@}' in the input also comes out as '&amp;'.
        Dim newHtml As String = html.Replace("&", tempAmpCharacter)

        ' replace the rest of the chars
        newHtml = newHtml.Replace("""", "&quot;")
        newHtml = newHtml.Replace("<", "&lt;")
        newHtml = newHtml.Replace(">", "&gt;")
        ' CRLF is replaced before lone CR and LF, so a Windows line break yields one <BR>, not
        ' two. The <BR> tags are added after the < and > replacements, so their brackets stay
        ' unescaped. For example, 'a<b' followed by CRLF becomes 'a&lt;b<BR>'.
        newHtml = newHtml.Replace(vbCrLf, "<BR>")
        newHtml = newHtml.Replace(vbCr, "<BR>")
        newHtml = newHtml.Replace(vbLf, "<BR>")

        ' replace tab
        newHtml = newHtml.Replace(vbTab, "&#09;")

        ' set the '&' back and return
        newHtml = newHtml.Replace(tempAmpCharacter, "&amp;")
        Return newHtml
    End Function

    ''' <summary>
    ''' Without a response, the letter ID, date and template are all passed as Nothing. With a
    ''' response, they come from its LetterID as text, its EntryDate and its Entry.
    ''' </summary>
    Public Shared Function GetFileAssignId(ByVal fileName As String, ByVal m2Entry As M2Common.M2Entry, ByVal attachmentType As M2Common.AttachmentType, Optional ByVal response As M2Common.MobileResponse = Nothing) As Integer
        If response Is Nothing Then
            Return GetFileAssignId(fileName, m2Entry, attachmentType, Nothing, Nothing, Nothing)
        Else
            Return GetFileAssignId(fileName, m2Entry, attachmentType, response.LetterID.ToString(), response.EntryDate, response.Entry)
        End If
    End Function

    Public Shared Function GetFileAssignId(ByVal fileName As String, ByVal m2Entry As M2Common.M2Entry, ByVal attachmentType As M2Common.AttachmentType, ByVal letterId As String, ByVal date_Renamed As String, ByVal template As String) As Integer
        Return appLogicLib.GetFileAssignId(fileName, m2Entry, attachmentType, letterId, date_Renamed, template)
    End Function


    Public Shared Function ConvertTimeZone(ByVal value As String, ByVal timeZone As String) As String
        Return appLogicLib.ConvertTimeZone(value, timeZone)
    End Function

    Private Shared ReadOnly fileSizeEncoding As Encoding = Encoding.GetEncoding(437)

    ''' <summary>
    ''' A null Physical gives 'Unknown'; otherwise the size is the encoded byte count of that
    ''' string.
    ''' </summary>
    Public Shared Function GetFilePhysicalSizeString(ByVal value As M2Common.FileAssign) As String
        If value.Physical Is Nothing Then Return "Unknown"
        Return GetNiceFileSize(fileSizeEncoding.GetByteCount(value.Physical))
    End Function

    Public Shared Function GetFilePhysicalSize(ByVal physical As String) As String
        If physical Is Nothing Then Return "Unknown"
        Return GetNiceFileSize(fileSizeEncoding.GetByteCount(physical))
    End Function

    ''' <summary>
    ''' Works in hundredths. The value is multiplied by 100, then divided by 1024 with truncation
    ''' while it is above 999999, moving up one unit each time, so the whole part stays at most
    ''' 9999. For example, 2000000 becomes 200000000, then 195312 in KB, printed as '1953.12 KB';
    ''' 1536 prints as '1536.00 B'.
    ''' </summary>
    Public Shared Function GetNiceFileSize(ByVal value As Long) As String
        Dim suffix As String = "B"
        value *= 100
        If value > 999999 Then
            value \= 1024
            suffix = "KB"
        End If
        If value > 999999 Then
            value \= 1024
            suffix = "MB"
        End If
        If value > 999999 Then
            value \= 1024
            suffix = "GB"
        End If
        If value > 999999 Then
            value \= 1024
            suffix = "TB"
        End If
        If value > 999999 Then
            value \= 1024
            suffix = "PB"
        End If
        Return String.Format("{0}.{1:00} {2}", value \ 100, (value) Mod 100, suffix)
    End Function

    ''' <summary>
    ''' A missing file writes nothing and raises no error. Each Read takes at most 4096 bytes, and
    ''' only the count it returned is written, so a short last chunk is not padded.
    ''' </summary>
    Public Shared Sub DoPassThrough(fileName As String, outputStream As Stream)
        If File.Exists(fileName) Then
            Using vFile = File.OpenRead(fileName)
                Const cSize = 4096
                Dim count = cSize
                While vFile.Position < vFile.Length
                    Dim vBuffer = New Byte(count - 1) {}
                    count = vFile.Read(vBuffer, 0, cSize)
                    outputStream.Write(vBuffer, 0, count)
                End While
            End Using
        End If
    End Sub

    '''<summary>
    ''' http://msdn.microsoft.com/en-us/library/system.globalization.cultureinfo.defaultthreadcurrentculture(v=vs.110).aspx
    ''' This completely washes over the settings in regional settings in the control panel.
    ''' http://blogs.msdn.com/b/shawnste/archive/2006/01/24/517178.aspx
    ''' </summary>
    Public Shared Sub SetDefaultThreadCurrentCulture(cultureInfo As CultureInfo)
        Globalization.CultureInfo.DefaultThreadCurrentCulture = cultureInfo
    End Sub

    ''' <summary>
    ''' Returns True unchecked when strict mode is off, and in strict mode for a null or blank
    ''' string; only non-blank input in strict mode reaches a pattern.
    ''' </summary>
    Public Shared Function IsValidEmail(ByVal strIn As String, ByVal useLegacyMode As Boolean, useStrictMode As Boolean) As Boolean
        If Not useStrictMode Then
            Return True
        ElseIf String.IsNullOrWhiteSpace(strIn) Then
            Return True
        End If
        Dim myEmailLegacy As Regex = New Regex("^([a-z]|[A-Z]|[0-9])[-_\.\+a-zA-Z0-9]*@([-_a-zA-Z0-9]+\.)+[a-zA-Z0-9]+$", RegexOptions.IgnoreCase)
        Dim myEmailAllowSpecialChars As Regex = New Regex("^([a-zA-Z0-9_\-\.\+'\!-\*])+@(\w[\w-]*\.)+[\w]+[\w-]+$")
        Return If(useLegacyMode, myEmailLegacy.IsMatch(strIn), myEmailAllowSpecialChars.IsMatch(strIn))
    End Function

#End Region
End Class
End Namespace
