Imports System.Xml.Serialization

''' <summary>
''' A closed caption transcript as the encoder writes it from version 9 on: a ClosedCaption root
''' with one Caption element per line (Time as UTC date and time, Type, Text, Duration).
''' </summary>
<XmlRoot("ClosedCaption")>
Public Class CCXml

    <XmlAttribute("EncoderVersion")>
    Public Property EncoderVersion As String

    <XmlAttribute("StartedPaused")>
    Public Property StartedPaused As String

    <XmlElement("Caption")>
    Public Property Items As New List(Of CCXmlItem)

End Class

''' <summary>
''' One caption line of a CCXml transcript.
''' </summary>
Public Class CCXmlItem

    <XmlElement("Time")>
    Public Property Time As Date

    <XmlElement("Type")>
    Public Property Type As TranscriptLineType = TranscriptLineType.Unrecognized

    <XmlElement("Text")>
    Public Property Text As String

    ''' <summary>
    ''' The Duration element as written: a time span ("00:00:05" or "PT5S") or a number of
    ''' seconds.
    ''' </summary>
    <XmlElement("Duration")>
    Public Property DurationText As String

    <XmlIgnore>
    Public ReadOnly Property Duration As TimeSpan
        Get
            If String.IsNullOrWhiteSpace(DurationText) Then Return TimeSpan.Zero
            Dim sValue As String = DurationText.Trim()
            Dim oSpan As TimeSpan
            If TimeSpan.TryParse(sValue, Globalization.CultureInfo.InvariantCulture, oSpan) Then Return oSpan
            Dim dSeconds As Decimal
            If Decimal.TryParse(sValue, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, dSeconds) Then
                Return TimeSpan.FromTicks(CLng(dSeconds * TimeSpan.TicksPerSecond))
            End If
            Return Xml.XmlConvert.ToTimeSpan(sValue)
        End Get
    End Property

    ''' <summary>
    ''' The caption text. Text written as "time~caption" (see TranscriptLine.CCXMLText) gives the
    ''' part after the first "~"; a Text that is only a time gives an empty caption.
    ''' </summary>
    Public Function GetCaption() As String
        If Text Is Nothing Then Return String.Empty
        Dim iPos As Integer = Text.IndexOf("~"c)
        If iPos >= 0 Then Return Text.Substring(iPos + 1)
        Dim dIgnored As Date
        If Date.TryParse(Text, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.RoundtripKind, dIgnored) Then Return String.Empty
        Return Text
    End Function

End Class
