' Declares the fields and constants of an e-signature form that derives from
' GarnoDor.Controls.Form and implements IMessageFilter, so that once it is registered it can
' inspect Windows messages before they reach their controls. Designer-created controls sit beside
' service references, a folder model, drag state for a recipient panel, a PDF viewer with a tag
' drag handler, and two annotation cache lists.
Option Strict On
Option Explicit On

Imports System.IO.Path
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid
Imports MinuteTraq.WordProcessingControls
Imports MinuteTraq.WordProcessingControls.Word
Imports MinuteTraq.ESignature
Imports MinuteTraq.ESignature.CESignature_Shared
Imports MinuteTraq.ESignature.frmESignature_Shared
Imports MinuteTraq.Controls
Imports MinuteTraq.Args
Imports System.Threading
Imports ElteVia.Models.RequestModels
Imports ElteVia.Models.ResponseModels
Imports ElteVia.PresentationModels
Imports System.ComponentModel
Imports MinuteTraq.GarnoDor.Displays
Imports ElteVia.Models
Imports ElteVia.PresentationServiceInterfaces
Imports ElteVia.Services.ServiceInterfaces
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces
Imports MinuteTraq.Kernel
Imports MinuteTraq.Kernel.Extensions
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Security.Cryptography
Imports System.Security.Permissions
Imports System.Web


<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmESignature
  Inherits GarnoDor.Controls.Form
  Implements IMessageFilter

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents imlStatus As System.Windows.Forms.ImageList
    Friend WithEvents ofdBrowse As System.Windows.Forms.OpenFileDialog
    Friend WithEvents frmResolutionReference_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents pbTile As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblHeading As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblReadOnly As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tbForm As MinuteTraq.GarnoDor.Controls.ToolBarsManager
    Friend WithEvents _frmAttachment_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAttachment_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAttachment_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAttachment_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents lblHeaderComment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tipMain As System.Windows.Forms.ToolTip
    Friend WithEvents timDragAnimation As System.Windows.Forms.Timer
    Friend WithEvents tip As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents chkSetSigningOrder As Infragistics.Win.UltraWinEditors.UltraCheckEditor

#End Region

#Region " Constants "

  ''' <summary>
  ''' These are VB constants, so their values are built into every place that uses them. Changing
  ''' one here changes the value at all of those places.
  ''' </summary>
  Private Const CExpirationDaysDefault As Int32 = 120
  Private Const CDaysBeforeExpirationReminderDefault As Int32 = 5

  Private Const ESIGNATURE_ACCESS_CREDNTIALS As String = "ESignatureAccessCredentials"
  Private Const ESIGNATURE_ENCRYPTED_ACCESS_TOKEN As String = "ESignatureEncryptedAccessToken"

#End Region



#Region " Private Class Variables "
  ''' <summary>
  ''' Holds the arguments the form was opened with. It stays Nothing until code assigns it.
  ''' </summary>
  Private mOpenArgs As frmEsignatureOpenArgs

  Private mESignaturePresentationService As IESignaturePresentationService

  Private mESignatureRemoteService As IESignatureRemoteService

  Private mGlobalSettingsService As IGlobalSettingsPresentationService
  Private mFolder As FolderEditModel
  ''' <summary>
  ''' Holds the drag offset as a Point. It is kept alongside _DragItem so the two can be read
  ''' together while a recipient panel is being dragged.
  ''' </summary>
  Private mDragOffset As Point
  Private mEncryptedAgencyToken As String
#End Region


#Region "Private Objects"

  Private _DragItem As ESignatureRecipientInputPanel

  Private mWasTaggingAttempted As Boolean

#End Region

#Region "Private Properties/Accessors"

    ''' <summary>
    ''' Because the field is declared WithEvents, any Handles clauses follow whichever viewer
    ''' instance is assigned here. Assigning a new instance moves those handlers to it.
    ''' </summary>
    Friend WithEvents mPDFViewer As FoxitPDFViewer

    Friend WithEvents mDragHandler As EsigTagDragHandler
    ''' <summary>
    ''' The committed and working lists hold the same element type but are separate fields. Changes
    ''' to one list do not affect the other.
    ''' </summary>
    Private _CommittedAnnotCollection As List(Of ESigAnnotCache)
    Private _WorkingAnnotCollection As List(Of ESigAnnotCache)
  ''' <summary>
  ''' Because the field is ReadOnly and has no initializer, it can only be assigned in a
  ''' constructor. If no constructor assigns it, it stays Nothing.
  ''' </summary>
  Private ReadOnly _InactiveImages As Dictionary(Of Image, Image)

#End Region


#Region "Private Constants"
  ''' <summary>
  ''' Standard Win32 message IDs compared against Message.Msg: &amp;H204 is 516 and &amp;H205 is
  ''' 517.
  ''' </summary>
  Private Const WM_RBUTTONDOWN As Int32 = &H204
  Private Const WM_RBUTTONUP As Int32 = &H205

  ''' <summary>
  ''' &amp;H100 is 256, the Win32 key-down message.
  ''' </summary>
  Private Const WM_KEYDOWN As Int32 = &H100

  ''' <summary>
  ''' &amp;H203 is 515, the left-button double-click message.
  ''' </summary>
  Private Const WM_LBUTTONDBLCLK As Integer = &H203

#End Region
End Class
