' Describes one encoding stream setting (preset, frame size, bitrate) and builds it from XML:
' ReadFromFile loads a file and creates one instance per StreamInfo element through the XML
' constructor. AspectRatio and ShouldBeUploaded are computed on each read, and Clone copies all
' five stored properties.
Imports MinuteTraqMisc.Enums
Imports Newtonsoft.Json
Imports M2Common

Namespace PresentationModels.MediaEncoderModels
Public Class EncodingSettingsView

    Public Property ID As Integer
    Public Property Preset As MediaEncoderPreset?
    Public Property VideoWidth As Integer
    Public Property VideoHeight As Integer
    Public Property Bitrate As Integer

    Public ReadOnly Property AspectRatio As Double
        Get
            ' A zero dimension returns 0 instead of dividing; 1280 by 720 gives about 1.78.
            If VideoWidth = 0 Or VideoHeight = 0 Then
                Return 0
            End If
            Return VideoWidth / VideoHeight
        End Get
    End Property

    Public Sub New()
    End Sub

    Public Sub New(Preset As MediaEncoderPreset, streamInfoNode As Xml.XmlNode)
        Me.Preset = Preset

        ' Size is read as "width,height", with 0 passed as the fallback; "1280,720" gives 1280 and
        ' 720, and a single value fills both.
        Dim dimension() As String = streamInfoNode.Attributes("Size").Value.Split(","c)
        VideoWidth = Util.TryParseInteger(dimension.FirstOrDefault, 0)
        VideoHeight = Util.TryParseInteger(dimension.LastOrDefault, 0)

        ' Only the first child of Bitrate is read; AverageBitrate wins over Bitrate, and with
        ' neither the bitrate stays 0.
        Dim bitrateNode As Xml.XmlNode = streamInfoNode.SelectSingleNode("Bitrate").ChildNodes(0)

        If bitrateNode.Attributes("AverageBitrate") IsNot Nothing Then
            Bitrate = Util.TryParseInteger(bitrateNode.Attributes("AverageBitrate").Value, 0)
        ElseIf bitrateNode.Attributes("Bitrate") IsNot Nothing Then
            Bitrate = Util.TryParseInteger(bitrateNode.Attributes("Bitrate").Value, 0)
        End If

    End Sub

    Public Function Clone() As EncodingSettingsView
        Return New EncodingSettingsView() With {
            .ID = Me.ID,
            .Preset = Me.Preset,
            .VideoWidth = Me.VideoWidth,
            .VideoHeight = Me.VideoHeight,
            .Bitrate = Me.Bitrate
            }
    End Function

    Public Shared Function ReadFromFile(preset As MediaEncoderPreset, fileInfo As IO.FileInfo) As EncodingSettingsView()
        Dim settings As New List(Of EncodingSettingsView)
        Dim content As New Xml.XmlDocument
        content.Load(fileInfo.FullName)

        ' Matches StreamInfo at any depth, all entries sharing one preset.
        For Each e As Xml.XmlNode In content.SelectNodes("//StreamInfo")
            settings.Add(New EncodingSettingsView(preset, e))
        Next

        Return settings.ToArray
    End Function

    <JsonIgnore>
    Public ReadOnly Property ShouldBeUploaded As Boolean
        Get
            ' Apart from RTMP, a zero or missing bitrate is never uploaded.
            If Me.Preset.HasValue Then
                If Me.Preset.Value = MediaEncoderPreset.RTMP Then
                    Return True 'always upload Live stream settings
                End If
            End If
            Return Me.Bitrate > 100
        End Get
    End Property

End Class
End Namespace
