''' <summary>
''' The fields of frmMediaEncoder that its code uses and no piece declares: its records and views,
''' and the flags of how it was opened.
''' </summary>
Partial Public Class frmMediaEncoder

    Private mEncoderList As ElteVia.PresentationModels.MediaEncoderModels.EncoderSummaryView()
    Private mEncoderService As ElteVia.RemoteClient.EncoderPresentationServiceRemote
    Private mSettingsService As ElteVia.RemoteClient.GlobalSettingsPresentationServiceRemote
    Private mfCreateOldEncoder As Boolean
    Private mfOnTheFly As Boolean
    Private mfQuietClose As Boolean

    ''' <summary>The designer's controls; the other constructors start here.</summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
