' Declares the controls and private state of the partial form class frmResolution, which derives
' from the GarnoDor Form and implements IDiagnosticScriptHandler. Its fields keep an unaltered
' resolution row next to a separate working row. They also hold Boolean flags, the original status
' and template ID, references to remote presentation and auth results, and two typed lists of
' custom-field controls. Option Strict Off permits late binding and implicit narrowing conversions
' for the code here.
Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmResolution
	Inherits MinuteTraq.GarnoDor.Controls.Form
	Implements IDiagnosticScriptHandler

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	''' <summary>
	''' Declaring each control WithEvents lets Handles clauses anywhere in the class attach to its
	''' events, and assigning a new instance to the field moves those handlers to it automatically.
	''' </summary>
	Friend WithEvents lblInitiatorUserID As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents cboInitiatorUserID As MinuteTraq.GarnoDor.Controls.ComboTextBox
	Friend WithEvents lblDepartmentID As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents cboDepartmentID As MinuteTraq.GarnoDor.Controls.ComboTextBox
	Friend WithEvents lblResolutionCategoryID As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents txtShortTitle As MinuteTraq.GarnoDor.Controls.TextBox
	Friend WithEvents lblShortTitle As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents cboResolutionCategoryID As MinuteTraq.GarnoDor.Controls.ComboTextBox
	Friend WithEvents txtTitle As MinuteTraq.GarnoDor.Controls.SpellCheckTextBox
	Friend WithEvents lblTitle As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents lblTargetMeetingID As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents lblFinImpDescription As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents txtFinImpDescription As MinuteTraq.GarnoDor.Controls.TextBox
	Friend WithEvents chkFinImpAffectsBudget As MinuteTraq.GarnoDor.Controls.CheckBox
	''' <summary>
	''' dsMain is a typed M2Common.DB declared WithEvents like the controls, while dsOriginal below
	''' is a plain field, so no Handles clause can bind to dsOriginal.
	''' </summary>
	Friend WithEvents dsMain As M2Common.DB
	Friend WithEvents tbForm As MinuteTraq.GarnoDor.Controls.ToolBarsManager
	Friend WithEvents frmResolution_Fill_Panel As System.Windows.Forms.Panel
	''' <summary>
	''' UltraToolbarsDockArea is the Infragistics host for docked toolbars; one field exists for
	''' each of the four form edges.
	''' </summary>
	Friend WithEvents _frmResolution_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
	Friend WithEvents _frmResolution_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
	Friend WithEvents _frmResolution_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
	Friend WithEvents _frmResolution_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
	Friend WithEvents lblHeading As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents lblRevisionInfo As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents cmdSetStatus As Infragistics.Win.Misc.UltraDropDownButton
	Friend WithEvents pnlHeaderFields As System.Windows.Forms.Panel
	Friend WithEvents pnlHeaderDock As System.Windows.Forms.Panel
	Friend WithEvents pnlBody As MinuteTraq.GarnoDor.Controls.Panel
	Friend WithEvents pnlWarnings As System.Windows.Forms.Panel
	Friend WithEvents lblWarnings As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents lblResolutionBody As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents cmdClose As Infragistics.Win.Misc.UltraButton
	Friend WithEvents lblSponsors As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents cboMeetingID As MinuteTraq.GarnoDor.Controls.ComboTextBox
	Friend WithEvents lblStatus As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents pnlBodyBorder As System.Windows.Forms.Panel
	Friend WithEvents pnlFinImpInsert As MinuteTraq.GarnoDor.Controls.Panel
	Friend WithEvents lblFinImpInsert As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents pnlFinImp As MinuteTraq.GarnoDor.Controls.Panel
	Friend WithEvents pnlBodyHeading As MinuteTraq.GarnoDor.Controls.Panel
	Friend WithEvents pnlResLink As MinuteTraq.GarnoDor.Controls.Panel
	Friend WithEvents pnlResLinkInsert As MinuteTraq.GarnoDor.Controls.Panel
	Friend WithEvents lblResLinkInsert As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents lblResLink As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents lnkSyncAttachments As System.Windows.Forms.LinkLabel
	''' <summary>
	''' The four CSVBox fields numbered 1 to 4 each pair with the label of the same number.
	''' </summary>
	Friend WithEvents txtUserMultiSelect4 As MinuteTraq.GarnoDor.Controls.CSVBox
	Friend WithEvents lblUserMultiSelect4 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents txtUserMultiSelect2 As MinuteTraq.GarnoDor.Controls.CSVBox
	Friend WithEvents lblUserMultiSelect2 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents txtUserMultiSelect3 As MinuteTraq.GarnoDor.Controls.CSVBox
	Friend WithEvents lblUserMultiSelect3 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents txtUserMultiSelect1 As MinuteTraq.GarnoDor.Controls.CSVBox
	Friend WithEvents lblUserMultiSelect1 As MinuteTraq.GarnoDor.Controls.Label

	'Resolution Data Storage Variables:
	Private dsOriginal As M2Common.DB 'The original unaltered data object
	Private moOriginal As M2Common.DB_1_0.ResolutionRow   'The original unaltered data record
	Private moRecord As M2Common.DB_1_0.ResolutionRow	'The local working copy of the data record

	''' <summary>
	''' These Boolean flags start as False when the form is constructed and stay cleared until code
	''' sets them.
	''' </summary>
	Private mfQuietClose As Boolean
	Private mfLoading As Boolean
	Private mfSaving As Boolean
	Private msFileType As String

	''' <summary>
	''' Until assigned, the ResolutionStatus field holds the enum's zero value and the Long template
	''' ID holds 0.
	''' </summary>
	Private miOriginalStatus As M2Common.ResolutionStatus
	Private miOriginalTemplateID As Long
	Private mfXMLTemplateLoaded As Boolean

	Private miRevisionStep As Integer

	Private mfIsCheckingForPlacement As Boolean

	Friend WithEvents ctlResolutionLinkAutocomplete As ResolutionAutocompleteHelper

	Private mfWorkflowEditView As Boolean
	Private mfKeepWorkflowVisible As Boolean

	Private _IsDuplicate As Boolean

	''' <summary>
	''' Every service field starts as Nothing, so a call through one before it is assigned raises a
	''' NullReferenceException.
	''' </summary>
	Private mAgencyService As ElteVia.RemoteClient.AgencyPresentationServiceRemote
	Private mESignaturePresentation As ElteVia.Services.Interfaces.PresentationServiceInterfaces.IESignaturePresentationService
	Private mESignatureRemote As ElteVia.Services.Interfaces.PresentationServiceInterfaces.IESignatureRemoteService
	Private mGlobalSettingsService As ElteVia.PresentationServiceInterfaces.IGlobalSettingsPresentationService
	Private mAttachmentPresentation As ElteVia.Services.Interfaces.PresentationServiceInterfaces.IAttachmentPresentationService
	Private mLegiFileService As ElteVia.BLL.ILegiFileService

	''' <summary>
	''' The LegiFieldSecurityResult from LM.Auth.Models is likewise Nothing until assigned.
	''' </summary>
	Private mLegiFieldSecurity As LM.Auth.Models.LegiFieldSecurityResult

	Private mfOneTimeLoaded As Boolean

	'When auto locking
	''' <summary>
	''' Read as milliseconds, the unit of a Windows Forms Timer interval, 30000 is 30 seconds.
	''' </summary>
	Private Const CLockRefreshInterval As Integer = 30000
	''' <summary>
	''' In the same millisecond unit, 2000 is two seconds, which is fifteen times shorter than the
	''' 30000 refresh interval above.
	''' </summary>
	Private Const CAutoLockInterval As Integer = 2000

	Private Const ChangeFileType_Title As String = "Change File Type"
	''' <summary>
	''' This is a composite format string with only {0} and {1}, both placed between its two
	''' sentences. String.Format ignores extra arguments but throws a FormatException if fewer than
	''' two are supplied.
	''' </summary>
	Private Const ChangeFileType_Warning As String = "Changing the File Type will discard all current changes.{0}{1}Are you sure you want to continue?"

	''' <summary>
	''' The type names stand as declared: the file-type field is a
	''' MeetingDocTypePresentationServiceRemote and the resolution field is a
	''' MeetingDocPresentationServiceRemote.
	''' </summary>
	Private mCategoryWorkItemService As ElteVia.RemoteClient.CategoryWorkItemPresentationServiceRemote
	Private mLegiFileTypeService As ElteVia.RemoteClient.MeetingDocTypePresentationServiceRemote
	Private mResolutionService As ElteVia.RemoteClient.MeetingDocPresentationServiceRemote

	''' <summary>
	''' Both lists are typed by members nested in frmResolution and stay Nothing until a New List is
	''' assigned, so an Add before that fails with a NullReferenceException.
	''' </summary>
	Private mCustomFieldControls As System.Collections.Generic.List(Of frmResolution.ICustomFieldControl)
	Private mMultiSelectControls As System.Collections.Generic.List(Of frmResolution.MultiselectCustomFieldControl)

End Class
