' StreamingConfig nests value-type structures: detail holds the host, publisher and SDK strings;
' AccessInfo holds an API key, a Host and a CredentialsInfo token; channel holds the stream host
' and API base. StreamingConfigMeMa reuses detail, but its Access and Channel properties use types
' of those names, not the nested structures.
Imports CoreApi.Shared.Models.Encoders
Imports ElteVia.Models.PresentationModels.ApiModels.Encoders
Imports ElteVia.Models.PresentationModels.MediaEncoderModels

Namespace PresentationModels
Public Class StreamingConfig


    Property GeneralInfo As PresentationModels.StreamingConfig.detail

    ''' <summary>
    ''' Because this is a structure, reading the property returns a copy; edit a local copy and
    ''' assign it back.
    ''' </summary>
    Structure detail

        Property CanWatchHost As String
        Property CanWatchPublisher As String
        Property PublisherSdk As String
        Property SubscriberSdk As String


    End Structure

    Property Access As AccessInfo

    Structure AccessInfo

        Property ApiKey As String

        Property Host As Host

        Property Credentials As PresentationModels.StreamingConfig.AccessInfo.CredentialsInfo

        Structure CredentialsInfo

            Property ApiToken As String

        End Structure
    End Structure

    Property Channels As PresentationModels.StreamingConfig.channel

    Structure channel

        Property StreamHost As String

        Property ApiBase As String

    End Structure

End Class

Public Class StreamingConfigMeMa

    Property GeneralInfo As PresentationModels.StreamingConfig.detail

    Property Access As Access

    Property Channels As Channel

End Class

End Namespace
