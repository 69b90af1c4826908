Imports CoreApi.Shared.Models.Encoders

Namespace PresentationModels.StreamingModels

Public Class MediaLiveSummaryViewWithPublicStreamUrl
    Inherits MediaLiveSummaryView

    Public Property PublicStreamUrl As String

#Region "public params"

    ''' <summary>Optional：max amount of streams selected in 4 dropdowns of the Single Window StreamDialog panel of public portal</summary>
    Public Property NrOfActiveStreams As Integer

    ''' <summary>The name of the google analytics dimension. Only activated when GA dimension value is not null</summary>
#Disable Warning IDE1006 ' Naming Styles
    Public ReadOnly Property dimension4 As String
#Enable Warning IDE1006 ' Naming Styles
        Get
            Return Me.OriginalEncoder?.Metadata("DepartmentName")
        End Get
    End Property

    ''' <summary>The value of the google analytics dimension when  the viewer watch this stream</summary>
    Public ReadOnly Property dimension5 As String
        Get
            ' Status, MediaMeeting and MediaEvent must be set before this is read. For example,
            ' names "Council" and "Regular" give "Council Regular", and any longer text is cut to
            ' 100 characters.
            Return Left($"{Me.Status.MediaMeeting.Name} {Me.Status.MediaEvent.Name}", 100)
        End Get
    End Property

    ''' <summary>The name of the google analytics custom variable</summary>
#Disable Warning IDE1006 ' Naming Styles
    Public ReadOnly Property varname4 As String
#Enable Warning IDE1006 ' Naming Styles
    Get
            ' A fixed value, the same for every stream.
            Return "Organization"
        End Get
    End Property

#End Region

End Class


End Namespace
