' Opens and tracks the child windows and modal dialogs of MinuteTraqApp. Most record and list
' windows are held one per field: an Open method builds the form through OpenForm, which checks
' the connection and parents it to MainForm, hooks Form_Closed, or else focuses the instance
' already open, and then loads the requested record. Task windows are instead keyed by task ID in
' Tasks, so several can be open at once. Form_Closed clears the matching field or collection entry
' by form Name, which is what lets the next Open call create a fresh window. Text comparison is in
' effect, so string tests here, such as the pdf check and the form-name Select Case, ignore case.
Option Compare Text

Imports MinuteTraq.MTCUtil
Imports M2Common.Util.DateUtil
Imports System.IO
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Threading
Imports M2Common.Util
Imports M2Common
Imports Tallerio.Construct
Imports Tallerio.MinuteTraq.ext.PluginFramework.Contracts

Imports Tallerio.MinuteTraq.GCSO.Diagnostics


Partial Public Class MinuteTraqApp

#Region "OpenForms"
    ''' <summary>
    ''' Reuses the single TaidenConfig window when it is open, otherwise creates it and hooks
    ''' Form_Closed so the field is cleared again when the window closes.
    ''' </summary>
    Public Sub OpenTaidenConfig(Optional ByVal TaidenConfigID As Int32 = 0)
        If TaidenConfig Is Nothing Then
            TaidenConfig = OpenForm(New frmTaidenConfig)
            ' OpenForm returns Nothing when the connection check fails or Show throws; leaving
            ' here keeps the field Nothing, so a later call tries to create the window again.
            If TaidenConfig Is Nothing Then Exit Sub
            AddHandler TaidenConfig.Closed, AddressOf Form_Closed
        Else
            TaidenConfig.Focus()
        End If
        ' Runs for both new and reused windows, so calling again with a different ID loads that
        ' record into the window already open.
        TaidenConfig.OpenRecord(TaidenConfigID)
    End Sub

    ''' <summary>
    ''' Allows one window per nonzero task ID, looked up in Tasks; with TaskID 0 a new window is
    ''' created on every call and is neither added to Tasks nor hooked to Form_Closed.
    ''' </summary>
    Public Sub OpenTask(Optional ByVal TaskID As Int64 = 0, Optional ByVal ResolutionID As Int64 = 0)
        Dim taskForm As frmTask = Nothing
        If TaskID <> 0 Then
            ' A Nothing result here takes the creation path below; any other result is treated as
            ' the window already open for this task.
            taskForm = Tasks(TaskID)
        End If
        If taskForm Is Nothing Then
            taskForm = OpenForm(New frmTask)
            If TaskID <> 0 Then
                ' The Tag carries the ID so Form_Closed can remove this entry from Tasks by the
                ' same key.
                taskForm.Tag = TaskID
                Tasks.Add(TaskID, taskForm)
                AddHandler taskForm.Closed, AddressOf Form_Closed
            End If
            ' Runs only for a newly created window, so ResolutionID has no effect when a window
            ' for the task is already open and is only focused.
            taskForm.OpenRecord(TaskID, ResolutionID)
        Else
            taskForm.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same single-instance pattern without a record to load; Form_Closed sets TaskList back to
    ''' Nothing, so the list is rebuilt after it closes.
    ''' </summary>
    Public Sub OpenTaskList()
        If TaskList Is Nothing Then
            TaskList = OpenForm(New frmTaskList)
            AddHandler TaskList.Closed, AddressOf Form_Closed
        Else
            TaskList.Focus()
        End If
    End Sub


    Public Sub OpenTemplateList()
        If TemplateList Is Nothing Then
            TemplateList = OpenForm(New frmTemplateList)
            AddHandler TemplateList.Closed, AddressOf Form_Closed
        Else
            TemplateList.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Resolution templates stored as xml (compared after ToLower) that carry a LegiFileTypeID open
    ''' in the resolution template editor with a hint on how to save; every other template, and ID
    ''' 0, goes to the single frmTemplate window.
    ''' </summary>
    Public Sub OpenTemplate(ByVal Kind As M2Common.TemplateKind, Optional ByVal TemplateID As Integer = 0, Optional ByVal allowLegacyTemplates As Boolean = False)

        ' AndAlso short-circuits, so an ID of 0 or less never reaches the cache lookup.
        If TemplateID > 0 AndAlso Main.Data.Cache.Template.FindByTemplateID(TemplateID).TemplateTypeID = M2Common.TemplateType.Resolution Then
            Dim t = Main.Data.Cache.Template.FindByTemplateID(TemplateID)
            If t IsNot Nothing AndAlso t.FileFormat.ToLower() = "xml" AndAlso t.IsLegiFileTypeIDNull() = False Then
                OpenResolutionTemplate(t.TemplateID, t.LegiFileTypeID, "After modifying this template you may save your changes by choosing Edit >> Save as Template")
                Exit Sub
            End If
        End If

        If Template Is Nothing Then
            ' Kind and allowLegacyTemplates reach the form through its constructor only when it is
            ' created; a reused window gets the new Kind through CurrentTemplateKind, and
            ' allowLegacyTemplates is not passed to it.
            Template = OpenForm(New frmTemplate(Kind, allowLegacyTemplates))
            AddHandler Template.Closed, AddressOf Form_Closed
        Else
            Template.CurrentTemplateKind = Kind
            Template.Focus()
        End If
        ' Runs on both paths, so the template ID is loaded into a new or reused window alike.
        Template.OpenRecord(TemplateID)
    End Sub

    ''' <summary>
    ''' Single template set list window, cleared by Form_Closed under the name frmTemplateSetList.
    ''' </summary>
    Public Sub OpenTemplateSetList()
        If TemplateSetList Is Nothing Then
            TemplateSetList = OpenForm(New frmTemplateSetList)
            AddHandler TemplateSetList.Closed, AddressOf Form_Closed
        Else
            TemplateSetList.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Single TemplateSet window; OpenRecord runs whether the window was just created or already
    ''' open, so a repeated call switches it to the new ID.
    ''' </summary>
    Public Sub OpenTemplateSet(Optional ByVal TemplateSetID As Integer = 0)
        If TemplateSet Is Nothing Then
            TemplateSet = OpenForm(New frmTemplateSet)
            AddHandler TemplateSet.Closed, AddressOf Form_Closed
        Else
            TemplateSet.Focus()
        End If
        TemplateSet.OpenRecord(TemplateSetID)
    End Sub

    ''' <summary>
    ''' Shows the transcript in the default browser at the web URL built from the ID, rather than in
    ''' a window of this application.
    ''' </summary>
    Public Sub OpenTranscript(ByVal TranscriptID As Integer)
        StandardUtil.LaunchURL(M2Common.Main.Master.GetWebURL(WebPages.Transcript, TranscriptID))
    End Sub

    ''' <summary>
    ''' Single user account list window, focused if already open.
    ''' </summary>
    Public Sub OpenUserAccountList()
        If UserAccountList Is Nothing Then
            UserAccountList = OpenForm(New frmUserAccountList)
            AddHandler UserAccountList.Closed, AddressOf Form_Closed
        Else
            UserAccountList.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Single UserAccount window; the record load after the If runs on both paths, so the open
    ''' window follows the last requested ID.
    ''' </summary>
    Public Sub OpenUserAccount(Optional ByVal UserAccountID As Int32 = 0)
        If UserAccount Is Nothing Then
            UserAccount = OpenForm(New frmUserAccount)
            AddHandler UserAccount.Closed, AddressOf Form_Closed
        Else
            UserAccount.Focus()
        End If
        UserAccount.OpenRecord(UserAccountID)
    End Sub

    ''' <summary>
    ''' Single workflow designer window, cleared by Form_Closed under the name frmWorkflowDesigner.
    ''' </summary>
    Public Sub OpenWorkflowDesigner()
        If WorkflowDesigner Is Nothing Then
            WorkflowDesigner = OpenForm(New frmWorkflowDesigner)
            AddHandler WorkflowDesigner.Closed, AddressOf Form_Closed
        Else
            WorkflowDesigner.Focus()
        End If
    End Sub

    Public Sub OpenTestForm(Optional ByVal TestID As Int32 = 0)

    End Sub

    Public Function OpenAbout() As DialogResult
        'Launches the About Box
        Dim aboutform As New frmAbout
        ' Passing False skips the connection check, so the about box opens even with no
        ' connection.
        Return OpenDialog(aboutform, False)
    End Function

    ''' <summary>
    ''' ConnectForm stays set only while the modal dialog is showing; a second call in that time
    ''' makes that dialog visible and focuses it, returning None instead of opening another one.
    ''' This dialog also skips the connection check.
    ''' </summary>
    Public Function OpenConnect() As DialogResult
        Dim res As DialogResult = DialogResult.None
        If ConnectForm Is Nothing Then
            ConnectForm = New frmConnect
            Try
                res = OpenDialog(ConnectForm, False)
            Finally
                ' Clearing the field in Finally means that even after an exception the next call
                ' builds a new connect dialog.
                ConnectForm = Nothing
            End Try
        Else
            ConnectForm.Visible = True
            ConnectForm.Focus()
        End If
        Return res
    End Function

    Public Function OpenListItemNotFound(ByVal ListName As String, ByVal EnteredText As String) As ListItemNotFoundResult
        Dim RecipientListItemNotFound As New frmListItemNotFound(ListName, EnteredText)
        ' Shown modally with MainForm as owner, bypassing OpenDialog and its connection check; the
        ' DialogResult from ShowDialog is returned as a ListItemNotFoundResult.
        Return RecipientListItemNotFound.ShowDialog(MainForm)
    End Function

    Public Function OpenInactiveItemFound(ByVal ListName As String, ByVal EnteredText As String) As InactiveItemFoundResult
        Dim InactiveListItemFound As New frmInactiveItemFound(ListName, EnteredText)
        ' Same as OpenListItemNotFound, returning the dialog result as an InactiveItemFoundResult.
        Return InactiveListItemFound.ShowDialog(MainForm)
    End Function

    ''' <summary>
    ''' Each of the three overloads hands its arguments to the matching frmChangePassword
    ''' constructor and shows it through OpenDialog with the connection check on.
    ''' </summary>
    Public Function OpenChangePassword(ByVal UserID As Long) As DialogResult
        Dim frm As New frmChangePassword(UserID)
        Return OpenDialog(frm)
    End Function

    Public Function OpenChangePassword(ByVal NewPassword As String, ByVal UserName As String) As DialogResult
        Dim frm As New frmChangePassword(NewPassword, UserName)
        Return OpenDialog(frm)
    End Function


    Public Function OpenChangePassword(ByVal fDontAskForOldPassword As Boolean) As DialogResult
        Dim frm As New frmChangePassword(fDontAskForOldPassword)
        Return OpenDialog(frm)
    End Function

    ''' <summary>
    ''' Picks the viewer by file format; when none is given it is derived from the path. PDF files,
    ''' in any letter case, open externally and ignore AutoSave, CheckDefaults and SavingDoc; any
    ''' other format goes to the Word editor dialog.
    ''' </summary>
    Public Function OpenEditDocument(ByVal Path As String, ByVal FileFormat As String, ByVal Title As String, ByVal AutoSave As Boolean, ByVal [ReadOnly] As Boolean, ByVal CheckDefaults As CheckDocDefaultsEnum, Optional ByVal SavingDoc As frmEditWordDocument.SavingDoc = Nothing) As DialogResult
        If FileFormat Is Nothing OrElse FileFormat.Length = 0 Then FileFormat = Util.GetFileFormat(Path)
        If FileFormat = "pdf" Then
            Return OpenEditPDFDocument(Path, Title, [ReadOnly])
        Else
            Return OpenEditWordDocument(Path, Title, AutoSave, [ReadOnly], CheckDefaults, SavingDoc)
        End If
    End Function

    ''' <summary>
    ''' True while the modal Word editor opened by OpenEditWordDocument is showing, since that
    ''' method sets EditWordDocument before the dialog and clears it afterward.
    ''' </summary>
    Public ReadOnly Property IsEditingInWord() As Boolean
        Get
            Try
                Return EditWordDocument IsNot Nothing
            Catch ex As Exception
                ' If reading EditWordDocument throws, a message containing "is in use" counts as
                ' still editing; any other exception gives False.
                If ex.Message.ToLower().Contains("is in use") Then
                    Return True
                End If
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The connection check is skipped, and the Finally clears EditWordDocument on every exit,
    ''' including exceptions, so IsEditingInWord turns False again once the dialog ends.
    ''' </summary>
    Public Function OpenEditWordDocument(ByVal Path As String, ByVal Title As String, ByVal AutoSave As Boolean, ByVal [ReadOnly] As Boolean, ByVal CheckDefaults As CheckDocDefaultsEnum, Optional ByVal SavingDoc As frmEditWordDocument.SavingDoc = Nothing) As DialogResult
        Try
            EditWordDocument = New frmEditWordDocument(Path, Title, AutoSave, [ReadOnly], CheckDefaults, SavingDoc)
            Return OpenDialog(EditWordDocument, False)
        Finally
            EditWordDocument = Nothing
        End Try
    End Function

    Public Function OpenEditPDFDocument(ByVal Path As String, ByVal Title As String, ByVal [ReadOnly] As Boolean) As DialogResult

        If [ReadOnly] Then
            ' In read-only mode Path is replaced by the temp file path returned from
            ' Main.Data.CreateTempFile, and that file gets the read-only attribute before it is
            ' launched.
            Path = Main.Data.CreateTempFile("pdf", Nothing, Path)
            File.SetAttributes(Path, IO.FileAttributes.ReadOnly)
        End If


        ' Process.Start hands the file to the shell's associated program and returns without
        ' waiting, so the OK below only means the launch started; an exception from Start reaches
        ' the caller.
        Process.Start(Path)


        Return DialogResult.OK

    End Function

    ''' <summary>
    ''' Returns the form's Selections only for an OK result; Cancel, a failed connection check
    ''' (None) or an error inside OpenDialog (No) all give Nothing.
    ''' </summary>
    Public Function OpenSelectRecipients(Optional ByVal Filter As String = "", Optional ByVal SelectedRecipients As DB_1_0.RecipientRow() = Nothing) As DB_1_0.RecipientRow()
        Dim frmSel As New frmSelectRecipients(Filter, SelectedRecipients)
        Dim Result As DialogResult = OpenDialog(frmSel)
        If Result = DialogResult.OK Then Return frmSel.Selections
        Return Nothing
    End Function

    Public Function OpenSettings() As DialogResult
        Return OpenSettings(SettingsMode.All)
    End Function

    Public Function OpenSettings(ByVal Mode As SettingsMode) As DialogResult
        Dim settingsForm As New frmSettings
        ' The result is taken before the form is closed and disposed; a form shown with ShowDialog
        ' is hidden, not disposed, when it closes, so disposal has to be done here.
        Dim res As DialogResult = OpenDialog(settingsForm, False)
        settingsForm.Close()
        settingsForm.Dispose()
        GC.Collect()
        Return res
    End Function

    Public Function OpenUserSettings() As DialogResult
        ' A new user settings form on every call, with no connection check.
        Return OpenDialog(New frmUserSettings, False)
    End Function

    Public Function OpenUserSettings(ByVal Mode As SettingsMode) As DialogResult
        Return OpenDialog(New frmSettings, False)
    End Function

    Public Function OpenMinutesIndex() As DialogResult
        ' The minutes index and archive dialogs pass True, so they return None without showing
        ' when CheckConnection fails.
        Return OpenDialog(New frmMinutesIndex, True)
    End Function

    Public Function OpenArchiveCD() As DialogResult
        Return OpenDialog(New frmArchiveCD, True)
    End Function


    Public Sub OpenRemoteAssistance()
        ' Runs the download behind Main.App.OpenLoading's "Loading..." screen; the worker closes
        ' that screen itself through CloseLoading before launching anything.
        Main.App.OpenLoading("Loading...", Sub() OpenRemoteAssistanceAsync(), Nothing)
    End Sub

    Private Sub OpenRemoteAssistanceAsync()
        'How we are doing remote assistance:
        '1. Download the latest copy of our remote access solution from $MIS -> 75_Notes_and_Troubleshooting -> MTCFiles -> MIBEVEL_QuickSupport.exe
        '2. Verify the file date/size is the same as our local copy (download not necessary if so)
        '3. Run it if it downloaded/exists
        '4. If no file found or there was an error, open browser to remote link

        Dim downloadDirectory = Main.Data.CachePath + "System"

        'Check that the directory exists
        If Not Directory.Exists(downloadDirectory) Then
            Directory.CreateDirectory(downloadDirectory)
        End If
        ' From here on the variable holds the full path of the executable, not the folder.
        downloadDirectory += "\MIBEVEL_QuickSupport.exe"

        'Download the support file
        Dim totalBytes As Integer = 0
        Dim readBytes As Integer = 0
        Try
            Dim req = DirectCast(System.Net.WebRequest.Create("https://downloads.vendor.example/Downloads/MIBEVEL_QuickSupport.exe"), System.Net.HttpWebRequest)

            'Check if the file exists
            If File.Exists(downloadDirectory) Then
                ' With a local copy present the request becomes conditional on its last write
                ' time; if the server has nothing newer it replies 304, which HttpWebRequest
                ' raises as a WebException caught below.
                req.IfModifiedSince = File.GetLastWriteTime(downloadDirectory)
            End If

            Dim resp = req.GetResponse()
            ' A zero or unknown (-1) content length writes nothing and leaves any existing copy in
            ' place.
            If resp.ContentLength > 0 Then
                Dim bytesOut(resp.ContentLength) As Byte
                Do
                    'Using a 1000 block size, read the bytes as they come into the buffer without exceeding the end point of the file
                    readBytes = resp.GetResponseStream().Read(bytesOut, totalBytes, Math.Min(1000, resp.ContentLength - totalBytes))
                    ' The loop ends when Read returns 0, which also happens once the requested
                    ' count drops to 0 at ContentLength; for example 2500 bytes are read as up to
                    ' 1000, 1000 and 500, then a zero-length read.
                    totalBytes += readBytes
                Loop While readBytes > 0
                If File.Exists(downloadDirectory) Then
                    'Delete the file if it already exists
                    File.Delete(downloadDirectory)
                End If
                File.WriteAllBytes(downloadDirectory, bytesOut)
            End If
        Catch ex1 As Exception
            ' A not-modified reply shows up as an exception whose message contains 304 and is not
            ' logged, so an up-to-date local copy is simply run; other errors are logged as
            ' critical, and an existing file is still used afterward.
            If Not ex1.Message.Contains("304") Then

                ExUtil.ExLog(ex1, MTErrorLevel.Critical, True)
            End If
        End Try


        ' The loading screen is closed on every path, after the download attempt and before the
        ' launch or the browser fallback.
        CloseLoading(Nothing)

        ' The support web page opens only when no local copy exists, whether the download failed
        ' or never returned content.
        If Not File.Exists(downloadDirectory) Then
            StandardUtil.LaunchURL("https://support.vendor.example/")
        Else
            Dim oP As New Process
            Process.Start(downloadDirectory)
        End If


    End Sub

    Public Function OpenUpdate(ByVal DownloadUrl As String, ByVal DownloadVer As String, ByVal DownloadVerDate As Date, ByVal DownloadSize As Int64) As DialogResult
        ' The update dialog requires a live connection and gets the download details through its
        ' constructor.
        Return OpenDialog(New frmUpdate(DownloadUrl, DownloadVer, DownloadVerDate, DownloadSize), True)
    End Function

    ''' <summary>
    ''' Shows frm as a non-modal MDI child and returns it; callers store the result in their
    ''' tracking field, so Nothing means no window was opened. A parent already set on frm is kept.
    ''' </summary>
    Public Function OpenForm(ByVal frm As Form, Optional ByVal fCheckConnection As Boolean = True) As Form
        If fCheckConnection AndAlso Not CheckConnection() Then Return Nothing
        If frm.MdiParent Is Nothing Then
            frm.MdiParent = MainForm
        End If
        Try
            frm.Show()
            Return frm
        Catch ex As Exception
            ' On a Show failure the message is shown and the form disposed, and Nothing tells the
            ' caller not to keep it.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error Opening Form")
            frm.Dispose()

            Return Nothing
        End Try
    End Function

    Public Function OpenDialog(ByVal frm As Form, Optional ByVal fCheckConnection As Boolean = True) As DialogResult


        ' Starts at No, so an exception from ShowDialog, reported in a message box, returns No,
        ' while a failed connection check returns None; callers that compare against OK treat both
        ' as failure.
        Dim result As DialogResult = DialogResult.No
        If fCheckConnection AndAlso Not CheckConnection() Then Return DialogResult.None
        Try
            ' Without a MainForm the dialog is shown with no owner.
            If MainForm Is Nothing Then
                result = frm.ShowDialog()
            Else
                result = frm.ShowDialog(MainForm)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error Opening Form")
        End Try
        Return result

    End Function

    ''' <summary>
    ''' Closes every MDI child from the array MdiChildren returns, so closing forms does not disturb
    ''' the loop; a child that cancels its close stays open and the final count makes the result
    ''' False. With no MainForm there is nothing to close and the result is True.
    ''' </summary>
    Public Function CloseAllForms() As Boolean
        If MainForm Is Nothing Then Return True
        Dim frmLst As Form() = MainForm.MdiChildren
        For Each frm As Form In frmLst
            frm.Close()
        Next
        Return MainForm.MdiChildren.Length <= 0
    End Function

#Region "Keep Track of Open Forms"
    ''' <summary>
    ''' Shared Closed handler for the tracked windows: it unhooks itself, then clears the reference
    ''' matched by form Name. Windows that can have several instances (attachments, e-signature
    ''' folders, process files, resolutions, resolution histories, tasks) are removed from their
    ''' collections by the key held in Tag; names not listed change nothing.
    ''' </summary>
    Private Sub Form_Closed(ByVal sender As Object, ByVal e As EventArgs)
        Dim frm As Form = DirectCast(sender, Form)
        RemoveHandler frm.Closed, AddressOf Form_Closed
        Select Case frm.Name
            Case "frmAgenda"
                Agenda = Nothing
            Case "frmActiveDirectorySync"
                ActiveDirectorySync = Nothing
            Case "frmAttachment"
                Attachments.Remove(frm.Tag)
            Case "frmESignature"
                ESignatureFolders.Remove(frm.Tag)
            Case "frmBidTraqImport"
                BidTraqImport = Nothing
            Case "frmBudgetSource"
                BudgetSource = Nothing
            Case "frmBudgetSourceList"
                BudgetSourceList = Nothing
            Case "frmBulkImport"
                BulkImport = Nothing
            Case "frmCommunicationList"
                CommunicationList = Nothing
            Case "frmCommunication"
                Communication = Nothing
            Case "frmCommunicationType"
                CommunicationType = Nothing
            Case "frmCommunicationTypeList"
                CommunicationTypeList = Nothing
            Case "frmContentFile"
                ContentFiles = Nothing
            Case "frmContentFileList"
                ContentFileList = Nothing
            Case "frmDashboard"
                Dashboard = Nothing
            Case "frmDepartmentList"
                DepartmentList = Nothing
            Case "frmDepartment"
                Department = Nothing
            Case "frmDistributionList"
                DistributionList = Nothing
            Case "frmDistributionListList"
                DistributionListList = Nothing
            Case "frmDocument"
                Document = Nothing
            Case "frmDocumentList"
                DocumentList = Nothing
            Case "frmDocumentImport"
                DocumentImport = Nothing
            Case "frmDocumentTypeList"
                DocumentTypeList = Nothing
            Case "frmDocumentType"
                DocumentType = Nothing
            Case "frmFunctionalCategoryList"
                FunctionalCategoryList = Nothing
            Case "frmFunctionalCategory"
                FunctionalCategory = Nothing
            Case "frmHistory"
                History = Nothing
            Case "frmLegalNoticeList"
                LegalNoticeList = Nothing
            Case "frmLegalNotice"
                LegalNotice = Nothing
            Case "frmLegalNoticeTypeList"
                LegalNoticeTypeList = Nothing
            Case "frmLegalNoticeType"
                LegalNoticeType = Nothing
            Case "frmLegiFileTypeList"
                LegiFileTypeList = Nothing
            Case "frmLegiFileType"
                LegiFileType = Nothing
            Case "frmLetters"
                Letters = Nothing
            Case "frmMediaList"
                MediaList = Nothing
            Case "frmMedia"
                Media = Nothing
            Case "frmMediaEncoderList"
                MediaEncoderList = Nothing
            Case "frmMediaEncoder"
                MediaEncoder = Nothing
            Case "frmMediaEventList"
                MediaEventList = Nothing
            Case "frmMediaEvent"
                MediaEvent = Nothing
            Case "frmMediaEventTypeList"
                MediaEventTypeList = Nothing
            Case "frmMediaEventType"
                MediaEventType = Nothing
            Case "frmMediaUpload"
                MediaUpload = Nothing
            Case "frmMediaVaultRouting"
                MediaVaultRouting = Nothing
            Case "frmMeetingList"
                MeetingList = Nothing
            Case "frmMeeting"
                Meeting = Nothing
            Case "frmMeetingLocationList"
                MeetingLocationList = Nothing
            Case "frmMeetingLocation"
                MeetingLocation = Nothing
            Case "frmMeetingTypeList"
                MeetingTypeList = Nothing
            Case "frmMeetingType"
                MeetingType = Nothing
            Case "frmMinutes"
                Minutes = Nothing
            Case "frmMinutesList"
                MinutesList = Nothing
            Case "frmMain"
                ' Closing the main window clears MainForm, so later dialogs open without an owner
                ' and CloseAllForms returns True, and then Word is shut down through QuitWord.
                MainForm = Nothing
                QuitWord()
            Case "frmOrgGroupType"
                Me.OrgGroupType = Nothing
            Case "frmOrgGroupTypeList"
                OrgGroupTypeList = Nothing
            Case "frmPlanner"
                Planner = Nothing
            Case "frmPDFPrintJobList"
                PDFPrintJobList = Nothing
            Case "frmProcessFile"
                ProcessFiles.Remove(frm.Tag)
            Case "frmProjectList"
                ProjectList = Nothing
            Case "frmProject"
                Project = Nothing
            Case "frmPublicHearingList"
                PublicHearingList = Nothing
            Case "frmPublicHearing"
                PublicHearing = Nothing
            Case "frmRecipient"
                Recipient = Nothing
            Case "frmRecipientList"
                RecipientList = Nothing
            Case "frmResolution"
                Resolutions.Remove(frm.Tag)

            Case "frmResolutionCategoryList"
                ResolutionCategoryList = Nothing
            Case "frmResolutionCategory"
                ResolutionCategory = Nothing
            Case "frmResolutionHistory"
                ResolutionHistories.Remove(frm.Tag)
            Case "frmResolutionList"
                ResolutionList = Nothing
            Case "frmResolutionSaveReasonList"
                ResolutionSaveReasonList = Nothing
            Case "frmResolutionSaveReason"
                ResolutionSaveReason = Nothing
            Case "frmSavedViewList"
                SavedViewList = Nothing
            Case "frmSavedView"
                SavedView = Nothing
            Case "frmTagList"
                TagList = Nothing
            Case "frmTag"
                Tag = Nothing
            Case "frmTaidenConfigList"
                TaidenConfigList = Nothing
            Case "frmTaidenConfig"
                TaidenConfig = Nothing
            Case "frmTask"
                Tasks.Remove(frm.Tag)
            Case "frmTaskList"
                TaskList = Nothing
            Case "frmTemplateList"
                TemplateList = Nothing
            Case "frmTemplate"
                Template = Nothing
            Case "frmTemplateSetList"
                TemplateSetList = Nothing
            Case "frmTemplateSet"
                TemplateSet = Nothing
            Case "frmTerminology"
                TerminologyList = Nothing
            Case "frmUserAccountList"
                UserAccountList = Nothing
            Case "frmVoteResults"
                VoteResult = Nothing
            Case "frmUserAccount"
                UserAccount = Nothing
            Case "frmWorkflowDesigner"
                WorkflowDesigner = Nothing
            Case "frmVotePassBasisList"
                VotePassBasisList = Nothing
            Case "frmVotePassBasis"
                VotePassBasis = Nothing
            Case "frmVoteList"
                VoteTerms = Nothing
            Case "frmDiagnosticConsole"
                DiagnosticConsole = Nothing
            Case "frmAccelaAutomationImport"
                AccelaAutomationImport = Nothing
        End Select

    End Sub
#End Region

#Region "DropDown Contents"
    ''' <summary>
    ''' Fills a grid value list from the cached resolution status table through ComboAnyStatus,
    ''' naming its ID and name columns and passing an empty string as the last argument.
    ''' </summary>
    Public Sub ComboResolutionStatus(ByVal itms As ValueListItemsCollection)
        ComboAnyStatus(itms, Main.Data.Cache.ResolutionStatus, "ResolutionStatusID", "ResolutionStatusName", String.Empty)
    End Sub

    Public Sub ComboMeetingStatus(ByVal itms As ValueListItemsCollection)
        ' Same fill for meeting statuses, passing "Any Status" as the last argument in place of
        ' the empty string used for resolutions.
        ComboAnyStatus(itms, Main.Data.Cache.MeetingStatus, "MeetingStatusID", "MeetingStatusName", "Any Status")
    End Sub


#End Region
#End Region

End Class
