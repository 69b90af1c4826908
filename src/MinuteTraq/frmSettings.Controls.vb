' Holds part of the settings form's state: the designer-placed controls are kept in WithEvents
' fields, so handlers elsewhere in the partial class can attach to them with Handles clauses. A
' few private fields sit alongside them and keep values between those handlers. These are a
' masking constant, two custom-field helpers, two remote service references and a pending logo
' path.
Imports MinuteTraq.GarnoDor.Helpers

Imports Infragistics.Win.UltraWinTree
Imports System.IO
Imports TallerioPlatformClient

Imports ElteVia.RemoteClient
Imports MinuteTraq.Win.Settings
Imports MinuteTraqUIHelper
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports MinuteTraq.GarnoDor.Helpers.StringHelper
Imports System.IO.File
Imports System.Net.NetworkInformation

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSettings
    Inherits MinuteTraq.GarnoDor.Controls.Form

    'Required by the Windows Form Designer

    Friend WithEvents cbWebPortalBoardsDetail As GarnoDor.Controls.ComboTextBox
    Friend WithEvents Label139 As GarnoDor.Controls.Label
    Friend WithEvents Label138 As GarnoDor.Controls.Label
    Friend WithEvents Label137 As GarnoDor.Controls.Label
    Friend WithEvents Label136 As GarnoDor.Controls.Label
    Friend WithEvents chkEnableG3AutoUpdates As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Label143 As GarnoDor.Controls.Label
    Friend WithEvents Label142 As GarnoDor.Controls.Label
    Friend WithEvents Label141 As GarnoDor.Controls.Label
    Friend WithEvents Label140 As GarnoDor.Controls.Label
    ''' <summary>
    ''' These four toggles are Infragistics UltraCheckEditor controls, so code that reads them uses
    ''' that editor's members rather than those of the GarnoDor CheckBox used for
    ''' userAccountSalutationCheckbox.
    ''' </summary>
    Friend WithEvents chkEnable24x7DVR As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkEnable24x7Levels As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkEnableLiveMeetingDVR As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkEnableLiveMeetingLevels As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    ''' <summary>
    ''' This is a plain Windows Forms ComboBox, unlike the GarnoDor ComboTextBox used for the other
    ''' choices on this form, so code written against ComboTextBox members does not carry over to
    ''' it.
    ''' </summary>
    Friend WithEvents cbEnvironment As System.Windows.Forms.ComboBox
    Friend WithEvents Label144 As GarnoDor.Controls.Label
    Friend WithEvents Label145 As GarnoDor.Controls.Label
    Friend WithEvents Label146 As GarnoDor.Controls.Label
    Friend WithEvents Label69 As GarnoDor.Controls.Label
    Friend WithEvents Label70 As GarnoDor.Controls.Label
    Friend WithEvents userAccountSalutationCheckbox As GarnoDor.Controls.CheckBox
    Friend WithEvents pgeTallerioVideo As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblGPSpacer1 As GarnoDor.Controls.Label
    Friend WithEvents lblTallerioVideoSettings As GarnoDor.Controls.Label
    Friend WithEvents cboGPMeetingListView As GarnoDor.Controls.ComboTextBox
    Friend WithEvents cboGPHomePageView As GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblGPMeetingListView As GarnoDor.Controls.Label
    Friend WithEvents lblGPHomepageView As GarnoDor.Controls.Label
    Friend WithEvents lblTallerioHost As GarnoDor.Controls.Label
    Friend WithEvents lblGPSitelabel As GarnoDor.Controls.Label
    ''' <summary>
    ''' This is a plain Windows Forms Button, unlike the GarnoDor and Infragistics controls around
    ''' it.
    ''' </summary>
    Friend WithEvents btnGPSyncLogs As System.Windows.Forms.Button
    Friend WithEvents chkEnableAutoPointSync As Infragistics.Win.UltraWinEditors.UltraCheckEditor

    ''' <summary>
    ''' Fixed masking text shown in place of a password; as a Const it is inlined at each use and
    ''' shared by every instance of the form.
    ''' </summary>
    Private Const PasswordPlaceholder As String = "*******"

    ''' <summary>
    ''' Kept in two separate fields; like every reference field declared here, each is Nothing until
    ''' the class assigns it.
    ''' </summary>
    Private moUserAccountCustomFieldsHelper As CustomFieldsHelper
    Private moDepartmentCustomFieldsHelper As CustomFieldsHelper
    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can bind to events on these two objects.
    ''' </summary>
    Private moGPClient As TallerioPlatformClient.GPDataClient
    Private moGPIntegration As TallerioIntegrationPresentationServiceRemote
    Private msAgencyLogoNewPath As String 'holds the path to the new logo in case the clerk clicks browse and then cancel

End Class
