Option Compare Text

Imports M2Common
Imports System.IO
Imports System.Xml

Namespace Global.M2Common
Public Class TranscriptHelper

    Public Shared ReadOnly Property MinimumVersionForPauseTrimming As Version
        Get
            ' minimum version required for automatic pause trimming is 8.5
            Return New Version(8, 5, 0, 0)
        End Get
    End Property

    Public Shared Function GetTranscriptEncoderVersion(aBytes() As Byte) As Version
        Dim oEncoderVersion As Version
        Try
            ' read the file data into a string
            Dim sXMLTranscript As String = _
                System.Text.Encoding.ASCII.GetString(aBytes)

            Dim oTranscriptXML As New XmlDocument
            oTranscriptXML.LoadXml(sXMLTranscript)

            ' read the version of the encoder
            Dim sEncoderVersion As String = oTranscriptXML.DocumentElement.GetAttribute("EncoderVersion")
            oEncoderVersion = New Version(sEncoderVersion)
        Catch
            oEncoderVersion = New Version(1, 0, 0, 0)
        End Try

        Return oEncoderVersion
    End Function

    Public Shared Function GetTranscriptStartedWithPause(aBytes() As Byte) As Boolean
        Dim bStartedWithPause As Boolean = False

        Try
            ' read the file data into a string
            Dim sXMLTranscript As String = _
                System.Text.Encoding.ASCII.GetString(aBytes)

            Dim oTranscriptXML As New XmlDocument
            oTranscriptXML.LoadXml(sXMLTranscript)

            ' read wether or not the encoder started paused
            Dim sStartedPaused As String = oTranscriptXML.DocumentElement.GetAttribute("StartedPaused")
            If Not String.IsNullOrEmpty(sStartedPaused) AndAlso sStartedPaused.ToLower = "true" Then
                bStartedWithPause = True
            End If
        Catch
            bStartedWithPause = False
        End Try

        Return bStartedWithPause
    End Function

    Public Shared Function ReadTranscript(sTranscriptPath As String) As TranscriptLine()
        ' Option Compare Text makes the check case-insensitive, so ".SMI" works; any other
        ' extension throws.
        Dim sExt As String = Path.GetExtension(sTranscriptPath.ToLower)
        If sExt = ".ccxml" Then
            Return ReadTranscript(File.ReadAllBytes(sTranscriptPath), "ccxml").ToArray
        ElseIf sExt = ".sami" Then
            Return ReadTranscript(File.ReadAllBytes(sTranscriptPath), "sami").ToArray
        ElseIf sExt = ".smi" Then
            Return ReadTranscript(File.ReadAllBytes(sTranscriptPath), "smi").ToArray
        Else
            Throw New Exception("Invalid transcript format")
        End If
    End Function

    ''' <summary>
    ''' The entry assembly's version is written as EncoderVersion, so a major version of 9 or more
    ''' sends this output down the serializer path when read back. Lines are sorted by TimeInSeconds
    ''' and ties keep their input order.
    ''' </summary>
    Public Shared Function OutputToCCXML(oLines As IEnumerable(Of TranscriptLine)) As String
        Dim oSB As New Text.StringBuilder
        ' create the header so the 
        ' reader knows that this is ccxml and not incremental xml
        oSB.AppendLine("<ClosedCaption EncoderVersion=""" & Reflection.Assembly.GetEntryAssembly().GetName().Version.ToString(4) & """>")
        ' convert all of the lines to ccxml
        For Each oLine In From t In oLines Order By t.TimeInSeconds
            oSB.AppendFormat("<Caption><Time>{0}</Time><Type>{1}</Type><Text>{2}</Text></Caption>{3}", _
                                oLine.Time100NS, oLine.Type.ToString, oLine.CCXMLText, vbCrLf)
        Next
        ' close the xml
        oSB.AppendLine("</ClosedCaption>")

        Return oSB.ToString()
    End Function

    ''' <summary>
    ''' Example: UTCTime 14:00:30 and TimeInSeconds 30 give 14:00:00 UTC, returned as local time.
    ''' </summary>
    Public Shared Function CalcSynchStart(oLine As TranscriptLine) As DateTime
        ' if the line doesn't exist, there is no start date
        If oLine Is Nothing Then Return DateTime.MinValue

        ' the start date is unspecified because there is no UTC time
        Dim oStartDate As DateTime = oLine.UTCTime
        If Not IsDate(oStartDate) Then Return DateTime.MinValue

        ' adjust the start date by the line's time in seconds
        Return oStartDate.AddSeconds(-oLine.TimeInSeconds).ToLocalTime
    End Function

    ''' <summary>
    ''' The table is named Caption with these columns so DataSet.ReadXml can fill it from older
    ''' ccxml. Any format other than sami or smi is read as ccxml.
    ''' </summary>
    Public Shared Function ReadTranscript( _
        aFileData() As Byte, _
        sFileFormat As String) As IEnumerable(Of TranscriptLine)
        ' create the dataset
        Dim oDS As New DataSet
        ' create the captions table
        Dim dt As DataTable = oDS.Tables.Add("Caption")
        dt.Columns.Add("Time", GetType(System.Decimal))
        dt.Columns.Add("OriginalTime", GetType(System.Decimal))
        dt.Columns.Add("Type")
        dt.Columns.Add("Text")

        Select Case sFileFormat.ToLower
            Case "sami", "smi"
                Return ReadSAMI(dt, aFileData)
            Case Else
                Return ReadCCXML(dt, aFileData)
        End Select
    End Function

    ''' <summary>
    ''' ToArray runs the per-line rescans in GetAdjustedTime once. Each line moves earlier by the
    ''' total time beyond iSecondsPerPauseToKeep of all pauses at or before it, never below 0.
    ''' Example: keep 5, with pauses of 20 and 8 before a line at 70, gives 70 - 15 - 3 = 52.
    ''' </summary>
    Public Shared Function AdjustPauses(iSecondsPerPauseToKeep As Decimal, _
        oLines As IEnumerable(Of TranscriptLine)) As IEnumerable(Of TranscriptLine)

        ' adjust the pauses so only the specified amount of time remains
        ' skip the last pause because it hasn't been resumed
        Return (From oLine In oLines Select GetAdjustedTime(oLine, oLines, iSecondsPerPauseToKeep)).ToArray
    End Function

    ''' <summary>
    ''' Changes the given lines in place and returns the same sequence. Only a Time line directly
    ''' followed by a Pause has its Duration capped. The first line keeps its start, each later
    ''' start is the previous start plus the previous duration, and OriginalTimeInSeconds is left as
    ''' read.
    ''' </summary>
    Public Shared Function AdjustG3Pauses(iSecondsPerPauseToKeep As Decimal, _
        oLines As IEnumerable(Of TranscriptLine)) As IEnumerable(Of TranscriptLine)

        Dim oPrev As TranscriptLine = Nothing
        For i As Integer = 0 To oLines.Count - 1
            ' only adjust the interval if it is a pause preceded by time 
            Const PAUSE_START_AT_INDEX As Integer = 1
            Dim fPreviousLineIsTime As Boolean = False
            ' Stopping at Count - 1 keeps i + 1 in range, so the last line is never capped.
            If oLines IsNot Nothing AndAlso i >= 0 AndAlso i < oLines.Count - PAUSE_START_AT_INDEX _
                AndAlso oLines(i).Type = TranscriptLineType.Time _
                AndAlso oLines(i + PAUSE_START_AT_INDEX).Type = TranscriptLineType.Pause Then
                fPreviousLineIsTime = True
            End If

            ' update the line's duration if it is too long
            If fPreviousLineIsTime AndAlso CDec(oLines(i).Duration.TotalSeconds) > iSecondsPerPauseToKeep Then
                ' change the pause's duration to be the same as the other pause(s)
                oLines(i).Duration = TimeSpan.FromSeconds(iSecondsPerPauseToKeep)
            End If

            ' update the line's start time from the previous line so everything stays sync'd
            If oPrev IsNot Nothing Then
                ' This runs after the cap above and reads oPrev, which is the line just changed,
                ' so a capped duration moves every later line earlier. Example: with 5 kept, a
                ' Time line at 0 lasting 30 before a Pause puts that pause at 5 instead of 30.
                oLines(i).TimeInSeconds = CDec(oPrev.TimeInSeconds + oPrev.Duration.TotalSeconds)
            End If

            oPrev = oLines(i)
        Next

        Return oLines
    End Function

    ''' <summary>
    ''' The first line's UTC time minus its original offset is when the recording began. Example:
    ''' began 10:00:00 with trimStart 10:00:45 gives a 45 second shift. Lines with negative rebuilt
    ''' times are dropped, an empty sequence makes First throw, and the result is rebuilt on each
    ''' enumeration.
    ''' </summary>
    Public Shared Function AdjustStartTime(trimStart As DateTime, _
        lines As IEnumerable(Of TranscriptLine)) As IEnumerable(Of TranscriptLine)
        Dim lineZeroTime As DateTime = lines.First.UTCTime - lines.First.OriginalTimespan
        Dim timeDiff As TimeSpan = trimStart - lineZeroTime

        ' if the timeDiff is 0 or lower, don't adjust anything
        If timeDiff.TotalSeconds <= 0 Then Return lines

        ' adjust all of the timespans so they are sinc
        Return From line In lines _
               Select adjustedLine = New TranscriptLine(line, timeDiff) _
               Where adjustedLine.TimeInSeconds >= 0 AndAlso _
                     adjustedLine.OriginalTimeInSeconds >= 0
    End Function


    ' adjust the pause so only the specified amount of time remains
    Private Shared Function GetAdjustedTime(oLine As TranscriptLine, _
        oLines As IEnumerable(Of TranscriptLine), iSecondsPerPauseToKeep As Decimal) As TranscriptLine
        ' get the total duration prior to this line
        Dim iStart As Decimal = _
            (From l In oLines Where l.TimeInSeconds <= oLine.TimeInSeconds AndAlso _
                                  l.Type = TranscriptLineType.Pause _
             Select Math.Max(0D, CDec(l.CalcPauseDuration(oLines, True).TotalSeconds) - iSecondsPerPauseToKeep)).Sum

        ' allow the decrement to go to a max of 0
        Dim decrement As Decimal = Math.Max(0, oLine.TimeInSeconds - iStart)

        ' return a new line with the new timestamp
        Return New TranscriptLine(decrement, oLine)
    End Function


    ''' <summary>
    ''' Bytes are decoded as ASCII, so non-ASCII characters become '?'. Lines that are blank after
    ''' tags are stripped are dropped, and OriginalTime stays empty.
    ''' </summary>
    Private Shared Function ReadSAMI(dt As DataTable, FileData() As Byte) As IEnumerable(Of TranscriptLine)
        ' read the file data into a string
        Dim sTranscript As String = _
            System.Text.Encoding.ASCII.GetString(FileData)

        ' keep adding lines until we run out
        Dim iPos As Integer = 0
        ' Only BODY content is searched; without a BODY tag no lines are read.
        sTranscript = ExtractSAMISection(sTranscript, 0, "BODY", "/BODY", True)
        Dim sLine As String
        Dim sLineNoTags As String
        Dim dStart100ns As Long
        Do
            ' The end tag is also "<SYNC", so each section runs from one SYNC to the next, or to
            ' the end of BODY. iPos moves to the start of the next SYNC, and an empty result ends
            ' the loop.
            sLine = ExtractSAMISection(sTranscript, iPos, "SYNC", "SYNC", False)
            If sLine = String.Empty Then Exit Do

            ' add extract the start time from the sline
            Dim sTagContents As String = sLine.Substring(0, sLine.IndexOf(">"))
            ' Everything after "Start=" up to the closing ">" is read as the number with quotes
            ' trimmed, so Start must be the last attribute; anything else there makes
            ' Convert.ToInt64 throw. Example: Start=1500 ms becomes 15,000,000 once scaled to
            ' 100ns.
            dStart100ns = _
                Convert.ToInt64( _
                    sTagContents.Substring( _
                        sTagContents.IndexOf("Start=", StringComparison.InvariantCultureIgnoreCase) + 6 _
                    ).Trim( _
                        New Char() {""""c} _
                    ) _
                )
            ' we need to convert the number from milliseconds to 100ns
            dStart100ns = dStart100ns * 10000

            ' strip all tags out for the line text
            sLineNoTags = _
                System.Text.RegularExpressions.Regex.Replace(sLine, "<[^>]+>", "")
            ' decode any html snippits that may be present
            sLineNoTags = Web.HttpUtility.HtmlDecode(sLineNoTags)

            ' add the row
            If Not String.IsNullOrEmpty(sLineNoTags.Trim) Then _
                dt.Rows.Add(dStart100ns, Nothing, _
                    TranscriptLineType.Text, sLineNoTags)
        Loop

        Return From row In Util.AsEnumerableEx(dt) _
               Select r = New TranscriptLine(row) Order By r.UTCTime
    End Function

    ''' <summary>
    ''' Returns String.Empty when sFromTag is not found after iStart. The to-tag search starts one
    ''' character past the from-tag so equal tags find the next occurrence, and a missing to-tag
    ''' runs to the end. Without fStripStartTag the opening tag is kept, which ReadSAMI needs to
    ''' read Start.
    ''' </summary>
    Private Shared Function ExtractSAMISection( _
        sText As String, _
        ByRef iStart As Integer, _
        sFromTag As String, _
        sToTag As String, _
        fStripStartTag As Boolean) As String
        ' find the from tag
        Dim iFromPos As Integer = _
            sText.IndexOf("<" & sFromTag, iStart, StringComparison.InvariantCultureIgnoreCase)
        If iFromPos = -1 Then Return String.Empty

        ' set the position to start later
        ' find the first "to" tag after the "from" tag
        Dim iToPos As Integer = _
            sText.IndexOf("<" & sToTag, iFromPos + 1, StringComparison.InvariantCultureIgnoreCase)
        If iToPos = -1 Then iToPos = sText.Length

        ' return the contents of the from->to tags
        ' this is relative to the rows, so the next call with the same
        ' start and end will be following the end of this line
        If fStripStartTag Then iFromPos = sText.IndexOf(">", iFromPos) + 1
        ' Set iStart to the end of the SYNC row so that sText is correctly set up for the end SYNC.
        iStart = iToPos
        Return sText.Substring(iFromPos, iToPos - iFromPos)
    End Function

    ''' <summary>
    ''' For version 9 and up, each TimeInSeconds is the running sum of earlier durations: durations
    ''' 3, 2, 4 give 0, 3, 5. Older or unreadable files report 1.0 and are read by DataSet.ReadXml
    ''' into the Caption table.
    ''' </summary>
    Private Shared Function ReadCCXML(dt As DataTable, FileData() As Byte) As IEnumerable(Of TranscriptLine)

        Dim oMS As New MemoryStream(FileData)

        Dim oEncoderVerison As Version = GetTranscriptEncoderVersion(FileData)
        Dim oLines As New List(Of TranscriptLine)
        Dim iTotalTime As TimeSpan = TimeSpan.Zero

        oMS.Position = 0

        If oEncoderVerison.Major >= 9 Then
            ' if the encoder was new enough to add the "Duration" field, then do 
            ' a standard deserialization of the input file

            Dim dDefaultPauseLength As Decimal = 5S

            Dim oXMLS As New Serialization.XmlSerializer(GetType(CCXml))

            Dim oXML As CCXml = oXMLS.Deserialize(oMS)
            oXML.Items.ForEach(Sub(ccItem)
                                   Dim oLine As New TranscriptLine() With {
                                       .Duration = ccItem.Duration,
                                       .Type = ccItem.Type,
                                       .UTCTime = ccItem.Time,
                                       .Data = ccItem.GetCaption(),
                                       .TimeInSeconds = iTotalTime.TotalSeconds,
                                       .OriginalTimeInSeconds = iTotalTime.TotalSeconds
                                   }
                                   iTotalTime += oLine.Duration
                                   oLines.Add(oLine)
                               End Sub)

            ' adjust the time for all the pauses
            oLines = AdjustG3Pauses(dDefaultPauseLength, oLines)

        Else
            ' if the file format is old the older format is used so transforms retain the same result

            ' it's not really necessary to import this older format file because all we are
            ' going to do is convert it to another xml format.
            dt.DataSet.ReadXml(oMS)

            oLines = Util.AsEnumerableEx(dt).Select(Function(row) New TranscriptLine(row)).ToList()

        End If

        Return oLines
    End Function

End Class
End Namespace
