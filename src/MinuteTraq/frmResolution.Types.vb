' Declares types nested in the frmResolution form: private enums for attachment grid columns and
' fragment editor visibility, a public Byte-based enum of server record status codes, and a
' private interface for custom field controls.
#Region " Imports "

Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.M2Common.DB_1_0
Imports ElteVia.Models.DataTransferObjects
Imports IO = System.IO
Imports ElteVia
Imports ElteVia.Interfaces.Presenters.Meeting
Imports MinutetraqDataClient
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports ElteVia.Models.DomainModels
Imports ElteVia.Models.PresentationModels.CustomFieldModels
Imports ElteVia.Interfaces.IManagers
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports System.Drawing.Printing
Imports MinutetraqGPTransferUtility
Imports MinuteTraq.GarnoDor.Security
Imports ElteVia.Models.PresentationModels
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinEditors
Imports MinutetraqGPTransferUtility.GPObjects
Imports ElteVia.Models.PresentationModels.MeetingModels
Imports MinutetraqDataClient.SqlServer
Imports ElteVia.Models
Imports MinuteTraqServices.Interfaces.Meeting
Imports MinuteTraq.My.Resources
Imports ElteVia.Presenters.Meeting


#End Region

Partial Public Class frmResolution
    Inherits GarnoDor.Controls.Form
    Implements IDiagnosticScriptHandler

    ''' <summary>
    ''' Members take implicit values 0 through 6 in declaration order, so inserting or reordering
    ''' members changes the numeric value of every member after that point.
    ''' </summary>
    Private Enum AttachmentGridColumns
        AttachmentID
        Visibility
        AttachmentType
        Title
        ReviewStatus
        Revision
        Progress
    End Enum

    ''' <summary>
    ''' Implicit values are Visible 0, Insertable 1 and Hidden 2.
    ''' </summary>
    Private Enum FragEditorVisibility
        Visible
        Insertable
        Hidden
    End Enum

    ''' <summary>
    ''' Values are stored as a Byte and set explicitly, so reordering members keeps their numbers,
    ''' but casting any other Byte gives a value with no named member.
    ''' </summary>
    Public Enum ServerRecordStatus As Byte
        None = 0
        Locked = 1
        LockedAndModified = 2
        Modified = 3
    End Enum

    ''' <summary>
    ''' Being private, only frmResolution's code can implement or use this interface, and Label is
    ''' its only member with a setter.
    ''' </summary>
    Private Interface ICustomFieldControl
        ReadOnly Property Control() As Control
        ReadOnly Property Field() As MeetingDocCustomFieldEditModel
        Property Label() As GarnoDor.Controls.Label
        Sub UpdateValueFromControl()
        ReadOnly Property TextValue() As String
    End Interface

End Class
