Partial Class frmSettings
	Inherits MinuteTraq.GarnoDor.Controls.Form
#Region "Windows Form Designer generated code "
	Private msMisconfigurationError As String = "Unable to load record due to missing configuration settings."
	Private moGPSettingsTable As System.Data.DataTable = New System.Data.DataTable("GPSettings")
	Private msGPSettingNameCol As String = "SettingName"
	Private msGPSettingValueCol As String = "SettingValue"
	<System.Diagnostics.DebuggerStepThrough()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
        If Not pbAgencyLogo.Image Is Nothing Then
            CType(pbAgencyLogo.Image, System.Drawing.Image).Dispose()
            pbAgencyLogo.Image = Nothing
        End If
        MyBase.Dispose(disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents tabMain As Infragistics.Win.UltraWinTabControl.UltraTabControl
	Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblSecurity As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents Label13 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents tipMain As System.Windows.Forms.ToolTip
	Friend WithEvents cboMinutesArchiveIndexTemplate As MinuteTraq.GarnoDor.Controls.ComboTextBox
	Friend WithEvents lblMinutesArchiveIndexTemplate As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents pgeAdmin As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
	Friend WithEvents Label11 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents Label14 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents lblAutoUpdateRunAsUserName As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents txtAutoUpdateRunAsPassword As MinuteTraq.GarnoDor.Controls.TextBox
	Friend WithEvents lblAutoUpdateRunAsPassword As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents txtAutoUpdateRunAsUserName As MinuteTraq.GarnoDor.Controls.TextBox
	Friend WithEvents chkAutoUpdateEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
	Friend WithEvents lblAutoUpdate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lnkAutoUpdateRunAsTest As System.Windows.Forms.LinkLabel
	Friend WithEvents chkMinutesErrorOnMissingPublicHearing As Infragistics.Win.UltraWinEditors.UltraCheckEditor
	Friend WithEvents chkMinutesErrorOnMissingLeaglNotice As Infragistics.Win.UltraWinEditors.UltraCheckEditor
	Friend WithEvents ofdBrowse As System.Windows.Forms.OpenFileDialog
	Friend WithEvents Label21 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents Label22 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents Label23 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents Label24 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents Label25 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents lblFontPreview As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents cboDefaultFontSize As Infragistics.Win.UltraWinEditors.UltraComboEditor
	Friend WithEvents cboDefaultFontName As Infragistics.Win.UltraWinEditors.UltraFontNameEditor
	Friend WithEvents pgeAgency As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
	Friend WithEvents treeMain As Infragistics.Win.UltraWinTree.UltraTree
	Friend WithEvents txtAgencyLogoColors As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents lblAgencyLogoColors As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents txtAgencyLogoFormat As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents lblAgencyLogoFormat As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents txtAgencyLogoResolution As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents lblAgencyLogoHints As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents txtAgencyLogoSize As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents lblAgencyLogoResolution As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents lblAgencyLogoSize As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lnkAgencyLogoBrowse As System.Windows.Forms.LinkLabel
	Friend WithEvents Label18 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents Label19 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents lblDefaultFontSize As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents cboResolutionDefaultFileFormat As MinuteTraq.GarnoDor.Controls.ComboTextBox
	Friend WithEvents lblResolutionDefaultFileFormat As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents Label48 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents Label49 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents cboMinutesRollCallFormat As MinuteTraq.GarnoDor.Controls.ComboTextBox
	Friend WithEvents lblMinutesRollCallFormat As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents pgeAgencyLogo As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pgeDocumentDefaults As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pgeMinutesOther As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pgeLettersEmail As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents chkLetterReadReceipt As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtLetterEmailBody As GarnoDor.Controls.TextBox
#End Region
End Class
