' Declares the state of an attachment form built on the GarnoDor Form base: designer-managed
' controls arranged on general, editor, options and e-signature tab pages, plus private fields for
' the attachment row on display, a working file path with changed, read-only and auto-unlock
' flags, and references to several ElteVia presentation and remote services. No methods are
' declared, so any code that uses this form works through these fields as its shared state.
Imports MinuteTraq.GarnoDor.Controls
Imports Microsoft.Office.Interop
Imports ElteVia.Models.PresentationModels.AttachmentModels
Imports System.Threading
Imports M2Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAttachment
    Inherits GarnoDor.Controls.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so handlers written with Handles clauses attach to
    ''' whatever object the field holds. Assigning a new control to the field moves those handlers
    ''' to the new object.
    ''' </summary>
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents imlStatus As System.Windows.Forms.ImageList
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' As with any OpenFileDialog, FileName is meaningful only after ShowDialog returns
    ''' DialogResult.OK; a cancelled dialog leaves the previous value in place.
    ''' </summary>
    Friend WithEvents ofdBrowse As System.Windows.Forms.OpenFileDialog
    Friend WithEvents frmResolutionReference_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents pbTile As Infragistics.Win.UltraWinEditors.UltraPictureBox
    ''' <summary>
    ''' The five tab page fields below belong to this control. These are the general, editor,
    ''' options and e-signature pages, plus one UltraTabSharedControlsPage whose controls appear on
    ''' every tab.
    ''' </summary>
    Friend WithEvents tabMain As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents pgeGeneral As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pgeEditor As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    ''' <summary>
    ''' Controls placed on this shared page stay visible whichever tab is selected, so they must not
    ''' duplicate controls on the individual pages.
    ''' </summary>
    Friend WithEvents pgeShared As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents lblHeading As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblSize As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents grpPath As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblPath As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtPath As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents pgeOptions As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents grpInclude As Infragistics.Win.Misc.UltraGroupBox
    ''' <summary>
    ''' An UltraOptionSet holds a list of items of which at most one is checked at a time, like a
    ''' radio group.
    ''' </summary>
    Friend WithEvents optIncludeLetter As Infragistics.Win.UltraWinEditors.UltraOptionSet
    ''' <summary>
    ''' This check editor sits beside txtIncludeRange, the text box declared on the next line.
    ''' </summary>
    Friend WithEvents chkIncludeRange As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtIncludeRange As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents optIncludeAgenda As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents grpSecurity As Infragistics.Win.Misc.UltraGroupBox
    ''' <summary>
    ''' Four security labels follow this option set.
    ''' </summary>
    Friend WithEvents optSecurity As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents optFileUpload As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents lblSecurityPublic As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblSecurityInternal As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblSecurityDepartmental As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblSecurityPrivate As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblReadOnly As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' Toolbars managed by tbForm dock into the four _frmAttachment_Toolbars_Dock_Area fields
    ''' declared below, one for each form edge.
    ''' </summary>
    Friend WithEvents tbForm As MinuteTraq.GarnoDor.Controls.ToolBarsManager
    Friend WithEvents lblIncludeLetterID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblIncludeAgendaID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents _frmAttachment_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAttachment_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAttachment_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAttachment_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents lblHeaderComment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTitle As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtTitle As MinuteTraq.GarnoDor.Controls.TextBox
    ''' <summary>
    ''' dsMain is typed as M2Common.DB, which comes from the imported M2Common namespace.
    ''' </summary>
    Friend WithEvents dsMain As M2Common.DB
    Friend WithEvents pnlTitle As System.Windows.Forms.Panel
    Friend WithEvents pnlEditorBorder As System.Windows.Forms.Panel
    Friend WithEvents lnkConvertToNote As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSaveAs As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDepartmentID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboDepartmentID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    ''' <summary>
    ''' A single ToolTip component can supply tip text for any number of controls on the form.
    ''' </summary>
    Friend WithEvents tipMain As System.Windows.Forms.ToolTip
    Friend WithEvents lnkConvertToPDF As System.Windows.Forms.LinkLabel
    Friend WithEvents picPDF As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox1 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Label1 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents pgeESignature As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents cmbPrepareOptions As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblNotSentMessage As MinuteTraq.GarnoDor.Controls.Label
    ''' <summary>
    ''' An UltraFlowLayoutManager places the controls of its container one after another, wrapping
    ''' them as the container's width allows.
    ''' </summary>
    Friend WithEvents lmESignatureRecipientStatuses As Infragistics.Win.Misc.UltraFlowLayoutManager
    Friend WithEvents grpESignatureLocked As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lnkRefreshESignatureLock As System.Windows.Forms.LinkLabel
    Friend WithEvents lblESignatureProgress As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblSentForSigningOn As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents Label16 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents Label17 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblAttachmentESignatureLockedMsg As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents UltraPictureBox2 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents pnlESignatureStatusInfo As System.Windows.Forms.Panel
    Friend WithEvents lblESignatureFolderStatus As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents pnlRecipientsStatuses As System.Windows.Forms.Panel
    Friend WithEvents lblStatusESignatureStatusText As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lnkESignatureTab_RefresESignature As System.Windows.Forms.LinkLabel
    Friend WithEvents btnVoid As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lnkESignature_SaveCertificate As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkESignature_SaveSignedCopy As System.Windows.Forms.LinkLabel
    Friend WithEvents pbESignatureAdvertisement As PictureBox
    Friend WithEvents imgConverting As PictureBox


#Region " The Visual Basic form. "
    ' *****************************************************************************
    '
    ' File: frmAttachment.vb
    '
    ' Description: The main form class for the Attachment form. That form
    '  displays the metadata about an attachment and provides
    '  a button to open the attachment on the file system
    '
    ' *****************************************************************************

    Private Const eSignatureAdvertisementURL As String = "http://engage.example/LP-2016-02-ESignatures_learnmore.html"

    ''' <summary>
    ''' A class-level Const with no access modifier is Private in Visual Basic. Concatenation gives
    ''' a hyphenated result, for example "Minutes" &amp; SignedSuffix yields "Minutes-Signed".
    ''' </summary>
    Const SignedSuffix As String = "-Signed"
    ''' <summary>
    ''' Like SignedSuffix, this is Private, and "Minutes" &amp; CertSuffix yields "Minutes-Cert".
    ''' </summary>
    Const CertSuffix As String = "-Cert"

#End Region


#Region " Private vars.  "

    ' Data record being displayed in this panel
    Private moRecord As DB_1_0.AttachmentRow

    ' Quietly closing form withOUT a prompt to save changes
    Private mfQuietClose As Boolean

    ' Path to opened file
    Private msWorkPath As String

    ' Whether the user changed the file
    Private mfWorkFileChanged As Boolean


    '
    ' Info on the auto-unlock
    '

    ' - Determines if the file should be unlocked when closing the form
    '   (turned initially off when attachment viewer opens and turned on if 
    '   attachment editor opens)
    Private mfAutoUnlock As Boolean

    ' - MinuteTraq log subtype to use when unlocking on close
    Private moLog As DB_1_0.ResLogRow

    ' Info on the opened copy of the file

    ' True if the file is opened in Read Only mode
    Private mfOpenReadOnly As Boolean

#End Region


#Region " Constants. "
    ''' <summary>
    ''' Private single-character constants that code outside this class cannot reference.
    ''' </summary>
    Private Const CDept As String = "D"
    Private Const CUser As String = "U"
#End Region

    ''' <summary>
    ''' These controls are declared apart from the first block but are still WithEvents fields, so
    ''' Handles clauses work on them just the same.
    ''' </summary>
    Friend WithEvents lnkWatermark As System.Windows.Forms.LinkLabel
    Friend WithEvents fragEditor As MinuteTraq.GarnoDor.Controls.FragmentEditor
    Friend WithEvents pnlSnapshots As System.Windows.Forms.Panel
    Friend WithEvents Label4 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents gridSnapshots As MinuteTraq.GarnoDor.Controls.Grid
    ''' <summary>
    ''' A Splitter resizes the docked control just before it in the z-order. Its behaviour therefore
    ''' depends on the docking order of the neighbouring panels.
    ''' </summary>
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    ''' <summary>
    ''' This is the second splitter; like Splitter2, it resizes whichever docked control precedes it
    ''' in the z-order.
    ''' </summary>
    Friend WithEvents splitHistorySnapshots As System.Windows.Forms.Splitter

    ''' <summary>
    ''' This field is typed as a concrete remote client class, while the four service fields that
    ''' follow are typed as interfaces, so any implementation of those interfaces can be assigned to
    ''' them.
    ''' </summary>
    Private mAgencyService As ElteVia.RemoteClient.AgencyPresentationServiceRemote
    ''' <summary>
    ''' The service fields start as Nothing. Calling a member through one before it is assigned
    ''' raises a NullReferenceException.
    ''' </summary>
    Private mESignatureRemoteService As ElteVia.Services.Interfaces.PresentationServiceInterfaces.IESignatureRemoteService
    Private mESignaturePresentationService As ElteVia.Services.Interfaces.PresentationServiceInterfaces.IESignaturePresentationService
    ''' <summary>
    ''' This is an interface type, so the field can hold any object that implements
    ''' IAttachmentPresentationService.
    ''' </summary>
    Private mAttachmentPresentationService As ElteVia.Services.Interfaces.PresentationServiceInterfaces.IAttachmentPresentationService
    Private mGlobalSettingsService As ElteVia.PresentationServiceInterfaces.IGlobalSettingsPresentationService
    ''' <summary>
    ''' ESignatureFolderModel is written unqualified and is found through the AttachmentModels
    ''' Imports at the top of the file. It is Nothing until assigned.
    ''' </summary>
    Private mESignatureFolderModel As ESignatureFolderModel

    ''' <summary>
    ''' As a Friend field, IsResConfidential can be read and set by any code in the same assembly,
    ''' not just by this form. It starts as False.
    ''' </summary>
    Friend IsResConfidential As Boolean

#Region " Declarations - general vars. "

    ' True while recordset loading
    Private mbLoading As Boolean

#End Region

#Region " Review class declarations. "

    ' Row for the selected review
    Private moReview As DB_1_0.AttachmentReviewRow

#End Region

End Class
