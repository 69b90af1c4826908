' Presents a round-the-clock live channel as an IMediaLite through private explicit
' implementations: the description is the channel name, the encoder field is passed through, the
' ID is always 0, the status is always LiveChannel, and MeetingOrEvent is an empty TypedLookup.
' StreamURL and RoutingInfo are plain public fields outside the interface.
Imports MinuteTraqMisc.LookupModels
Imports MinuteTraqMisc.Enums
Imports ElteVia.PresentationModels.MediaModels

Namespace PresentationModels.MediaEncoderModels
Public Class Live24x7ChannelSummary
    Implements IMediaLite

    ''' <summary>
    ''' A new instance is built on every read, so callers never share one object.
    ''' </summary>
    Private ReadOnly Property IMediaLite_MeetingOrEvent As TypedLookup Implements IMediaLite.MeetingOrEvent
        Get
            Return New TypedLookup() ' not applicable for live 24x7
        End Get
    End Property

    Public Encoder As Lookup
    Public ChannelName As String
    Public StreamURL As String
    Public RoutingInfo As String

    Private ReadOnly Property IMediaLite_Description As String Implements IMediaLite.Description
        Get
            Return ChannelName
        End Get
    End Property

    Private ReadOnly Property IMediaLite_Encoder As Lookup Implements IMediaLite.Encoder
        Get
            Return Encoder
        End Get
    End Property

    Private ReadOnly Property IMediaLite_ID As Integer Implements IMediaLite.ID
        Get
            Return 0
        End Get
    End Property

    Private ReadOnly Property IMediaLite_Status As MinuteTraqMisc.Enums.MediaStatus Implements IMediaLite.Status
        Get
            Return MediaStatus.LiveChannel
        End Get
    End Property
End Class
End Namespace
