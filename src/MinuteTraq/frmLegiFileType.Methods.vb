' Edits one legislative file type (a MeetingDocTypeModel) through remote presentation services.
' OpenRecord creates the services on first use, calls SaveRecord(True) and stops if it returns
' Cancel, then fetches the record by ID or gets a new one, wraps it in ChangeTracked and has
' LoadFields fill every control from it. Every close path goes through Close(QuietClose), which
' sets mfQuietClose, and OnClosing reads that flag to decide whether to call SaveRecord(True),
' whose Cancel result keeps the form open. The Name constructor puts the form in on-the-fly mode,
' which hides Next and makes Close quiet.
Option Compare Text

Imports MinuteTraq
Imports MinuteTraq.MTCUtil
Imports MinuteTraq.GarnoDor.Controls.Windows
Imports MinuteTraqMisc.LookupModels.Publication
Imports ElteVia.Models.PresentationModels
Imports M2Common.Util
Imports M2Common.Model.Abstraction
Imports M2Common.Main
Imports M2Common
Imports M2Common.MeetingDocType
Imports Lookup = MinuteTraqMisc.LookupModels.Lookup
Imports System.ComponentModel
Imports System.Windows.Forms
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports MeetingDocTypeModels = ElteVia.Models.PresentationModels.MeetingDocTypeModels
Imports ElteVia.Models.PresentationModels.MeetingDocTypeModels
Imports ElteVia.RemoteClient
Imports ElteVia.Util
Imports DataHelper = M2Common.MeetingDocType.DataHelper
Imports MTC = MinuteTraqConstants.Main

Namespace Global.MinuteTraq
Partial Public Class frmLegiFileType
    Inherits GarnoDor.Controls.Form

#Region "Private Fields"
    ''' <summary>
    ''' Current record with change tracking; Record yields Nothing while this is Nothing.
    ''' </summary>
    Private mRecord As ChangeTracked(Of MeetingDocTypeModel)
    Private mService As MeetingDocTypePresentationServiceRemote
    Private mLegiFileService As MeetingDocPresentationServiceRemote
    ''' <summary>
    ''' Set only by Close(QuietClose) just before closing; True makes OnClosing skip its save call.
    ''' </summary>
    Private mfQuietClose As Boolean
    ''' <summary>
    ''' True only when built through the Name constructor.
    ''' </summary>
    Private mfOnTheFly As Boolean
#End Region

#Region "New Properties"
    Private ReadOnly Property Record As MeetingDocTypeModel
        Get
            Return mRecord?.Value
        End Get
    End Property
#End Region

#Region "Constructors, Initializers, and Destructors"
    ''' <summary>
    ''' The name is written after OpenRecord because LoadFields blanks the name box for a new record
    ''' and would overwrite it.
    ''' </summary>
    Public Sub New(Name As String)
        Me.New()
        mfOnTheFly = True
        OpenRecord(0)
        txtLegiFileTypeName.Text = Name
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)

        ' Printout and appendix lists share the LegiFile template filter; the discussion list
        ' below uses LegiFileDiscussion.
        TableToValueList(cboPrintoutTemplate, Main.Data.Cache.Template, "TemplateName", New TemplateUsage(TemplateType.LegiFile).GetDropdownFilter(Main.Data.Cache.Template.GetITemplates))

        TableToValueList(cboAppendixTemplateID, Main.Data.Cache.Template, "TemplateName", New TemplateUsage(TemplateType.LegiFile).GetDropdownFilter(Main.Data.Cache.Template.GetITemplates))
        ' A Nothing-valued first entry lets the appendix template be left unset; the discussion
        ' list gets a blank entry for the same purpose.
        cboAppendixTemplateID.Items.Insert(0, Nothing, "(None)")

        TableToValueList(cboDiscussionTemplateID, Main.Data.Cache.Template, "TemplateName", New TemplateUsage(TemplateType.LegiFileDiscussion).GetDropdownFilter(Main.Data.Cache.Template.GetITemplates))
        cboDiscussionTemplateID.Items.Insert(0, Nothing, String.Empty)

        ' Swaps the default words in the captions for the configured terminology.
        chkRequireBody.Text = chkRequireBody.Text.Replace("Body", Main.App.Terminology.LegislativeFileBody)
        chkRequireFinancialImpact.Text = chkRequireFinancialImpact.Text.Replace("Financial Impact", Main.App.Terminology.LegislativeFileFinancialImpact)

        chkRequireFunctionalCategory.Text = chkRequireFunctionalCategory.Text.Replace("Function", Main.App.Terminology.Function)

        Me.lblPrintoutTemplate.Text = Main.Master.Terminology.LegislativeFilePrintOut
    End Sub

    Protected Overrides Sub OnClosing(e As CancelEventArgs)
        If Not mfQuietClose Then
            e.Cancel = (SaveRecord(True) = MsgBoxResult.Cancel)
        End If
        MyBase.OnClosing(e)
    End Sub
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' The flag must be set before MyBase.Close, since OnClosing reads it during the close.
    ''' </summary>
    Public Sub Close(QuietClose As Boolean)
        mfQuietClose = QuietClose
        MyBase.Close()
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' Closes quietly after saving so OnClosing does not call SaveRecord again.
        If SaveRecord(False) <> MsgBoxResult.Cancel Then
            Close(True)
        End If
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        ' Quiet only in on-the-fly mode; otherwise OnClosing calls SaveRecord(True) first.
        Close(mfOnTheFly)
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Close(True)
    End Sub

    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
        ' Only a Yes result moves on to a blank new record.
        If SaveRecord(False) = MsgBoxResult.Yes Then
            OpenRecord(0)
        End If
    End Sub

    Private Sub tbForm_ToolClick(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        If e.Tool.Key = "FileSave" Then
            SaveRecord(False)
        End If
    End Sub
#End Region

#Region "Methods"
    Private Sub LoadFields()
        Dim fsAdditionalWhere As String = String.Empty
        ' New means no record yet or an ID not above zero, so ID 0 counts as new.
        Dim fNew As Boolean = mRecord Is Nothing OrElse Not mRecord.Value.ID > 0

        'Populate the Full Num Reset Policy combo box...
        TableToValueList(cboFormalNumResetPolicy.ValueList, Main.Data.Cache.FullNumResetPolicy, "FullNumResetPolicyName")

        'Populate the Committee combo box...
        If Not CType(Record.MeetingGroup, IWithIDLong).IsNullOrEmpty Then
            fsAdditionalWhere &= " OR (DepartmentID = " & Record.MeetingGroup.ID & ")"
        End If
        TableToValueList(Me.cboMeetingGroupID, Main.Data.Cache.Department, "DepartmentName", "(MeetingGroup=True And Inactive=False)" & fsAdditionalWhere, "DepartmentName")

        ' Value 0 stands for the global choice and is shown first in a distinct colour.
        cboMeetingGroupID.Items.Insert(0, 0, "Global  (Used by any Meeting Group)").Appearance.ForeColor = Color.DarkSlateBlue

        ' No filter; sorted by PassPercent.
        TableToValueList(Me.cboVotePassBasisID, Main.Data.Cache.VotePassBasis, "Name", "", "PassPercent")

        If fNew Then
            txtLegiFileTypeName.Value = String.Empty
            txtPluralName.Value = String.Empty
        Else
            txtLegiFileTypeName.Value = Record.Name
            txtPluralName.Value = Record.PluralName
        End If

        cboMeetingGroupID.Value = Record.MeetingGroup.IDOrEmptyString
        txtNumPrefix.Value = Ne(Record.NumberFormatInfo.Prefix)
        cboDiscussionTemplateID.SelectedValue = Record.DiscussionTemplate.IDOrEmptyString
        cboPrintoutTemplate.SelectedValue = Record.PrintoutTemplate.ID
        cboAppendixTemplateID.Value = Record.AppendixTemplate.IDOrEmptyString

        chkRequireBody.CheckedValue = Record.Requirements.Body
        chkRequireSponsor.CheckedValue = Record.Requirements.Sponsor
        chkRequireProject.CheckedValue = Record.Requirements.Project
        chkRequireFunctionalCategory.CheckedValue = Record.Requirements.FunctionalCategory
        chkRequireFinancialImpact.CheckedValue = Record.Requirements.FinancialImpact

        LoadUserFields()

        chkInactive.CheckedValue = Record.Inactive

        'Populate the Full Num Format combobox...

        If Not cboFullNumFormat.Items.Contains(Record.NumberFormatInfo.Format) Then
            cboFullNumFormat.Items.Add(Record.NumberFormatInfo.Format, Record.NumberFormatInfo.Format)
        End If
        cboFullNumFormat.Text = Record.NumberFormatInfo.Format

        ' Next shows only for a new record outside on-the-fly mode, and becomes the Enter-key
        ' button when shown.
        cmdNext.Visible = If(mfOnTheFly, False, fNew)
        AcceptButton = IIf(cmdNext.Visible, cmdNext, cmdOK)

        txtLegiFileTypeName.Focus()

        ' Non-managers get a read-only form with no accept button.
        [ReadOnly] = Not Main.Master.CurrentUser.Manager

        cmdOK.Enabled = CanSave
        cmdNext.Enabled = CanSave
        Me.tbForm.Tools("FileSave").SharedProps.Enabled = CanSave

        If [ReadOnly] Then AcceptButton = Nothing
        lblReadOnly.Visible = [ReadOnly]

        ' An empty vote pass basis clears the combo instead of selecting an ID.
        If CType(Record.VotePassBasis, IWithIDLong).IsNullOrEmpty Then
            cboVotePassBasisID.Value = Nothing
        Else
            cboVotePassBasisID.Value = Record.VotePassBasis.ID
        End If

        cboFormalNumResetPolicy.SelectedValue = Record.NumberFormatInfo.ResetPolicy

        ' Clerks, or users with any nonzero Admin value, may renumber.
        chkRenumber.Enabled = Main.Master.CurrentUser.Clerk OrElse Main.Master.CurrentUser.Admin <> 0

        ' Security values are converted to Byte to match the combo item values.
        cboResBodyPermissions.SelectedValue = CByte(Record.ResBodySecurity)
        cboResDiscussionPermissions.SelectedValue = CByte(Record.ResDiscussionSecurity)
        cboResCommentsPermissions.SelectedValue = CByte(Record.ResCommentsSecurity)
    End Sub

    Public Sub OpenRecord(LegiFileTypeID As Integer)
        ' Both services are built once, on the first OpenRecord, and receive a function for the
        ' connection state instead of its current value.
        If mService Is Nothing Then
            mService = New MeetingDocTypePresentationServiceRemote(Main.Master.ConnectionInfo, Function() Main.Data.Connected)
            mLegiFileService = New MeetingDocPresentationServiceRemote(Main.Master.ConnectionInfo, Function() Main.Data.Connected)
        End If

        ' Pending changes to the shown record go through SaveRecord first; a Cancel result keeps
        ' the current record loaded.
        If SaveRecord(True) <> MsgBoxResult.Cancel Then
            ' The Integer is used as a Boolean, so any nonzero ID loads that record and 0 creates
            ' a new one.
            If LegiFileTypeID Then
                Dim lLegiFileType As MeetingDocTypeModel = mService.GetByID(LegiFileTypeID)
                mRecord = New ChangeTracked(Of MeetingDocTypeModel)(lLegiFileType)
            Else
                Dim lLegiFileType As MeetingDocTypeModel = mService.GetNewMeetingDocType()
                mRecord = New ChangeTracked(Of MeetingDocTypeModel)(lLegiFileType)

                ' A new type defaults to the user's current meeting group.
                Record.MeetingGroup = New Lookup(Main.Master.CurrentMeetingGroupID)
            End If

            LoadFields()
        End If
    End Sub
#End Region


    Friend WithEvents Label9 As GarnoDor.Controls.Label
    Friend WithEvents Label10 As GarnoDor.Controls.Label



End Class
End Namespace
