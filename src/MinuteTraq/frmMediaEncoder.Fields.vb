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

    ''' <summary>
    ''' The designer's controls; the other constructors start here. The buttons, the toolbar and Load
    ''' are joined to the form's handlers, which name no event of their own.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler cmdOK.Click, AddressOf cmdOK_Click
        AddHandler cmdClose.Click, AddressOf cmdClose_Click
        AddHandler cmdCancel.Click, AddressOf cmdCancel_Click
        AddHandler cmdNext.Click, AddressOf cmdNext_Click
        AddHandler tbForm.ToolClick, AddressOf tbForm_ToolClick
        AddHandler Load, AddressOf frmMediaEncoder_Load
    End Sub

End Class
