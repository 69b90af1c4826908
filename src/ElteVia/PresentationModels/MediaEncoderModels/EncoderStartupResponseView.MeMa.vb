Imports MinuteTraqMisc
Imports ElteVia.Models.PresentationModels.ApiModels.Encoders
Imports ElteVia.Models.PresentationModels.MeetingsModels
Imports Newtonsoft.Json

Namespace PresentationModels.MediaEncoderModels
''' <summary>
''' Only Meeting has an explicit JSON name. The other properties serialize under their own names by
''' default.
''' </summary>
Public Class EncoderStartupResponseView
    Inherits ApiEncoderMeMa

    ''' <summary>
    ''' Information about meeting
    ''' </summary>
    ''' <returns></returns>
    <JsonProperty("meeting")>
    Public Property Meeting As MeetingListView

    ''' <summary>
    ''' This is the agent's file name (can be used to format file name with day, meeting number, simple timestamp etc)
    ''' </summary>
    Public Property Basename As String
    ''' <summary>
    ''' Paths to store temp media files. This is the same across different request
    ''' </summary>
    ''' <returns></returns>
    Public Property AbsoluteTempPath As String

    ''' <summary>
    ''' Scheduled recording start. Will be deprecated very soon
    ''' </summary>
    ''' <returns></returns>
    Public Property Schedule As DateTime


    ''' <summary>
    ''' There is no initializer, so Data is Nothing until assigned.
    ''' </summary>
    Public Property Data As BandwidthQualityData()


End Class
End Namespace
