' Connects the attachment form's lifecycle and control events to the worker methods in its other
' parts. OnLoad builds the remote presentation services and uses global settings and licence data
' to configure the e-signature client. It then subscribes to shared refresh events, which OnClosed
' removes, and loads the department, review and user lists. Closing goes through
' Close(QuietClose), whose flag tells OnClosing whether to prompt for a save; a cancelled prompt
' keeps the form open and skips the auto-unlock. Option Compare Text makes the string comparisons
' and Select Case tool keys here case-insensitive.
Option Compare Text

Imports MinuteTraq.GarnoDor.Win32
Imports System.Drawing.Imaging
Imports MinuteTraq.Win.Controls
Imports System.ComponentModel
Imports Infragistics.Shared
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinListView
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolbars
Imports System.Threading
Imports Keyoti.RapidSpell
Imports MinuteTraq.Win.Controls.Schedule
Imports M2Common
Imports System.Drawing.Printing

Imports System.Drawing
Imports System.Runtime.InteropServices
Imports Aspose.Words
Imports System.Linq
Imports ElteVia.PresentationModels
Imports ElteVia.RemoteClient
Imports ElteVia.Commands.Remote
Imports ElteVia.Commands.TaskManagement
Imports ElteVia.Services.Remote
Imports ElteVia.Services
Imports System.IO
Imports ElteVia.ViewModels
Imports ElteVia.Models.DtoModels
Imports ElteVia.Models.PresentationModels.AttachmentModels
Imports ElteVia.Models.PresentationModels.WorkflowModels
Imports ElteVia.Models.PresentationModels.MeetingModels
Imports CS.Common
Imports ElteVia.Models.DtoModels.WorkflowDtoModels
Imports Infragistics.Win.UltraWinTree
Imports ElteVia.Models.DtoModels.TallerioCoreLicenseModels

Partial Public Class frmAttachment
    Inherits MinuteTraq.GarnoDor.Controls.Form


    ''' <summary>
    ''' The base load runs first, then the services are built in dependency order: the e-signature
    ''' client needs both the global settings and the agency startup data. The refresh handlers are
    ''' attached before the initial refresh calls.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)

        ' The connected check is passed as a function, so anything the service does with it sees
        ' the connection state at the time of the call, not a value fixed at load.
        mAgencyService =
            New ElteVia.RemoteClient.AgencyPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo,
                                                             Function() Main.Data.Connected _
                                                             )
        ' Unlike the agency and settings services, this one is given a check that always returns
        ' True.
        mESignaturePresentationService =
            New ElteVia.RemoteClient.AttachmentPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo,
                                                                 Function() True
                                                                 )
        ' A single remote instance serves as both the e-signature and the attachment presentation
        ' service.
        mAttachmentPresentationService = mESignaturePresentationService

        mGlobalSettingsService =
            New ElteVia.RemoteClient.GlobalSettingsPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo,
                                                                     Function() Main.Data.Connected _
                                                                     )

        ' The settings are fetched synchronously during load, and the e-signature server address
        ' and API version are read from them by resource-defined keys.
        Dim lESignatureServiceSettings As ElteVia.PresentationModels.ServiceSettings =
                mGlobalSettingsService.GetGlobalSettings()
        ' The client gets the current user's name, the Email field of the user's account, the
        ' shared connection, the encrypted access token from the licence startup data, and the
        ' legacy authorization header.
        mESignatureRemoteService =
                New ElteVia.Services.Remote.ESignatureServiceRemoteClient(
                    New ElteVia.Services.Remote.ESignatureServiceRemoteClient.ESignatureServiceRemoteParameters With
                        {
                            .CurrentUserName = M2Common.Main.Master.CurrentUser.UserName,
                            .CurrentUserEmail = M2Common.Main.Master.CurrentUserAccount.FieldValueSafe(Of String)("Email"),
                            .MTConnection = M2Common.Main.Master.ConnectionInfo,
                            .ESignatureServer =
                                lESignatureServiceSettings.AllSettings(My.Resources.Resources.eSignatureServiceUri),
                            .ApiVersion =
                                lESignatureServiceSettings.AllSettings(My.Resources.Resources.eSignatureServiceVersion),
                            .EncryptedAccessTokens = mAgencyService.StartupData().LicenseInfo.
                                EncryptedESignatureAccessToken,
                            .LegacyAuthHeader = Main.Data.AuthorizationHeaderText
                        }
                        )

        ' These handlers attach the form to long-lived shared objects and must be detached in
        ' OnClosed, or those objects keep a reference to the closed form and keep calling into it.
        AddHandler Main.Data.RefreshDepartments, AddressOf RefreshDepartments
        AddHandler Main.App.RefreshESignature, AddressOf App_RefreshESignature

        ' The initial load calls the same handler the department event uses, with no data action
        ' and no row.
        RefreshDepartments(MTDataAction.None, Nothing)
        RefreshReviewDescriptions()
        RefreshUsers()

    End Sub


    ''' <summary>
    ''' Detaches exactly the two handlers attached in OnLoad.
    ''' </summary>
    Protected Overrides Sub OnClosed(e As EventArgs)
        MyBase.OnClosed(e)

        RemoveHandler Main.Data.RefreshDepartments, AddressOf RefreshDepartments
        RemoveHandler Main.App.RefreshESignature, AddressOf App_RefreshESignature
    End Sub

    ''' <summary>
    ''' Both event arguments are ignored; every notification re-reads the whole e-signature folder.
    ''' </summary>
    Private Sub App_RefreshESignature(iESignatureFolder As ESignatureFolderModel, iESignatureWorkItemUpdate As ESignatureWorkItemUpdateModel)
        RefreshESignatureFolder()
    End Sub


    Protected Overrides Sub OnActivated(e As EventArgs)
        MyBase.OnActivated(e)
        ' When this form is selected after another one was selected, we will hook into the key, mouse, pen, and touch 
        ' messaging of all controls contained by the fragment editor, on this form (and its contained controls). 
        ' Then redirect that messaging to the fragment editor.
        fragEditor.StartFormatHandling()
    End Sub
    Protected Overrides Sub OnDeactivate(e As EventArgs)
        MyBase.OnDeactivate(e)
        ' When another form is selected after this one is selected, remove our hooked in message handler.  
        ' Then this form no longer talks to the fragment editor's respective input handlers.
        fragEditor.StopFormatHandling()
    End Sub
    ''' <summary>
    ''' The save decision is made before the auto-unlock, so the lock is released only when the
    ''' close goes ahead. The base call comes last, so Closing event listeners see the final Cancel
    ''' value.
    ''' </summary>
    Protected Overrides Sub OnClosing(e As CancelEventArgs)

        If Not mfQuietClose Then
            'Prompt user to save unless told not to!  
            e.Cancel = (SaveRecord(True, True, False, False) = MsgBoxResult.Cancel) ' User tried to close, prompt them to save.
        End If

        ' If the user cancels the save prompt, the form stays open and keeps its lock.
        If mfAutoUnlock AndAlso Not e.Cancel Then
            AutoUnlock()
        End If

        MyBase.OnClosing(e)

    End Sub
    ' This method closes the form; with QuietClose set, OnClosing does not prompt the user to save.
    Public Shadows Sub Close(ByVal QuietClose As Boolean)
        ' The flag must be set before MyBase.Close, because Close raises Closing synchronously and
        ' OnClosing reads it there. The flag is never reset here.
        mfQuietClose = QuietClose
        MyBase.Close()
    End Sub

#Region "Command button..."
    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' The form closes only if the save was not cancelled, and it closes quietly because the
        ' record was just saved, so OnClosing does not prompt a second time.
        If SaveRecord(False, False, False, False) <> MsgBoxResult.Cancel Then Close(True)
    End Sub
#End Region

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        ' A non-quiet close, so OnClosing asks whether to save.
        Close(False)
    End Sub


#Region "Command button 2 ..."
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closes without any save prompt, discarding unsaved edits.
        Close(True)
    End Sub
#End Region


    Private Sub tbForm_BeforeToolDropdown(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.BeforeToolDropdownEventArgs) Handles tbForm.BeforeToolDropdown
        ' Establish the context of appropriate tool commands for the menu being dropped down.
        Select Case e.Tool.Key
            Case "WorkItem"
                ' Nothing for now.
            Case "AttachmentReview"
                ' AndAlso stops at lfReviewSelected, so the permission checks and field reads
                ' below never run on a Nothing row.
                Dim lReviewItem As M2Common.DB_1_0.AttachmentReviewRow = SelectedReviewItem
                Dim lfReviewSelected As Boolean = Not lReviewItem Is Nothing
                ' Complete and Comment share the same gate: the user must be allowed to move the
                ' item to Completed.
                tbForm.Tools("ReviewItemDelete").SharedProps.Enabled = lfReviewSelected AndAlso
                Main.Data.CanDelete(lReviewItem)
                tbForm.Tools("ReviewItemComplete").SharedProps.Enabled = lfReviewSelected AndAlso
                Main.Data.CanUpdateStatus(lReviewItem, AttachmentReviewStatus.Completed)
                tbForm.Tools("ReviewItemReject").SharedProps.Enabled = lfReviewSelected AndAlso
                Main.Data.CanUpdateStatus(lReviewItem, AttachmentReviewStatus.Returned)
                ' Reset needs both a status other than Pending and permission to set Pending. For
                ' example, an item already Pending keeps Reset disabled even when the permission
                ' check would pass.
                tbForm.Tools("ReviewItemReset").SharedProps.Enabled = lfReviewSelected AndAlso
                                                                lReviewItem.AttachmentReviewStatusID _
                                                                <> CInt(AttachmentReviewStatus.Pending) AndAlso
                                                                Main.Data.CanUpdateStatus(lReviewItem,
                                                                    AttachmentReviewStatus.Pending)
                ' Expanding a group only makes sense for items tied to a department, so rows with
                ' a null DepartmentID leave it disabled.
                tbForm.Tools("ReviewItemExpandGroup").SharedProps.Enabled = lfReviewSelected AndAlso
                                                                    Not lReviewItem.IsDepartmentIDNull

                tbForm.Tools("ReviewItemComment").SharedProps.Enabled = lfReviewSelected AndAlso
                Main.Data.CanUpdateStatus(lReviewItem, AttachmentReviewStatus.Completed)

            Case "Revision"
                Dim lRevision As M2Common.DB_1_0.DocRevisionRow = SelectedRevision
                Dim lfRevisionSelected As Boolean = Not lRevision Is Nothing
                tbForm.Tools("RevisionSaveCopy").SharedProps.Enabled = lfRevisionSelected
                ' Comparison needs Word formats on both sides: a docx revision against a pdf
                ' record is disabled. IsFileFormatNull is tested before moRecord.FileFormat is
                ' read, because a typed row property throws on a null column. Under Option Compare
                ' Text, "DOCX" also matches.
                tbForm.Tools("RevisionCompareToCurrent").SharedProps.Enabled = lfRevisionSelected AndAlso
                                                                               (lRevision.FileFormat = "doc" Or
                                                                                lRevision.FileFormat = "docx") AndAlso
                                                                               Not moRecord.IsFileFormatNull AndAlso
                                                                               (moRecord.FileFormat = "doc" Or
                                                                                moRecord.FileFormat = "docx")
        End Select


    End Sub
    Private Sub tbForm_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        ' Any exception thrown by a command is caught and shown in a message box, so a failing
        ' command does not escape the toolbar event.
        Try
            Select Case e.Tool.Key
                Case "FileSave" : SaveRecord(False, True, False, False)
                Case "EditDelete" : DeleteRecord()
                Case "AttachmentAddComment" : AddComment()
                Case "ReviewItemDelete" : ReviewItemDelete(Nothing)
                Case "ReviewItemSkip"
                    ' Each status change from the toolbar passes an empty comment.
                    ReviewItemStatusUpdate(AttachmentReviewStatus.Skipped, String.Empty)
                Case "ReviewItemComplete"
                    ReviewItemStatusUpdate(AttachmentReviewStatus.Completed, String.Empty)
                Case "ReviewItemReject"
                    ReviewItemStatusUpdate(AttachmentReviewStatus.Returned, String.Empty)
                Case "ReviewItemReset" : ReviewItemStatusUpdate(AttachmentReviewStatus.Pending, String.Empty)
                Case "ReviewItemExpandGroup"
                    ReviewItemExpand(Nothing)
                Case "ReviewItemComment"
                    ReviewItemComment(Nothing)
                Case "RevisionSaveCopy"
                    RevisionSaveCopy()
                Case "RevisionCompareToCurrent"
                    RevisionCompare()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Performing Command")
        End Try
    End Sub

#Region "Command button 4 activation..."

    ''' <summary>
    ''' The browse button and the path box's editor button share one file-picking routine.
    ''' </summary>
    Private Sub cmdBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        BrowseForFile()
    End Sub

#End Region

    Private Sub txtPath_EditorButtonClick(ByVal sender As Object,
                                          ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtPath.EditorButtonClick
        BrowseForFile()
    End Sub

    Private Sub cmdLockAndOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmdLockAndOpen.Click
        ' Lock and open the actual file so we can load it for editing.

        OpenFile(True)
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        ' Opens the file without taking the edit lock, unlike cmdLockAndOpen.
        OpenFile(False)
    End Sub
    Private Sub lnkConvertToNote_LinkClicked(ByVal sender As Object,
                                             ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkConvertToNote.LinkClicked
        ConvertToNote()
    End Sub

    Private Sub lnkConvertToPDF_LinkClicked(ByVal sender As System.Object,
                                            ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkConvertToPDF.LinkClicked
        ConvertToPDF()
    End Sub

    Private Sub lnkSaveAs_LinkClicked(ByVal sender As Object,
                                      ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSaveAs.LinkClicked
        SaveAs()
    End Sub

    Private Sub lnkLockedUserEmail_LinkClicked(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
        Handles lnkLockedUserEmail.LinkClicked
        ' Open up the email composer to message a user who has the edit lock on this attachment.
        On Error Resume Next
        Main.App.SendEmail(lnkLockedUserEmail.Text, Nothing, "Locked MinuteTraq Attachment", _
            "Title: " & moRecord.Title, EmailSendOption.MustEdit)
    End Sub


    Private Sub timLockInfo_Tick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles timLockInfo.Tick
        ' Pull the lock management information from the host MinuteTraq database.
        RequeryLockInfo()
    End Sub

    Private Sub lnkLockRefresh_LinkClicked(ByVal sender As Object,
                                           ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
        Handles lnkLockRefresh.LinkClicked
        ' A manual refresh does the same work as the periodic timer tick.
        RequeryLockInfo()
    End Sub

    Private Sub lnkRefreshESignatureLock_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) _
        Handles lnkRefreshESignatureLock.LinkClicked
        RefreshESignatureFolder()
    End Sub

    Private Sub cmdLockUnlock_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmdLockUnlock.Click
        ' The button caption decides the direction: a caption beginning with "Lock" locks,
        ' anything else unlocks. String.StartsWith is not affected by Option Compare Text, so a
        ' caption change alters this behaviour.
        LockUnlock(cmdLockUnlock.Text.StartsWith("Lock"))
    End Sub

    ''' <summary>
    ''' The handler is wired to the prepare-options control's Click event.
    ''' </summary>
    Private Sub cmdPreapre_Click(sender As Object, e As EventArgs) Handles cmbPrepareOptions.Click
        PrepareESignatureSubmission()
    End Sub

    Private Sub btnVoid_Click(sender As Object, e As EventArgs) Handles btnVoid.Click
        VoidESignatureSubmission()
    End Sub

    Private Sub txtTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTitle.TextChanged
        ' Runs on every keystroke in the title, keeping the headings in step with it.
        RefreshHeadings()
    End Sub

    Private Sub txtPath_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPath.ValueChanged
        ' A new path can change which open buttons apply and which include options are available.
        RefreshOpenButtons()
        RefreshIncludeOptions()
    End Sub

    Private Sub optIncludeAgenda_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optIncludeAgenda.ValueChanged
        ' Include options are refreshed and validated before the security options, because the
        ' agenda choice feeds into what security allows.
        RefreshIncludeOptions()
        ValidateIncludeOptions()
        RefreshSecurityOptions()
    End Sub

    Private Sub optIncludeLetter_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optIncludeLetter.ValueChanged
        ' Follows the same three-step order as the agenda option.
        RefreshIncludeOptions()
        ValidateIncludeOptions()
        RefreshSecurityOptions()
    End Sub

    Private Sub chkIncludeRange_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIncludeRange.CheckedChanged
        ' The range text box is usable only while its checkbox is both enabled and checked, so a
        ' disabled checkbox also disables the range.
        txtIncludeRange.Enabled = chkIncludeRange.Enabled AndAlso chkIncludeRange.Checked
    End Sub

    Private Sub optSecurity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSecurity.ValueChanged
        ' Here the order is reversed: security is refreshed and validated first, then the include
        ' options, since each set constrains the other.
        RefreshSecurityOptions()
        ValidateSecurityOptions()
        RefreshIncludeOptions()
    End Sub

End Class
