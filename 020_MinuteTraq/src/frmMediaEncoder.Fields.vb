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

    ''' <summary>
    ''' The first encoder version of the third generation. Second-generation encoders start at 8.5
    ''' (DBExtensions.IsOldEncoder); the code names no G3 start, so the next major version is taken.
    ''' </summary>
    Private Shared ReadOnly CMinG3Version As New Version(9, 0, 0, 0)

    ''' <summary>The designer's controls; the other constructors start here.</summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
