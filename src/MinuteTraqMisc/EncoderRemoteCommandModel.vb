' Converts a remote encoder command between an object and a single legacy XML Command element. The
' string constructor reads the Name attribute into CommandType, then reads optional attributes for
' the meeting or event, pause graphic, trim times, trim positions and preset. Any exception during
' parsing resets CommandType to None. ToLegacyXML writes the same attributes back, turning trim
' times into UTC in the same 12-hour format the constructor expects. MtgEvtStarted and
' MtgEvtStartedDelta are neither read nor written by these conversions.
Imports M2Common
Imports MinuteTraqMisc.LookupModels

Public Class EncoderRemoteCommandModel
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Empty input returns at once with CommandType None, and no XML is parsed.
    ''' </summary>
    Public Sub New(LegacyXML As String)
        Dim x As Xml.XmlDocument
        Dim lMeetingID As Integer
        Dim lEventID As Integer
        Try
            If Util.IsNullOrEmpty(LegacyXML) Then
                Me.CommandType = Enums.RemoteCommandType.None
                Return
            End If

            x = New Xml.XmlDocument
            ' Wrapping the fragment in a root element lets it load as a document, so every lookup
            ' below can address it as root/Command.
            x.LoadXml("<root>" & LegacyXML & "</root>")
            ' The Name attribute is required. If it is absent, the exception path sets CommandType
            ' to None.
            Me.CommandType = Util.ParseEnum(x.SelectSingleNode("root/Command").Attributes("Name").Value, Enums.RemoteCommandType.None)
            If x.SelectSingleNode("root/Command").Attributes("MeetingID") IsNot Nothing Then
                lMeetingID = Util.TryParseInteger(x.SelectSingleNode("root/Command").Attributes("MeetingID").Value, 0)
            End If
            If x.SelectSingleNode("root/Command").Attributes("MediaEventID") IsNot Nothing Then
                lEventID = Util.TryParseInteger(x.SelectSingleNode("root/Command").Attributes("MediaEventID").Value, 0)
            End If

            ' A positive MeetingID wins over MediaEventID. For example, MeetingID="2181"
            ' MediaEventID="0" gives a Meeting lookup with ID 2181. Without a positive MeetingID
            ' the event ID is used, even when it is 0, so MeetingOrEvent is always set after a
            ' successful parse.
            If lMeetingID > 0 Then
                Me.MeetingOrEvent = New TypedLookup() With {.ID = lMeetingID, .TableType = Enums.M2Table.Meeting}
            Else
                Me.MeetingOrEvent = New TypedLookup() With {.ID = lEventID, .TableType = Enums.M2Table.MediaEvent}
            End If
            If x.SelectSingleNode("root/Command").Attributes("PauseGraphicID") IsNot Nothing Then
                Me.PauseGraphic = New Lookup() With {.ID = Util.TryParseInteger(x.SelectSingleNode("root/Command").Attributes("PauseGraphicID").Value, 0)}
            End If


            'trim info
            If x.SelectSingleNode("root/Command").Attributes("TrimStartUTC") IsNot Nothing Then

                'format of ("2012-04-23 05:40:36 PM")
                Me.TrimStart = DateTime.ParseExact(x.SelectSingleNode("root/Command").Attributes("TrimStartUTC").Value, "yyyy-MM-dd hh:mm:ss tt", Nothing, Globalization.DateTimeStyles.AssumeUniversal).ToLocalTime
                ' TrimEndUTC must accompany TrimStartUTC. Without it the lookup throws, and the
                ' catch resets CommandType to None.
                Me.TrimEnd = DateTime.ParseExact(x.SelectSingleNode("root/Command").Attributes("TrimEndUTC").Value, "yyyy-MM-dd hh:mm:ss tt", Nothing, Globalization.DateTimeStyles.AssumeUniversal).ToLocalTime
            End If
            If x.SelectSingleNode("root/Command").Attributes("TrimStartPosMs") IsNot Nothing Then
                Dim lTime As Int64 = 0
                ' A position that is not a valid Int64 leaves the property Nothing, so ToLegacyXML
                ' will omit it.
                If Int64.TryParse(x.SelectSingleNode("root/Command").Attributes("TrimStartPosMs").Value, lTime) Then
                    Me.TrimStartPosMs = lTime
                End If
            End If

            If x.SelectSingleNode("root/Command").Attributes("TrimEndPosMs") IsNot Nothing Then
                Dim lTime As Int64 = 0
                If Int64.TryParse(x.SelectSingleNode("root/Command").Attributes("TrimEndPosMs").Value, lTime) Then
                    Me.TrimEndPosMs = lTime
                End If
            End If

            If x.SelectSingleNode("root/Command").Attributes("Preset") IsNot Nothing Then
                Me.Preset = Util.ParseEnum(x.SelectSingleNode("root/Command").Attributes("Preset").Value, Enums.MediaEncoderPreset.Undefined)
            End If

        Catch ex As Exception
            ' Fields assigned before the failure keep their values. Only CommandType is reset.
            Me.CommandType = Enums.RemoteCommandType.None

        End Try
    End Sub

    ''' <summary>
    ''' Builds the attribute string in the same format the string constructor parses.
    ''' </summary>
    Public Function ToLegacyXML() As String
        '<Command Name="2" MeetingID="2181" MediaEventID="0" PauseGraphicID="0"  Preset="18"  TrimStartUTC="2012-04-23 05:40:36 PM" TrimEndUTC="2012-04-23 06:40:36 PM" TrimStartPosMs="569600" TrimEndPosMs="1805300" />


        Dim iMeetingID As Integer = 0
        Dim iEventID As Integer = 0

        ' A Meeting table fills MeetingID and any other table fills MediaEventID. The other ID
        ' stays 0, and both stay 0 when MeetingOrEvent is Nothing.
        If Me.MeetingOrEvent IsNot Nothing Then
            If Me.MeetingOrEvent.TableType = Enums.M2Table.Meeting Then
                iMeetingID = Me.MeetingOrEvent.ID
            Else
                iEventID = Me.MeetingOrEvent.ID
            End If

        End If

        Dim oSB As New Text.StringBuilder
        oSB.AppendFormat("<Command Name=""{0}"" MeetingID=""{1}"" MediaEventID=""{2}"" PauseGraphicID=""{3}"" ", _
                         CInt(Me.CommandType), iMeetingID, iEventID, Me.PauseGraphic.IDOrDefault)
        ' Preset 0 is left out, so parsing the result leaves Preset at its default.
        If Me.Preset <> 0 Then
            oSB.AppendFormat(" Preset=""{0}"" ", CInt(Me.Preset))
        End If
        ' A year above 1 means TrimStart was assigned, because an unset Date is year 1. TrimEnd is
        ' written alongside it whatever its own value.
        If Me.TrimStart.Year > 1 Then
            oSB.AppendFormat(" TrimStartUTC=""{0}"" TrimEndUTC=""{1}"" ", Me.TrimStart.ToUniversalTime.ToString("yyyy-MM-dd hh:mm:ss tt"), Me.TrimEnd.ToUniversalTime.ToString("yyyy-MM-dd hh:mm:ss tt"))
        End If
        ' Positions are written only when set, which mirrors the TryParse handling in the
        ' constructor.
        If Me.TrimStartPosMs.HasValue Then
            oSB.AppendFormat(" TrimStartPosMs=""{0}"" ", Me.TrimStartPosMs.Value)
        End If

        If Me.TrimEndPosMs.HasValue Then
            oSB.AppendFormat(" TrimEndPosMs=""{0}"" ", Me.TrimEndPosMs.Value)
        End If
        oSB.Append("/>")
        Return oSB.ToString
    End Function

    Public CommandType As Enums.RemoteCommandType = Enums.RemoteCommandType.None
    Public MeetingOrEvent As TypedLookup
    Public PauseGraphic As Lookup
    Public Preset As Enums.MediaEncoderPreset
    Public TrimStart As Date
    Public TrimEnd As Date

    Public TrimStartPosMs As Int64?
    Public TrimEndPosMs As Int64?

    ''' <summary>
    ''' These two fields are carried only in object form and never reach the XML.
    ''' </summary>
    Public MtgEvtStarted As String
    Public MtgEvtStartedDelta As Integer

End Class
