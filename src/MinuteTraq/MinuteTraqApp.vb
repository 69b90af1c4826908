Imports System.IO
Imports System.Threading
Imports MinuteTraq.Args
Imports M2Common
Imports MinuteTraq.BigFileTransfer
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil
Imports MinuteTraqMisc


Partial Public Class MinuteTraqApp
    Implements IDisposable

    Private Const pwBidTraqUsername As String = "<BIDTRAQ_USERNAME_KEY>"
    Private Const pwBidTraqPassword As String = "<BIDTRAQ_PASSWORD_KEY>"
    Private mfTallerioIntegrationEnabled As Boolean
    Private mfUseTallerioStreamingEngine As Boolean
    Private moTallerioSystemSettings As ElteVia.Models.PresentationModels.TallerioModels.SystemSettingsModel
#Region "Forms"
    Public MainForm As frmMain
    Public ActiveDirectorySync As frmActiveDirectorySync
    Public Agenda As frmAgenda
    Public Attachments As Hashtable
    Public ESignatureFolders As Hashtable
    Public BidTraqImport As frmBidTraqImport
    Public BudgetSource As frmBudgetSource
    Public BudgetSourceList As frmBudgetSourceList
    Public CommunicationList As frmCommunicationList
    Public Communication As frmCommunication
    Public Document As frmDocument
    Public Meeting As frmMeeting
    Public Minutes As frmMinutes
    Public Tag As frmTag
    Public UserAccount As frmUserAccount
#End Region
#Region "Duplicate Documents Methods"
    '''<summary>Duplicates the Resolution without the references to the original document, then opens it.</summary>
    Public Sub DuplicateRes(ByVal oRes As DB_1_0.ResolutionRow, customFields As ElteVia.PresentationModels.MeetingDocModels.MeetingDocCustomFieldsModel, DupAttachments As YesNoPrompt)
        Try
            ' All later edits (attachment file loads, deletions, sponsor removal) happen on a copy
            ' of the whole DataSet, so the source document's rows and cache are left as they were.
            ' The row is then looked up again so it refers to the copy, not the original table.
            Dim dsCopy As DB = DirectCast(oRes.Table.DataSet.Copy, DB)
            oRes = dsCopy.Resolution.FindByResolutionID(oRes.ResolutionID)
            If Not oRes.LegiFileTypeRow Is Nothing Then
                ' Duplicating an inactive legislative file type needs explicit confirmation. No
                ' stops before anything is copied.
                If oRes.LegiFileTypeRow.Inactive Then
                    Dim msgBoxIns As MsgBoxResult = MsgBox(oRes.LegiFileTypeRow.LegiFileTypeName & " is an inactive legislative file type. Are you sure that you want to duplicate this item?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Duplicating Inactive Legislative File Type")
                    If msgBoxIns = MsgBoxResult.No Then Exit Sub
                End If
            End If

            If DupAttachments = YesNoPrompt.Prompt Then
                ' Starts as No, so a document with no attachments ends up with DupAttachments set
                ' to No without asking.
                Dim nResponse As MsgBoxResult = MsgBoxResult.No
                Dim nCount As Integer = oRes.GetAttachmentRows.Length
                If nCount > 0 Then
                    ' AbortRetryIgnore (2) plus OkCancel (1) adds up to 3, the YesNoCancel button
                    ' set, so the user sees Yes, No and Cancel. Cancel ends the whole duplication.
                    nResponse = MsgBox("There are " & nCount & " attachments on this document." & Chr(13) & Chr(10) & _
                        "Do you want to duplicate the attachments also?", _
                        MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel, _
                        "Duplicate Attachments?")
                    If nResponse = MsgBoxResult.Cancel Then Exit Sub
                End If
                ' Any answer other than Yes, including no prompt at all, means the attachments are
                ' not duplicated.
                If nResponse = MsgBoxResult.Yes Then
                    DupAttachments = YesNoPrompt.Yes
                Else
                    DupAttachments = YesNoPrompt.No
                End If
            End If
            If DupAttachments = YesNoPrompt.Yes Then
                '*** Duplicate the attachment files
                Dim aryAttach As DataRow() = dsCopy.Attachment.Select("ResolutionID=" & oRes.ResolutionID & " AND FileFormat Is Not Null", "Sort, Title")
                For Each resAttRow As DB_1_0.AttachmentRow In aryAttach
                    Main.Data.AttachmentGet(resAttRow.AttachmentID)
                    Dim sPath As String = Main.Data.GetCachedFilePath(DataFileType.Attachment, resAttRow.AttachmentID)
                    resAttRow.FileData = MinuteTraqData.BigFileDataFromPath(sPath)
                    ' AcceptChanges marks the row Unchanged, so loading the file data does not
                    ' make the attachment count as Modified in the copy.
                    resAttRow.AcceptChanges()
                Next
            Else
                '*** Delete the attachments, their review comments and the attachment approvals
                DeleteAllRows(dsCopy.Attachment, , True)
                DeleteAllRows(dsCopy.AttachmentReview, , True)
                ' Only approval rows tied to an attachment are removed. The document's own
                ' approval rows stay in the copy.
                DeleteAllRows(dsCopy.ResolutionApproval, "AttachmentID Is Not Null", True)
            End If

            RemoveInvalidSponsors(oRes)

            'The customfields created at this pointe in time(frmDuplicateDocumentType) are meant to be simple key/value pairs that are not meant to be saved.
            'They are not the same as the custom fields on the document
            LegacyStorageHelper.StorePresentationModel(dsCopy, customFields, "DuplicatedCustomFields")
            ' ID 0 with the copied row opens the duplicate as a new document rather than as the
            ' source record.
            Main.App.OpenResolution(0, oRes.LegiFileTypeID, False, oRes)
        Catch ex As Exception
            ' Any failure is shown to the user, and no duplicate window is opened.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Duplicating Document")
        End Try
    End Sub

    ''' <summary>When duplicating a document, make sure that the sponsors added based on the DocType default are valid</summary>
    Private Sub RemoveInvalidSponsors(ByVal resolution As DB_1_0.ResolutionRow)
        ' Select returns a separate array, so rows can be removed from the table while looping
        ' over it.
        For Each sponsorRow As DB_1_0.ResolutionSponsorRow In CType(resolution.DS.ResolutionSponsor.Select("ResolutionID=" & resolution.ID), DB_1_0.ResolutionSponsorRow())
            ' A sponsor is dropped when its user is inactive or is not flagged as a sponsor. Both
            ' parts are evaluated because Or does not short-circuit.
            If sponsorRow.UserAccountRow.Inactive Or Not sponsorRow.UserAccountRow.Sponsor Then resolution.DS.ResolutionSponsor.RemoveResolutionSponsorRow(sponsorRow)
        Next
    End Sub
#End Region
#Region "Methods"
    ''' <Summary>
    ''' Returns Terminology Description of the DataFileType passed
    ''' </Summary>
    ''' <param name="type">User Document <see cref="DataFileType"/>
    ''' </param>    
    Public Function DataFileTypeToTerminology(ByVal type As DataFileType) As String

        ' Header types reuse the matching document term, trimmed, with " Header" appended. Any
        ' type not listed returns an empty string.
        Select Case type
            Case DataFileType.Agenda
                Return M2Common.Main.Master.Terminology.FullAgenda
            Case DataFileType.AgendaHeaderFooter
                Return M2Common.Main.Master.Terminology.FullAgenda.Trim() & " Header"
            Case DataFileType.PublicAgenda
                Return M2Common.Main.Master.Terminology.PublicAgenda
            Case DataFileType.PublicAgendaHeaderFooter
                Return M2Common.Main.Master.Terminology.PublicAgenda.Trim() & " Header"
            Case DataFileType.BoardAgenda
                Return M2Common.Main.Master.Terminology.BoardAgenda
            Case DataFileType.BoardAgendaHeaderFooter
                Return M2Common.Main.Master.Terminology.BoardAgenda.Trim() & " Header"
            Case DataFileType.StaffAgenda
                Return M2Common.Main.Master.Terminology.StaffAgenda
            Case DataFileType.StaffAgendaHeaderFooter
                Return M2Common.Main.Master.Terminology.StaffAgenda.Trim() & " Header"
            Case DataFileType.Minutes
                Return M2Common.Main.Master.Terminology.FullMinutes
            Case DataFileType.MinutesHeaderFooter
                Return M2Common.Main.Master.Terminology.FullMinutes.Trim() & " Header"
            Case DataFileType.PublicMinutes
                Return M2Common.Main.Master.Terminology.PublicMinutes
            Case DataFileType.PublicMinutesHeaderFooter
                Return M2Common.Main.Master.Terminology.PublicMinutes.Trim() & " Header"
            Case DataFileType.BoardMinutes
                Return M2Common.Main.Master.Terminology.BoardMinutes
            Case DataFileType.BoardMinutesHeaderFooter
                Return M2Common.Main.Master.Terminology.BoardMinutes.Trim() & " Header"
            Case DataFileType.StaffMinutes
                Return M2Common.Main.Master.Terminology.StaffMinutes
            Case DataFileType.StaffMinutesHeaderFooter
                Return M2Common.Main.Master.Terminology.StaffMinutes.Trim() & " Header"
            Case Else
                Return ""
        End Select
    End Function
#End Region

#Region "PreventSleep"
    ''' <summary>
    ''' ES_CONTINUOUS keeps the away-mode request in force for this thread until another call with
    ''' ES_CONTINUOUS changes it. Failures are ignored, so sleep may still occur.
    ''' </summary>
    Public Sub PreventSleep()
        Try
            'Prevent "Idle Sleep"
            SetThreadExecutionState(EXECUTION_STATE.ES_AWAYMODE_REQUIRED Or EXECUTION_STATE.ES_CONTINUOUS)
        Catch ex As Exception
            'Ignore Errors.
        End Try
    End Sub
#End Region
#Region "TallerioPlatformIntegrationEnabled"
    ''' <summary>Checks for the Tallerio license option that enables Platform-specific functionality/params.</summary>
    ''' <remarks>
    ''' License field name: OptTallerioIntegration.
    ''' License license type property name: TallerioIntegration (Could be made to use value like 2/3/10, etc.)
    ''' </remarks>
    Public ReadOnly Property TallerioPlatformIntegrationEnabled As Boolean
        Get
            Return Me.mfTallerioIntegrationEnabled
        End Get
    End Property
#End Region
#Region "UseTallerioStreamingEngine"
    ''' <summary>Checks for the Tallerio license option that utilizes the Streaming Engine.</summary>
    ''' <remarks>
    ''' License field name: OptTallerioStreamingEngine.
    ''' License license type property name: TallerioStreamingEngine (Could be made to use value like 2/3/10, etc.)
    ''' </remarks>
    Public ReadOnly Property UseTallerioStreamingEngine As Boolean
        Get
            Return Me.mfUseTallerioStreamingEngine
        End Get
    End Property
#End Region
#Region "TallerioSystemSettings"
    Public ReadOnly Property TallerioSystemSettings As ElteVia.Models.PresentationModels.TallerioModels.SystemSettingsModel
        Get
            Return Me.moTallerioSystemSettings
        End Get
    End Property
#End Region
#Region "DisableProperCasingGlobal"
    Public Property DisableProperCasingGlobal As Boolean
        Get
            Return M2Common.Main.Master.AgencySettings._DisableProperCasingGlobal
        End Get
        Set(value As Boolean)
            M2Common.Main.Master.AgencySettings._DisableProperCasingGlobal = value
            ' The static TextBox flag combines the global setting with the per-user edit option.
            ' It must be set after the global value is stored, because it reads that value back
            ' through Main.App.
            MinuteTraq.GarnoDor.Controls.TextBox.DisableProperCase = Main.App.DisableProperCasingGlobal OrElse Main.App.EditOptionDisableProperCasing
        End Set
    End Property
#End Region
#Region "BidTraqUserName"
    Public Property BidTraqUserName As String
        Get
            Return M2Common.Main.Master.AgencySettings.GetBidTraqUserName(pwBidTraqUsername)
        End Get
        Set(value As String)
            M2Common.Main.Master.AgencySettings.SetBidTraqUserName(value, pwBidTraqUsername)
        End Set
    End Property
#End Region
#Region "BidTraqPassword"
    Public Property BidTraqPassword As String
        Get
            Return M2Common.Main.Master.AgencySettings.GetBidTraqPassword(pwBidTraqPassword)
        End Get
        Set(value As String)
            M2Common.Main.Master.AgencySettings.SetBidTraqPassword(value, pwBidTraqPassword)
        End Set
    End Property
#End Region
#Region "ResolutionAutosizeFormWidth"
    Public Property ResolutionAutosizeFormWidth As Boolean
        Get
            ' Defaults to True when the user has never stored this setting.
            Return CBool(GetUserSetting("ResolutionAutosizeFormWidth", True))
        End Get
        Set(value As Boolean)
            SetUserSetting("ResolutionAutosizeFormWidth", value)
        End Set
    End Property
#End Region
#Region "TransferFileWithProgress"
    ''' <summary>Sends the specified data file to cache.</summary>
    ''' <param name="Direction">The direction to transfer the file in.</param>
    ''' <param name="FileType">The type of file to transfer.</param>
    ''' <param name="ID">An identifier for the file to transfer.</param>
    ''' <param name="LocalPath">The path on the local drive to transfer the file to/receive file from.</param>
    ''' <param name="ProgressStyle">The progress display style.</param>
    ''' <param name="Delay">The minimum number of milliseconds to wait for the transfer operation to complete before showing the progress bar.</param>
    ''' <returns>Returns True if successful.</returns>
    Public Shared Function TransferFileWithProgress(
        ByVal Direction As BigFileTransferDirection,        ' The direction of the transfer
        ByVal FileType As M2Common.DataFileType,            ' The type of file to transfer
        ByVal ID As Long,                                   ' An identifier for the file
        ByVal LocalPath As String,                          ' The path on the local drive to transfer the file to/receive file from
        ByVal ProgressStyle As BigFileTransferProgressStyle,   ' The progress display style
        ByVal OwnerWindow As System.Windows.Forms.IWin32Window, ' The owner window to be used for the progress display.
        Optional ByVal Delay As Integer = 2000,             ' The minimum number of milliseconds to wait for the transfer operation to complete before showing the progress bar.
        Optional UseRecovery As Boolean = False             ' Tells the big file transfer handler whether or not to use a recovery buffer to attempt operation when an error occurs
        ) As Boolean
        ' Wraps the single ID and path into one-element arrays for the multi-file overload.
        Return TransferFileWithProgress(Direction, FileType, {ID}, {LocalPath}, ProgressStyle, OwnerWindow, Delay, UseRecovery)
    End Function
    ''' <summary>Sends the specified data file to cache.</summary>
    ''' <param name="Direction">The direction to transfer the file in.</param>
    ''' <param name="FileType">The type of file to transfer.</param>
    ''' <param name="IDs">An array of identifiers for the file to transfer.</param>
    ''' <param name="LocalPaths">An array of paths where the files will be transferred to/from.</param>
    ''' <param name="ProgressStyle">The progress display style.</param>
    ''' <param name="Delay">The minimum number of milliseconds to wait for the transfer operation to complete before showing the progress bar.</param>
    ''' <returns>Returns True if successful.</returns>
    Public Shared Function TransferFileWithProgress(
        ByVal Direction As BigFileTransferDirection,        ' The direction of the transfer
        ByVal FileType As M2Common.DataFileType,            ' The type of file to transfer
        ByVal IDs() As Long,                                ' An identifier for the file
        ByVal LocalPaths() As String,                       ' The path on the local drive to transfer the file to/receive file from
        ByVal ProgressStyle As BigFileTransferProgressStyle,   ' The progress display style
        ByVal OwnerWindow As System.Windows.Forms.IWin32Window, ' The owner window to be used for the progress display.
        Optional ByVal Delay As Integer = 2000,             ' The minimum number of milliseconds to wait for the transfer operation to complete before showing the progress bar.
        Optional UseRecovery As Boolean = False             ' Tells the big file transfer handler whether or not to use a recovery buffer to attempt operation when an error occurs
        ) As Boolean

        ' Create the transfer controller object
        Dim Transfer As New BigFileTransfer(Main.Data, Direction, FileType, IDs, LocalPaths)
        ' Must be set before the thread starts, because the transfer reads it on the worker
        ' thread.
        Transfer.UseRecovery = UseRecovery

        ' Start the transfer thread
        Dim thr As New System.Threading.Thread(AddressOf Transfer.TransferFileThreadEntry)
        thr.Start()

        ' Wait a little while for it to finish
        thr.Join(Delay)

        ' Was the transfer successful?
        If thr.IsAlive Then
            ' Not finished -- Show the progress form and wait for it to close
            Dim Progress As New frmBigFileProgress(Transfer, ProgressStyle)
            ' ShowDialog blocks the caller until the progress form closes, so the result is read
            ' only after it does.
            Progress.ShowDialog(OwnerWindow)
        End If

        ' Determine the return value
        TransferFileWithProgress = Transfer.LastTransferResult
    End Function
#End Region
#Region "Email Notification Functions"
    ''' <summary>
    ''' Sends an email about the <paramref name="Resolution"/> to the given recipients,
    ''' with the provided <paramref name="Subject"/> and body.
    ''' </summary>
    Public Sub CreateEmail(ByVal Resolution As M2Common.DB_1_0.ResolutionRow,
                           ByVal ToList As String,
                           ByVal CCList As String,
                           ByVal Subject As String,
                           ByVal Body As String,
                           Optional ByVal SendOption As EmailSendOption = EmailSendOption.Auto)

        ' Returns without sending when there are no recipients at all. When only CC is given, it
        ' is moved to To so the message still has a primary recipient.
        If Util.Empty(ToList) AndAlso Util.Empty(CCList) Then Exit Sub
        If Util.Empty(ToList) AndAlso Not Util.Empty(CCList) Then
            ToList = CCList
            CCList = String.Empty
        End If

        Body += vbCrLf & vbCrLf & "Title: " & Resolution.ShortTitle &
                vbCrLf & "Department: " & Main.Data.Cache.Util.GetDepartmentName(Resolution.DepartmentID, "Unknown") &
                vbCrLf & "Category: " & Main.Data.Cache.Util.GetResolutionCategoryName(Resolution.ResolutionCategoryID, "Unknown")
        ' The meeting line is added only when the document has a meeting.
        If Not Resolution.IsMeetingIDNull Then
            Body += vbCrLf & "Meeting: " & Main.Data.Cache.Util.GetMeetingDescription(Resolution.MeetingID, _
                                                                                      "{MeetingGroupName} - {MeetingTypeName} - {MeetingDate:dddd, MMMM d, yyyy h:mm tt}",
                                                                                      Nothing)
        End If

        SendEmail(ToList, CCList, Subject, Body, SendOption)

    End Sub

    Public Sub CreateEmail(ByVal Resolution As M2Common.DB_1_0.ResolutionRow,
                           ByVal Subject As String,
                           ByVal Body As String,
                           Optional ByVal StageNum As Integer = 0,
                           Optional ByVal SendOption As EmailSendOption = EmailSendOption.Auto)
        Dim sEmail As String = String.Empty
        ' A StageNum of 0 means the document's current stage is used.
        If StageNum = 0 Then StageNum = Main.Data.Cache.Util.GetResolutionCurrentStage(CInt(Resolution.ResolutionID))
        ' With a stage number above zero, only that stage's approval rows are used and
        ' review-comment rows are left out. With zero (no current stage found), every approval row
        ' of the document is used, review comments included.
        Dim aryAppr As DB_1_0.ResolutionApprovalRow() = CType(Main.Data.Cache.ResolutionApproval.Select("ResolutionID = " & Resolution.ResolutionID &
                                          IIf(StageNum > 0, " AND WorkItemTypeID <> " & WorkItemType.ReviewComment & " AND StageNum=" & StageNum, String.Empty)), DB_1_0.ResolutionApprovalRow())
        EmailUtil.AppendEmailAddress(Main.Data.Cache.UserAccount.FindByUserID(Resolution.InitiatorUserID), sEmail)
        EmailUtil.AppendEmailAddress(Main.Data.Cache.UserAccount.FindByUserID(Resolution.PreparerUserID), sEmail)
        For Each oAppr As DB_1_0.ResolutionApprovalRow In aryAppr
            If Not oAppr.IsUserIDNull Then
                ' Each assigned approver is notified together with their delegates.
                For Each oUser As DB_1_0.UserAccountRow In Main.Data.Cache.UserAccount.Select(SQLIn("UserID", Main.Data.Cache.Util.GetUserAndDelegatesCSV(oAppr.UserID)))
                    EmailUtil.AppendEmailAddress(oUser, sEmail)
                Next
            ElseIf oAppr.WorkItemTypeID <> WorkItemType.ReviewComment Then
                For Each udRow As DB_1_0.UserDepartmentRow In Main.Data.Cache.UserDepartment.Select("DepartmentID=" & oAppr.DepartmentID & " And Approver=True")
                    EmailUtil.AppendEmailAddress(udRow.UserAccountRow, sEmail)
                Next
            End If
        Next
        ' Nothing is sent when no address was collected.
        If Not Util.Empty(sEmail) Then
            Body += vbCrLf & vbCrLf & "Title: " & Resolution.ShortTitle &
       vbCrLf & "Department: " & Main.Data.Cache.Util.GetDepartmentName(Resolution.DepartmentID, "Unknown") &
       vbCrLf & "Category: " & Main.Data.Cache.Util.GetResolutionCategoryName(Resolution.ResolutionCategoryID, "Unknown")
            If Not Resolution.IsMeetingIDNull Then
                Body += vbCrLf & "Meeting: " & Main.Data.Cache.Util.GetMeetingDescription(Resolution.MeetingID, _
           "{MeetingGroupName} - {MeetingTypeName} - {MeetingDate:dddd, MMMM d, yyyy h:mm tt}")
            End If
            SendEmail(sEmail, Nothing, Subject, Body, SendOption)
        End If
    End Sub
    Public Sub CreateEmail(ByVal Attachment As M2Common.DB_1_0.AttachmentRow, _
                           Subject As String, Body As String, Optional ByVal NewReviewersOnly As Boolean = False, Optional SendOption As EmailSendOption = EmailSendOption.Auto)
        Dim sEmail As String = String.Empty
        Dim aryRev As DB_1_0.AttachmentReviewRow() = Attachment.GetAttachmentReviewRows()
        Dim oResolution As DB_1_0.ResolutionRow = Main.Data.Cache.Resolution.FindByResolutionID(Attachment.ResolutionID)
        ' When NewReviewersOnly is set, the initiator and preparer are not notified. Only
        ' reviewers are.
        If Not oResolution Is Nothing AndAlso Not NewReviewersOnly Then
            ' Notify the Initiator and Preparer that there are new reviews of the attachment.
            EmailUtil.AppendEmailAddress(Main.Data.Cache.UserAccount.FindByUserID(oResolution.InitiatorUserID), sEmail)
            EmailUtil.AppendEmailAddress(Main.Data.Cache.UserAccount.FindByUserID(oResolution.PreparerUserID), sEmail)
        End If
        For Each oRev As DB_1_0.AttachmentReviewRow In aryRev
            ' With NewReviewersOnly, only review rows still in the Added state (not yet saved) are
            ' notified.
            If Not NewReviewersOnly OrElse oRev.RowState = DataRowState.Added Then
                If Not oRev.IsUserIDNull Then
                    For Each oUser As DB_1_0.UserAccountRow In Main.Data.Cache.UserAccount.Select(SQLIn("UserID", Main.Data.Cache.Util.GetUserAndDelegatesCSV(oRev.UserID)))
                        EmailUtil.AppendEmailAddress(oUser, sEmail)
                    Next
                Else
                    ' A review row with no user goes to all approvers of its department.
                    For Each udRow As DB_1_0.UserDepartmentRow In Main.Data.Cache.UserDepartment.Select("DepartmentID=" & oRev.DepartmentID & " And Approver=True")
                        EmailUtil.AppendEmailAddress(udRow.UserAccountRow, sEmail)
                    Next
                End If
            End If
        Next
        If sEmail.Length <> 0 Then
            Body += vbCrLf & vbCrLf & "Document: " & Attachment.ResolutionID &
                    vbCrLf & "Title: " & Attachment.Title
            SendEmail(sEmail, Nothing, Subject, Body, SendOption)
        End If
    End Sub
    Private Function GetEmailAddress(ByVal oUser As M2Common.DB_1_0.UserAccountRow) As String
        ' Returns an empty string for a missing, inactive or opted-out user, a user with no
        ' e-mail, or the current user, so senders are not mailed about their own actions.
        Return If(oUser Is Nothing OrElse oUser.Inactive OrElse oUser.IsEmailNull OrElse oUser.NoEmailNotices OrElse oUser.UserID = M2Common.Main.Master.CurrentUser.UserID,
                  String.Empty, oUser.Email)
    End Function
    Public Sub SendEmail(ByVal Recipients As String, ByVal RecipientsCC As String, ByVal Subject As String, ByVal Body As String, _
                                  Optional ByVal SendOption As EmailSendOption = EmailSendOption.Auto)
        Dim nEmailMethod As EmailNotificationMethod
        nEmailMethod = M2Common.Main.Master.AgencySettings.WorkflowEmailMethod
        ' SendOption can only change the agency method in these ways. NoOff turns Off into
        ' Automatic. NoEdit turns Manual into MTC. MustEdit always forces Manual. Auto keeps the
        ' agency setting.
        Select Case SendOption
            Case EmailSendOption.NoOff
                If nEmailMethod = EmailNotificationMethod.Off Then
                    nEmailMethod = EmailNotificationMethod.Automatic
                End If
            Case EmailSendOption.NoEdit
                If nEmailMethod = EmailNotificationMethod.Manual Then
                    nEmailMethod = EmailNotificationMethod.MTC
                End If
            Case EmailSendOption.MustEdit
                nEmailMethod = EmailNotificationMethod.Manual
        End Select

        ' Only Manual and MTC send anything from here. Any other method, including Automatic,
        ' falls through and sends nothing from this method.
        Select Case nEmailMethod
            Case EmailNotificationMethod.Manual
                LaunchMailTo(Recipients, RecipientsCC, Subject, Body)
            Case EmailNotificationMethod.MTC
                Main.Data.EmailSend(Nothing, Recipients, RecipientsCC, Nothing, Subject, Body, Nothing, Nothing, False)
        End Select
    End Sub
    Public Sub SendEmailIfNecessary(ByVal ds As M2Common.DB, _
                                            ByVal iRecordID As Long)
        Dim sTo As String
        Dim sCC As String
        Dim sSubject As String
        Dim sBody As String
        Dim sHTMLBody As String
        Dim oDR As DataRow

        If Not ds.Tables("EmailNotification") Is Nothing Then
            ' Only the first notification row for the record is used. Any further rows with the
            ' same RecordID are ignored.
            If ds.Tables("EmailNotification").Select("RecordID=" & iRecordID).Length > 0 Then
                oDR = ds.Tables("EmailNotification").Select("RecordID=" & iRecordID)(0)
                sTo = CStr(oDR("To"))
                sCC = CStr(oDR("CC"))
                sSubject = CStr(oDR("Subject"))
                sBody = CStr(oDR("TextBody"))
                sHTMLBody = CStr(oDR("HTMLBody"))
                ' Nothing is launched without a To address and at least one of the text or HTML
                ' bodies.
                If Not Util.Empty(sTo) Then
                    If Not Util.Empty(sBody) OrElse Not Util.Empty(sHTMLBody) Then
                        ' Falls back to mailto whenever Outlook is not the default mail client or
                        ' the agency has disabled the beta enhancements. The mailto path uses only
                        ' the text body.
                        If Not IsOutlookDefaultMailClient() OrElse M2Common.Main.Master.AgencySettings.DisableBetaEmailEnhancements Then
                            LaunchMailTo(sTo, sCC, sSubject, sBody)
                        Else
                            Dim sTempFilePath As String = Main.Data.CreateTempFile(".oft", "Email" & Now.ToString("yyMMdd"))
                            ' The temp file is deleted so that only its generated ".oft" name (a
                            ' six-digit year-month-day stamp) is reused for the message file.
                            IO.File.Delete(sTempFilePath)
                            CreateEmailMessageFile(sTo, sCC, sSubject, sHTMLBody, sBody, sTempFilePath)
                            ' Opens the .oft file with whatever program is associated with that
                            ' extension.
                            System.Diagnostics.Process.Start(sTempFilePath)
                        End If
                    End If
                End If
            End If
        End If
    End Sub
#End Region

#Region "Delete Functions"
    ''' <summary>Deletes the specified agenda.</summary>
    ''' <param name="AgendaID">The unique identifier of the agenda to delete.</param>
    Public Sub DeleteAgenda(ByVal AgendaID As Long)
        Try
            ' Confirmation comes before anything is touched. Any answer other than Ok cancels.
            If PromptDelete("Agenda", "Any items that are locked ONLY to this Agenda will be unlocked.") <> MsgBoxResult.Ok Then Exit Sub
            ' Only a saved agenda (ID above 0) is deleted from data and removed from the recent
            ' list.
            If AgendaID > 0 Then
                ' Don't try to delete a new (unsaved) agenda...
                Main.Data.AgendaDelete(AgendaID)
                PlaySound(M2Common.ApplicationSound.Deleted)
                ' Don't try to remove a new (unsaved) agenda...
                Main.App.RemoveMRU("A", AgendaID)
            End If
            ' Even if the Master data cache entry doesn't exist uet, we can still close the open form...
            If Not Agenda Is Nothing AndAlso Agenda.moRecord.AgendaID = AgendaID Then
                Agenda.Close(True)
            End If
        Catch ex As Exception
            ExBox(ex, MsgBoxStyle.Exclamation, "Error Deleting Agenda")
        End Try
    End Sub
    ''' <summary>Deletes the specified meetings minutes.</summary>
    ''' <param name="MinutesID">The unique identifier of the minutes to delete.</param>
    Public Sub DeleteMinutes(ByVal MinutesID As Long)
        Try
            ' Counts work items linked to items of these minutes. Nz turns a null Compute result
            ' into 0, so the plain prompt is used when there are none.
            Dim nCount As Integer = Util.Nz(Main.Data.Cache.ResolutionApproval.Compute("Count(ResolutionApprovalID)", M2Common.Util.SQLIn("MinutesItemID", Main.Data.Cache.MinutesItem, "MinutesID=" & MinutesID, "OriginMinutesItemID")), 0)
            If nCount > 0 Then
                If MsgBox("Any items that are locked ONLY to these minutes will be unlocked" &
                    ControlChars.CrLf & ControlChars.CrLf &
                    "There are " & nCount & " Work Items that were added from these Minutes and are linked to one or more of the items." & ControlChars.CrLf &
                    "Deleting the Minutes will NOT delete the Work Items so they will have to be removed separately." & ControlChars.CrLf & "" &
                    ControlChars.CrLf &
                    "Are you sure you want to continue to Delete the Minutes and un-link the Work Items?",
                    MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Confirm Deletion") <> MsgBoxResult.Ok Then
                    Exit Sub
                End If
            Else
                If PromptDelete("Minutes", "Any items that are locked ONLY to these minutes will be unlocked.") <> MsgBoxResult.Ok Then Exit Sub
            End If

            ' Only saved minutes (ID above 0) are deleted from data and removed from the recent
            ' list.
            If MinutesID > 0 Then
                ' Don't try to analyze if a new (unsaved) minutes would have been an MRU...
                Main.Data.MinutesDelete(MinutesID)
                PlaySound(M2Common.ApplicationSound.Deleted)
                ' Don't try to remove a new (unsaved) minutes...
                Main.App.RemoveMRU("M", MinutesID)
            End If
            ' Even if the Master data cache entry doesn't exist yet, we can still close the open form...
            If Not Minutes Is Nothing AndAlso Minutes.moRecord.MinutesID = MinutesID Then
                Minutes.Close(True)
            End If
        Catch ex As Exception
            ExBox(ex, MsgBoxStyle.Exclamation, "Error Deleting Minutes")
        End Try
    End Sub
#End Region
#Region "Open Functions"
    Public Sub OpenActiveDirectorySyncUtil()
        ' A single instance is kept. Later calls focus the open window instead of creating
        ' another.
        If ActiveDirectorySync Is Nothing Then
            ActiveDirectorySync = New frmActiveDirectorySync
            ActiveDirectorySync.MdiParent = MainForm
            ActiveDirectorySync.AuthenticateFromMinuteTraq(Main.Data)
            ActiveDirectorySync.Show()
            AddHandler ActiveDirectorySync.Closed, AddressOf Form_Closed
        Else
            ActiveDirectorySync.Focus()
        End If
    End Sub
    ''' <summary>Opens up the MinuteTraq Main form.</summary>
    Public Sub OpenMainForm()
        If MainForm Is Nothing Then
            ' Marks the current thread as the UI thread before the main form is created on it.
            ThreadChecker.SetUIThread()
            MainForm = New frmMain
            MainForm.Show()
            AddHandler MainForm.Closed, AddressOf Form_Closed
        Else
            MainForm.Focus()
        End If
    End Sub
    ''' <summary>Opens up the Agenda Wizard
    ''' </summary>
    ''' <param name="AgendaID">Must be included if</param>
    Public Sub OpenAgenda(Optional ByVal AgendaID As Integer = 0, Optional ByVal MeetingID As Integer = 0)
        If Agenda Is Nothing Then
            Agenda = DirectCast(OpenForm(New frmAgenda, True), frmAgenda)
            AddHandler Agenda.Closed, AddressOf Form_Closed
        Else
            Agenda.Focus()
        End If
        ' With no IDs given, the wizard's last meeting is reused only if it still exists, the user
        ' is a clerk for its department, and it belongs to the current meeting group.
        If AgendaID = 0 AndAlso MeetingID = 0 Then
            ' Try the last meeting ID (user presses F9 twice...)
            MeetingID = Me.AgendaWizardLastMeeting
            Dim mr As DB_1_0.MeetingRow = Main.Data.Cache.Meeting.FindByMeetingID(MeetingID)
            If mr Is Nothing OrElse Not M2Common.Main.Master.CurrentUserIsClerk(mr.DepartmentID) _
                    OrElse mr.DepartmentID <> M2Common.Main.Master.CurrentMeetingGroupID Then
                MeetingID = 0
            End If
        End If
        ' Otherwise the active meeting of the current meeting group found by MeetingDate order is
        ' used, if any.
        If AgendaID = 0 AndAlso MeetingID = 0 Then
            Dim mr As DB_1_0.MeetingRow = CType(Util.FindRow(Main.Data.Cache.Meeting, _
                "DepartmentID=" & M2Common.Main.Master.CurrentMeetingGroupID & " AND MeetingStatusID=" & MeetingStatus.Active, _
                "MeetingDate", DataViewRowState.CurrentRows), DB_1_0.MeetingRow)
            If Not mr Is Nothing Then MeetingID = mr.MeetingID
        End If
        ' OpenRecord is called even when both IDs are still 0.
        Agenda.OpenRecord(AgendaID, MeetingID)
    End Sub
    ''' <summary>Opens up the Document Editor Form for the Given Document Parameters </summary>
    ''' <param name="AttachmentID">ID of the Document to be Opened. May be null if No Document.</param>
    ''' <param name="Resolution">Resolution may be null if no framework Item to open.</param>
    ''' <param name="AttachmentType">AttachmentType enum Constant to Open. Default value is Main Document.</param>
    ''' <param name="Path">Optional path to Agenda file on local disk such as ForwardedMessage. Default value is Nothing.</param>
    ''' <param name="Title">Optional Title of Document given to be used in Document Create Wizard after opening. Default value is Nothing.</param>
    ''' <param name="LockAndEdit">Tells if an existing document should be locked and opened for editing. Default value is False.</param>
    ''' <param name="OpenReadOnly">Tells if document should be Opened in ReadOnly Mode. Default value is False meaning Lock With Edit.</param>
    ''' <param name="ResConfidential">Optional Confidential Setting of Resolution in Create Mode. Defaults to False.</param>
    Public Sub OpenAttachment(ByVal AttachmentID As Long, Optional ByVal Resolution As M2Common.DB_1_0.ResolutionRow = Nothing,
                              Optional ByVal AttachmentType As AttachmentType = MinuteTraq.AttachmentType.Main,
                              Optional ByVal Path As String = Nothing, Optional ByVal Title As String = Nothing,
                              Optional ByVal LockAndEdit As Boolean = False, Optional ByVal OpenReadOnly As Boolean = False,
                              Optional ByVal ResConfidential As Boolean = False)
        Dim attachment As frmAttachment = Nothing
        If AttachmentID <> 0 Then
            ' Open attachment windows are kept in a Hashtable keyed by AttachmentID. A missing key
            ' returns Nothing, so a new window is created. A second call for the same ID focuses
            ' the existing window instead.
            attachment = DirectCast(Attachments(AttachmentID), frmAttachment)
        End If
        If attachment Is Nothing Then
            attachment = DirectCast(OpenForm(New frmAttachment, True), frmAttachment)
            ' ID 0 (creating an attachment) is stored once saved under its new ID, so every
            ' create call opens its own window.
            If AttachmentID <> 0 Then RegisterAttachmentForm(attachment, AttachmentID)
            attachment.OpenRecord(AttachmentID, Resolution, AttachmentType, Path, Title, OpenReadOnly, ResConfidential)
            ' Locking applies only to an existing attachment, since a new one has nothing to check
            ' out.
            If AttachmentID <> 0 AndAlso LockAndEdit Then 'No checkout needed for attachment create.
                attachment.OpenFile(True) ' Make sure we lock with edit when lock and edit is specified (i.e. from search window)
            End If
        Else
            attachment.Focus()
        End If
    End Sub
    ''' <summary>The window is found by its attachment's ID (the first registered for an ID wins), as RegisterResolutionForm.</summary>
    Public Sub RegisterAttachmentForm(ByVal frm As frmAttachment, ByVal iAttachmentID As Long)
        If Attachments.ContainsKey(iAttachmentID) Then Return
        frm.Tag = iAttachmentID
        Attachments.Add(iAttachmentID, frm)
        AddHandler frm.Closed, AddressOf Form_Closed
    End Sub
    ''' <summary>Opens the E-Signature window for the attachment given in the open arguments.</summary>
    Public Sub OpenESignature(
        ByVal formOpenArgs As frmEsignatureOpenArgs)
        Dim esignature As frmESignature = Nothing
        ' Same keyed reuse as attachments: one window per AttachmentID, and ID 0 always gets a
        ' fresh, unstored window.
        If formOpenArgs.AttachmentID <> 0 Then
            esignature = DirectCast(ESignatureFolders(formOpenArgs.AttachmentID), frmESignature)
        End If
        If esignature Is Nothing Then
            esignature = DirectCast(OpenForm(New frmESignature, True), frmESignature)
            If formOpenArgs.AttachmentID <> 0 Then
                esignature.Tag = formOpenArgs.AttachmentID
                ESignatureFolders.Add(formOpenArgs.AttachmentID, esignature)
                AddHandler esignature.Closed, AddressOf Form_Closed
            End If
            esignature.OpenRecord(formOpenArgs)
        Else
            esignature.Focus()
        End If

    End Sub

    Public Sub OpenBidTraqImport()
        If BidTraqImport Is Nothing Then
            BidTraqImport = DirectCast(OpenForm(New frmBidTraqImport, True), frmBidTraqImport)
            AddHandler BidTraqImport.Closed, AddressOf Form_Closed
        Else
            BidTraqImport.Focus()
        End If
    End Sub
    ''' <summary>Opens window for specified Budget Source for editing and add New Record.</summary>
    Public Sub OpenBudgetSource(Optional ByVal BudgetSourceID As Integer = 0)
        If BudgetSource Is Nothing Then
            BudgetSource = DirectCast(OpenForm(New frmBudgetSource, True), frmBudgetSource)
            AddHandler BudgetSource.Closed, AddressOf Form_Closed
        Else
            BudgetSource.Focus()
        End If
        ' OpenRecord runs for both new and reused windows, so an open window switches to the
        ' requested record. ID 0 opens a new budget source.
        BudgetSource.OpenRecord(BudgetSourceID)
    End Sub
    ''' <summary>Opens the window that lists the Budget Sources.</summary>
    Public Sub OpenBudgetSourceList()
        If BudgetSourceList Is Nothing Then
            BudgetSourceList = DirectCast(OpenForm(New frmBudgetSourceList, True), frmBudgetSourceList)
            AddHandler BudgetSourceList.Closed, AddressOf Form_Closed
        Else
            BudgetSourceList.Focus()
        End If
    End Sub
    Public Sub OpenCommunicationList()
        If CommunicationList Is Nothing Then
            CommunicationList = DirectCast(OpenForm(New frmCommunicationList, True), frmCommunicationList)
            AddHandler CommunicationList.Closed, AddressOf Form_Closed
        Else
            CommunicationList.Focus()
        End If
    End Sub
    ''' <summary>Opens up the Communication Document form with the Given Communication ID.</summary>
    ''' <param name="CommunicationID">Communication ID for the Document to open, or 0 to create a new document.</param>    
    Public Sub OpenCommunication(Optional ByVal CommunicationID As Integer = 0)
        If Communication Is Nothing Then
            Communication = DirectCast(OpenForm(New frmCommunication, True), frmCommunication)
            AddHandler Communication.Closed, AddressOf Form_Closed
        Else
            Communication.Focus()
        End If
        ' As with budget sources, a reused window is switched to the requested record. 0 starts a
        ' new communication.
        Communication.OpenRecord(CommunicationID)
    End Sub
#End Region

End Class
