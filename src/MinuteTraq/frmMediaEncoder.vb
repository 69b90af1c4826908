' Edits one encoder detail record. It holds the designer controls for security, streaming,
' routing, audio and usage settings, and builds its remote presentation services lazily from the
' main connection. Every close goes through OnClosing, which reads the quiet-close flag set by the
' Close overload and, if the flag is not set, offers to save through SaveRecord(True). The OK,
' Next and toolbar save actions call SaveRecord(False) and act on the MsgBoxResult it returns.
' Option Compare Text makes string comparisons such as the toolbar key check case-insensitive.
Option Compare Text

Imports M2Common
Imports ElteVia.RemoteClient
Imports ElteVia.PresentationModels.MediaEncoderModels

Partial Public Class frmMediaEncoder
    Inherits MinuteTraq.GarnoDor.Controls.Form

    Friend WithEvents pnlSecurityStream As System.Windows.Forms.Panel
    Friend WithEvents rdoNoLiveStream As System.Windows.Forms.RadioButton
    Friend WithEvents lblSecurity5 As Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
    Friend WithEvents rdoAvailablePrivate As System.Windows.Forms.RadioButton
    Friend WithEvents lblSecurity4 As Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
    Friend WithEvents rdoAvailablePublic As System.Windows.Forms.RadioButton
    Friend WithEvents lblSecurity3 As Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
    Friend WithEvents pnlSecurityPublish As System.Windows.Forms.Panel
    Friend WithEvents rdoSecurityPrivate As System.Windows.Forms.RadioButton
    Friend WithEvents lblSecurity2 As Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
    Friend WithEvents rdoSecurityPublic As System.Windows.Forms.RadioButton
    Friend WithEvents lblSecurity1 As Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
    Friend WithEvents tabForm As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents pgeBasicSettings As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents tabBasicSettings As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents pgeG2Settings As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pgeSecurityAndRouting As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents chkUsageVault As GarnoDor.Controls.CheckBox
    Friend WithEvents chkUsageReplicator As GarnoDor.Controls.CheckBox
    Friend WithEvents chkUsageEncoder As GarnoDor.Controls.CheckBox
    Friend WithEvents Label3 As GarnoDor.Controls.Label
    Friend WithEvents pgeG1Settings As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pnlCommonSettings As System.Windows.Forms.Panel
    Friend WithEvents txtLocalIP As GarnoDor.Controls.TextBox
    Friend WithEvents txtPublicIP As GarnoDor.Controls.TextBox
    Friend WithEvents Label9 As GarnoDor.Controls.Label
    Friend WithEvents Label8 As GarnoDor.Controls.Label
    Friend WithEvents cboSupportAlert As GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblSupportAlert As GarnoDor.Controls.Label
    Friend WithEvents Label10 As GarnoDor.Controls.Label
    Friend WithEvents Label11 As GarnoDor.Controls.Label
    Friend WithEvents Label12 As GarnoDor.Controls.Label
    Friend WithEvents Label13 As GarnoDor.Controls.Label
    Friend WithEvents pnlRouting As GarnoDor.Controls.Panel
    Friend WithEvents cboAudioGain As GarnoDor.Controls.ComboTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rdoAudioLevelOn As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAudioLevelOff As System.Windows.Forms.RadioButton
    Friend WithEvents lblAudioGain As GarnoDor.Controls.Label
    Friend WithEvents lblAudioLevelling As GarnoDor.Controls.Label
    Friend WithEvents txtChannelName As GarnoDor.Controls.TextBox
    Friend WithEvents chk24x7 As GarnoDor.Controls.CheckBox
    Friend WithEvents RefreshG3DDevicesButton As System.Windows.Forms.Button

#Region " Class Variables "

    ''' <summary>
    ''' Created on first access and reused afterwards. The lambda reads Main.Data.Connected each
    ''' time it is invoked, so the service sees the connection state at call time rather than at
    ''' construction.
    ''' </summary>
    Private ReadOnly Property EncoderService As EncoderPresentationServiceRemote
        Get
            If mEncoderService Is Nothing Then
                mEncoderService = New EncoderPresentationServiceRemote(Main.Master.ConnectionInfo, Function() Main.Data.Connected)
            End If
            Return mEncoderService
        End Get
    End Property

    ''' <summary>
    ''' Uses the same lazy, reuse-once pattern and live connection check as EncoderService.
    ''' </summary>
    Private ReadOnly Property SettingsService As GlobalSettingsPresentationServiceRemote
        Get
            If mSettingsService Is Nothing Then
                mSettingsService = New GlobalSettingsPresentationServiceRemote(Main.Master.ConnectionInfo, Function() Main.Data.Connected)
            End If
            Return mSettingsService
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing until mRecord is set; otherwise it returns the wrapped Value, so callers
    ''' must handle a missing record.
    ''' </summary>
    Private ReadOnly Property Record As EncoderDetailModel
        Get
            If mRecord Is Nothing Then
                Return Nothing
            Else
                Return mRecord.Value
            End If
        End Get
    End Property

    'Should the old encoder be created or the RIA encoder?
    Public Property CreateOldEncoder As Boolean
        Get
            Return mfCreateOldEncoder
        End Get
        Set(ByVal value As Boolean)
            mfCreateOldEncoder = value
        End Set
    End Property

#End Region

#Region " Constructors "
    ' ADD A CONSTRUCTOR THAT CAN BE USED FOR ADDING NEW ITEMS "ON-THE-FLY"
    Public Sub New(ByVal Name As String)
        ' Me.New() must run first so the designer controls exist before OpenRecord and the name
        ' text box are used.
        Me.New()

        ' Set before the record opens. cmdClose later reads this flag, so an on-the-fly form
        ' closes without the save prompt.
        mfOnTheFly = True

        ' Makes the same OpenRecord(0) call that cmdNext uses after a successful save.
        OpenRecord(0)

        ' Assigned after OpenRecord, so loading the record cannot overwrite the supplied name.
        Me.txtMediaEncoderName.Text = Name
    End Sub

    ''' <summary>
    ''' Stores only the flag and opens no record, unlike the on-the-fly constructor.
    ''' </summary>
    Public Sub New(ByVal fCreateOldEncoder As Boolean)
        Me.New()
        Me.CreateOldEncoder = fCreateOldEncoder
    End Sub
#End Region

#Region " Form Events "
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        ' A non-quiet close prompts to save. A Cancel answer sets e.Cancel and keeps the form
        ' open; any other answer lets the close go on.
        If Not mfQuietClose Then e.Cancel = (Me.SaveRecord(True) = Microsoft.VisualBasic.MsgBoxResult.Cancel)

        MyBase.OnClosing(e)
    End Sub

    ''' <summary>
    ''' Sets the flag before MyBase.Close because Close raises OnClosing, which reads it.
    ''' </summary>
    Public Overloads Sub Close(ByVal QuietClose As Boolean)
        Me.mfQuietClose = QuietClose
        MyBase.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Any result other than Cancel closes quietly, so the user is not asked to save a second
        ' time.
        If Me.SaveRecord(False) <> Microsoft.VisualBasic.MsgBoxResult.Cancel Then Me.Close(True)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Quiet only for on-the-fly forms. Otherwise OnClosing asks whether to save.
        Me.Close(Me.mfOnTheFly)
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Always closes quietly, so unsaved changes are dropped without a prompt.
        Me.Close(True)
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A new record opens only on a Yes result. No or Cancel leaves the current record on
        ' screen.
        If Me.SaveRecord(False) = Microsoft.VisualBasic.MsgBoxResult.Yes Then OpenRecord(0)
    End Sub

    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs)
        ' Key matching ignores case because of Option Compare Text, so "filesave" also matches.
        ' The save result is not used here.
        If e.Tool.Key = "FileSave" Then SaveRecord(False)
    End Sub
#End Region

End Class
