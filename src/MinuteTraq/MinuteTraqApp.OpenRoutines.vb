' Opens the application's windows, mostly one per kind: each routine creates the form through
' OpenForm while its class field is Nothing, hooks Form_Closed to its Closed event, and otherwise
' focuses the form already open. Editor routines then call OpenRecord in both branches, so one
' window is reused for whatever ID is passed. Resolutions, resolution histories and processed
' files are kept in keyed collections instead, one window per ID or path, so several can be open
' at once. The loader region pairs a modal Loading box with an asynchronous call that may end on
' another thread, using a shared lock and flag so an early completion still closes or suppresses
' the box. Letters and Minutes pick a default meeting when given neither a minutes ID nor a
' meeting ID.
Option Strict Off
Option Explicit On

Imports MinuteTraq
Imports M2Common.DB_1_0
Imports M2Common.Util
Imports M2Common.Data

Imports System.IO
Imports System.Windows.Forms

Imports Infragistics.Shared
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinToolbars

Imports Infragistics.Win.Misc
Imports MeetingStatus = M2Common.MeetingStatus
Imports TemplateType = M2Common.TemplateType


Namespace Global.MinuteTraq
Partial Public Class MinuteTraqApp


#Region " [ Open Routines ] "

    ''' <summary>
    ''' Builds a new form for the given row through OpenDialog on every call; no field keeps it, so
    ''' repeated calls are not merged into one window.
    ''' </summary>
    Public Sub OpenCommunication(ByVal oCommunication As CommunicationRow)
        OpenDialog(New frmCommunication(oCommunication), True)
    End Sub
    ''' <summary>
    ''' The first call creates the editor and hooks Closed; later calls reuse it while the field is
    ''' not Nothing. OpenRecord runs in both branches, so OpenCommunicationType() followed by
    ''' OpenCommunicationType(5) leaves one window, asked to load 0 and then 5.
    ''' </summary>
    Public Sub OpenCommunicationType(Optional ByVal CommunicationTypeID As Integer = 0)
        If CommunicationType Is Nothing Then
            CommunicationType = OpenForm(New frmCommunicationType, True)
            AddHandler CommunicationType.Closed, AddressOf Form_Closed
        Else
            CommunicationType.Focus()
        End If
        CommunicationType.OpenRecord(CommunicationTypeID)
    End Sub
    ''' <summary>
    ''' List windows follow the same pattern but take no record, so a repeat call only brings the
    ''' open list to the front.
    ''' </summary>
    Public Sub OpenCommunicationTypeList()
        If CommunicationTypeList Is Nothing Then
            CommunicationTypeList = OpenForm(New frmCommunicationTypeList, True)
            AddHandler CommunicationTypeList.Closed, AddressOf Form_Closed
        Else
            CommunicationTypeList.Focus()
        End If
    End Sub
    Public Sub OpenContentFile(Optional ByVal ContentFileID As Integer = 0)
        If ContentFiles Is Nothing Then
            ContentFiles = OpenForm(New frmContentFile, True)
            AddHandler ContentFiles.Closed, AddressOf Form_Closed
        Else
            ContentFiles.Focus()
        End If
        ContentFiles.OpenRecord(ContentFileID)
    End Sub
    Public Sub OpenContentFileList()
        If ContentFileList Is Nothing Then
            ContentFileList = OpenForm(New frmContentFileList, True)
            AddHandler ContentFileList.Closed, AddressOf Form_Closed
        Else
            ContentFileList.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Both IDs go to OpenRecord on every call, whether the window was just created or already
    ''' open.
    ''' </summary>
    Public Sub OpenDocument(Optional ByVal DocumentID As Integer = 0, Optional ByVal DocumentTypeID As Integer = 0)
        If Document Is Nothing Then
            Document = OpenForm(New frmDocument, True)
            AddHandler Document.Closed, AddressOf Form_Closed
        Else
            Document.Focus()
        End If
        Document.OpenRecord(DocumentID, DocumentTypeID)
    End Sub
    ''' <summary>
    ''' DocumentTypeID reaches only the constructor. If the list is already open it is focused and
    ''' the new type is not applied, so opening type 3 and then type 7 leaves the list built for
    ''' type 3.
    ''' </summary>
    Public Sub OpenDocumentList(ByVal DocumentTypeID As Integer)
        If DocumentList Is Nothing Then
            DocumentList = OpenForm(New frmDocumentList(DocumentTypeID), True)
            AddHandler DocumentList.Closed, AddressOf Form_Closed
        Else
            DocumentList.Focus()
        End If
    End Sub
    Public Sub OpenDocumentImport()
        If DocumentImport Is Nothing Then
            DocumentImport = OpenForm(New frmDocumentImport, True)
            AddHandler DocumentImport.Closed, AddressOf Form_Closed
        Else
            DocumentImport.Focus()
        End If
    End Sub

    Public Sub OpenBulkImporter()
        If BulkImport Is Nothing Then
            BulkImport = OpenForm(New frmBulkImport, True)
            AddHandler BulkImport.Closed, AddressOf Form_Closed
        Else
            BulkImport.Focus()
        End If
    End Sub
    Public Sub OpenAccelaAutomationImporter()
        If AccelaAutomationImport Is Nothing Then
            AccelaAutomationImport = OpenForm(New frmAccelaAutomationImport, True)
            AddHandler AccelaAutomationImport.Closed, AddressOf Form_Closed
        Else
            AccelaAutomationImport.Focus()
        End If
    End Sub
    Public Sub OpenDepartmentList()
        If DepartmentList Is Nothing Then
            DepartmentList = OpenForm(New frmDepartmentList, True)
            AddHandler DepartmentList.Closed, AddressOf Form_Closed
        Else
            DepartmentList.Focus()
        End If
    End Sub
    Public Sub OpenTerminologyList()
        If TerminologyList Is Nothing Then
            TerminologyList = OpenForm(New frmTerminology, True)
            AddHandler TerminologyList.Closed, AddressOf Form_Closed
        Else
            TerminologyList.Focus()
        End If
    End Sub
    Public Sub OpenDepartment(Optional ByVal DepartmentID As Integer = 0)
        If Department Is Nothing Then
            Department = OpenForm(New frmDepartment, True)
            AddHandler Department.Closed, AddressOf Form_Closed
        Else
            Department.Focus()
        End If
        Department.OpenRecord(DepartmentID)
    End Sub
    Public Sub OpenDistributionList(Optional ByVal DistributionListID As Integer = 0)
        If DistributionList Is Nothing Then
            DistributionList = OpenForm(New frmDistributionList, True)
            AddHandler DistributionList.Closed, AddressOf Form_Closed
        Else
            DistributionList.Focus()
        End If
        DistributionList.OpenRecord(DistributionListID)
    End Sub
    Public Sub OpenDistributionListList()
        If DistributionListList Is Nothing Then
            DistributionListList = OpenForm(New frmDistributionListList, True)
            AddHandler DistributionListList.Closed, AddressOf Form_Closed
        Else
            DistributionListList.Focus()
        End If
    End Sub
    Public Sub OpenDocumentTypeList()
        If DocumentTypeList Is Nothing Then
            DocumentTypeList = OpenForm(New frmDocumentTypeList, True)
            AddHandler DocumentTypeList.Closed, AddressOf Form_Closed
        Else
            DocumentTypeList.Focus()
        End If
    End Sub
    Public Sub OpenDocumentType(Optional ByVal DocumentTypeID As Integer = 0)
        If DocumentType Is Nothing Then
            DocumentType = OpenForm(New frmDocumentType, True)
            AddHandler DocumentType.Closed, AddressOf Form_Closed
        Else
            DocumentType.Focus()
        End If
        DocumentType.OpenRecord(DocumentTypeID)
    End Sub
    Public Sub OpenFunctionalCategoryList()
        If FunctionalCategoryList Is Nothing Then
            FunctionalCategoryList = OpenForm(New frmFunctionalCategoryList, True)
            AddHandler FunctionalCategoryList.Closed, AddressOf Form_Closed
        Else
            FunctionalCategoryList.Focus()
        End If
    End Sub
    Public Sub OpenFunctionalCategory(Optional ByVal FunctionalCategoryID As Integer = 0)
        If FunctionalCategory Is Nothing Then
            FunctionalCategory = OpenForm(New frmFunctionalCategory, True)
            AddHandler FunctionalCategory.Closed, AddressOf Form_Closed
        Else
            FunctionalCategory.Focus()
        End If
        FunctionalCategory.OpenRecord(FunctionalCategoryID)
    End Sub
    ''' <summary>
    ''' The record ID here is a Long and travels with a RecordType, so one history window serves
    ''' several kinds of record.
    ''' </summary>
    Public Sub OpenHistory(Optional ByVal iRecordType As RecordType = 0, Optional ByVal iRecordID As Long = 0)
        If History Is Nothing Then
            History = OpenForm(New frmHistory, True)
            AddHandler History.Closed, AddressOf Form_Closed
        Else
            History.Focus()
        End If
        History.OpenRecord(iRecordType, iRecordID)
    End Sub
    Public Sub OpenLegalNoticeList()
        If LegalNoticeList Is Nothing Then
            LegalNoticeList = OpenForm(New frmLegalNoticeList, True)
            AddHandler LegalNoticeList.Closed, AddressOf Form_Closed
        Else
            LegalNoticeList.Focus()
        End If
    End Sub
    Public Sub OpenLegalNotice(Optional ByVal LegalNoticeID As Integer = 0)
        If LegalNotice Is Nothing Then
            LegalNotice = OpenForm(New frmLegalNotice, True)
            AddHandler LegalNotice.Closed, AddressOf Form_Closed
        Else
            LegalNotice.Focus()
        End If
        LegalNotice.OpenRecord(LegalNoticeID)
    End Sub
    ''' <summary>
    ''' Shares the LegalNotice field with the ID overload, so a call with an ID and a call with a
    ''' row open into the same window; this overload hands the row itself to OpenRecord.
    ''' </summary>
    Public Sub OpenLegalNotice(ByVal oLegalNotice As LegalNoticeRow)
        If LegalNotice Is Nothing Then
            LegalNotice = OpenForm(New frmLegalNotice, True)
            AddHandler LegalNotice.Closed, AddressOf Form_Closed
        Else
            LegalNotice.Focus()
        End If
        LegalNotice.OpenRecord(oLegalNotice)
    End Sub

    Public Sub OpenLegalNoticeTypeList()
        If LegalNoticeTypeList Is Nothing Then
            LegalNoticeTypeList = OpenForm(New frmLegalNoticeTypeList, True)
            AddHandler LegalNoticeTypeList.Closed, AddressOf Form_Closed
        Else
            LegalNoticeTypeList.Focus()
        End If
    End Sub
    Public Sub OpenLegalNoticeType(Optional ByVal LegalNoticeTypeID As Integer = 0)
        If LegalNoticeType Is Nothing Then
            LegalNoticeType = OpenForm(New frmLegalNoticeType, True)
            AddHandler LegalNoticeType.Closed, AddressOf Form_Closed
        Else
            LegalNoticeType.Focus()
        End If
        LegalNoticeType.OpenRecord(LegalNoticeTypeID)
    End Sub
    Public Sub OpenVotePassBasisList()
        If VotePassBasisList Is Nothing Then
            VotePassBasisList = OpenForm(New frmVotePassBasisList, True)
            AddHandler VotePassBasisList.Closed, AddressOf Form_Closed
        Else
            VotePassBasisList.Focus()
        End If
    End Sub
    Public Sub OpenVotePassBasis(Optional ByVal VotePassBasisID As Integer = 0)
        If VotePassBasis Is Nothing Then
            VotePassBasis = OpenForm(New frmVotePassBasis, True)
            AddHandler VotePassBasis.Closed, AddressOf Form_Closed
        Else
            VotePassBasis.Focus()
        End If
        VotePassBasis.OpenRecord(VotePassBasisID)
    End Sub
    Public Sub OpenVoteResult()
        If VoteResult Is Nothing Then
            VoteResult = OpenForm(New frmVoteResults, True)
            AddHandler VoteResult.Closed, AddressOf Form_Closed
        Else
            VoteResult.Focus()
        End If
    End Sub
    Public Sub OpenVoteTerms()
        If VoteTerms Is Nothing Then
            VoteTerms = OpenForm(New frmVoteList, True)
            AddHandler VoteTerms.Closed, AddressOf Form_Closed
        Else
            VoteTerms.Focus()
        End If
    End Sub
    Public Sub OpenLegiFileTypeList()
        If LegiFileTypeList Is Nothing Then
            LegiFileTypeList = OpenForm(New frmLegiFileTypeList, True)
            AddHandler LegiFileTypeList.Closed, AddressOf Form_Closed
        Else
            LegiFileTypeList.Focus()
        End If
    End Sub
    Public Sub OpenLegiFileType(Optional ByVal LegiFileTypeID As Integer = 0)
        If LegiFileType Is Nothing Then
            LegiFileType = OpenForm(New frmLegiFileType, True)
            AddHandler LegiFileType.Closed, AddressOf Form_Closed
        Else
            LegiFileType.Focus()
        End If
        LegiFileType.OpenRecord(LegiFileTypeID)
    End Sub
    ''' <summary>
    ''' Both IDs are passed on as given, unless both are 0; then a default meeting is chosen in the
    ''' two steps below.
    ''' </summary>
    Public Sub OpenLetters(Optional ByVal MinutesID As Integer = 0, Optional ByVal MeetingID As Integer = 0)
        If Letters Is Nothing Then
            Letters = OpenForm(New frmLetters, True)
            AddHandler Letters.Closed, AddressOf Form_Closed
        Else
            Letters.Focus()
        End If
        ' First choice is the last meeting used (MinutesMakerLastMeeting), dropped back to 0 when
        ' that row is no longer in the cached Meeting table. A meeting 57 that has left the cache
        ' gives 0 and falls through to the next step.
        If MinutesID = 0 AndAlso MeetingID = 0 Then
            MeetingID = MinutesMakerLastMeeting
            If Main.Data.Cache.Meeting.FindByMeetingID(MeetingID) Is Nothing Then MeetingID = 0
        End If
        ' Still nothing: take the first of the meetings pending approval, sorted by MeetingDate
        ' ascending (Select's default direction), so the oldest pending meeting wins. With none
        ' pending, OpenRecord receives 0 and 0.
        If MinutesID = 0 AndAlso MeetingID = 0 Then
            Dim rows As MeetingRow() = Main.Data.Cache.Meeting.Select("MeetingStatusID=" & MeetingStatus.PendingApproval, "MeetingDate")
            If Not rows Is Nothing AndAlso rows.Length > 0 Then MeetingID = rows(0).MeetingID
        End If
        Letters.OpenRecord(MinutesID, MeetingID)
    End Sub

#Region " [ Loader ] "

    ''' <summary>
    ''' Reuses the Loading form while it exists and is not disposed, hands it the text and the async
    ''' action with its argument, then shows it modally. This call blocks until the box closes.
    ''' </summary>
    Public Sub OpenLoading(Optional ByVal Text As String = "Loading...", Optional ByVal AsyncAction As System.Threading.WaitCallback = Nothing, Optional ByVal AsyncArgs As Object = Nothing)
        ' A modal form that is closed is hidden rather than disposed, so the same instance can be
        ' shown again; a new one is made only when the field is empty or the form was disposed.
        If Loading Is Nothing OrElse Loading.IsDisposed Then
            Loading = New frmLoading()
        End If
        Loading.lblText.Text = Text
        Loading.AsyncAction = AsyncAction
        Loading.AsyncArgs = AsyncArgs
        ' The call the box waits for may have ended before it shows (CloseLoading then finds no
        ' window to close, or a Close that Mono drops before the box's modal loop runs): it is not
        ' shown, or it closes from its loop as soon as it is visible.
        Dim oLoading As frmLoading = Loading
        ' If CloseLoading has already recorded that the call ended, the flag is consumed and the
        ' box is never shown. Clearing it here keeps the next OpenLoading from being skipped as
        ' well. The check runs under LoadingLock so it cannot interleave with CloseLoading setting
        ' the flag.
        SyncLock LoadingLock
            If mfLoadingCallEnded Then mfLoadingCallEnded = False : Return
        End SyncLock
        ' Captures the local oLoading rather than the Loading field, so the handler acts on the
        ' form it was attached to. It runs on every visibility change but closes only once the
        ' form is visible and the flag is set. BeginInvoke posts Close to the message queue, so it
        ' runs from inside the modal loop once that loop is pumping.
        Dim onShown As EventHandler = Sub()
                                          SyncLock LoadingLock
                                              If oLoading.Visible AndAlso mfLoadingCallEnded Then oLoading.BeginInvoke(New MethodInvoker(AddressOf oLoading.Close))
                                          End SyncLock
                                      End Sub
        AddHandler oLoading.VisibleChanged, onShown
        ' Returns only after the box closes, whether through CloseLoading, the shown handler or
        ' the user.
        Loading.ShowDialog()
        ' The handler is removed after each showing so a reused form does not gather one handler
        ' per call.
        RemoveHandler oLoading.VisibleChanged, onShown
        ' Reset after the dialog ends so a flag set during this showing does not suppress the next
        ' OpenLoading.
        SyncLock LoadingLock
            mfLoadingCallEnded = False
        End SyncLock
    End Sub
    ''' <summary>
    ''' Shared lock guarding mfLoadingCallEnded between the UI thread and the thread on which the
    ''' async call completes.
    ''' </summary>
    Private Shared ReadOnly LoadingLock As New Object
    ''' <summary>
    ''' Set when an async call reports completion through CloseLoading with a non-Nothing
    ''' IAsyncResult. Cleared when OpenLoading consumes it before showing, or when its dialog ends.
    ''' </summary>
    Private Shared mfLoadingCallEnded As Boolean
    ''' <summary>
    ''' The signature fits System.AsyncCallback, so this can be passed as the completion callback of
    ''' an asynchronous call and may run on a worker thread. Passing Nothing closes the box without
    ''' recording that a call ended.
    ''' </summary>
    Public Shared Sub CloseLoading(ByVal ar As System.IAsyncResult)
        ' With On Error Resume Next, an error in any statement below is skipped and execution
        ' continues, so this callback does not throw to its caller.
        On Error Resume Next
        If ar IsNot Nothing Then
            SyncLock LoadingLock
                mfLoadingCallEnded = True
            End SyncLock
        End If
        ' Without a window handle there is nothing to close yet. The flag set above then lets
        ' OpenLoading skip the box or close it as soon as it becomes visible.
        If Main.App.Loading Is Nothing OrElse Not Main.App.Loading.IsHandleCreated Then Return
        ' From another thread, Invoke runs the close on the UI thread and waits for it; on the UI
        ' thread, Close is called directly.
        If Main.App.Loading.InvokeRequired Then
            Main.App.Loading.Invoke(New CloseDelegate(AddressOf CloseLoadingInvoke))
        Else
            Main.App.Loading.Close()
        End If
    End Sub
    ''' <summary>
    ''' Target of the CloseDelegate used above; it runs on the UI thread and reads Main.App.Loading
    ''' again at that moment.
    ''' </summary>
    Private Shared Sub CloseLoadingInvoke()
        Main.App.Loading.Close()
    End Sub

#End Region

    Public Sub OpenMediaList()
        If MediaList Is Nothing Then
            MediaList = OpenForm(New frmMediaList, True)
            AddHandler MediaList.Closed, AddressOf Form_Closed
        Else
            MediaList.Focus()
        End If
    End Sub
    ''' <summary>
    ''' An ID of 0 opens the media upload dialog through OpenMediaUpload.
    ''' </summary>
    Public Sub OpenMedia(Optional ByVal MediaID As Integer = 0)
        If MediaID = 0 Then
            OpenMediaUpload()
        End If
    End Sub
    Public Sub OpenMediaEncoderList()
        If MediaEncoderList Is Nothing Then
            MediaEncoderList = OpenForm(New frmMediaEncoderList, True)
            AddHandler MediaEncoderList.Closed, AddressOf Form_Closed
        Else
            MediaEncoderList.Focus()
        End If
    End Sub
    ''' <summary>
    ''' CreateOldEncoder reaches only the constructor, so it counts on the call that creates the
    ''' window; an encoder window already open keeps the mode it was built with.
    ''' </summary>
    Public Sub OpenMediaEncoder(Optional ByVal MediaEncoderID As Integer = 0, Optional ByVal CreateOldEncoder As Boolean = False)
        If MediaEncoder Is Nothing Then
            MediaEncoder = OpenForm(New frmMediaEncoder(CreateOldEncoder), True)
            AddHandler MediaEncoder.Closed, AddressOf Form_Closed
        Else
            MediaEncoder.Focus()
        End If
        MediaEncoder.OpenRecord(MediaEncoderID)
    End Sub
    Public Sub OpenMediaEventList()
        If MediaEventList Is Nothing Then
            MediaEventList = OpenForm(New frmMediaEventList, True)
            AddHandler MediaEventList.Closed, AddressOf Form_Closed
        Else
            MediaEventList.Focus()
        End If
    End Sub
    Public Sub OpenMediaEvent(Optional ByVal MediaEventID As Integer = 0)
        If MediaEvent Is Nothing Then
            MediaEvent = OpenForm(New frmMediaEvent, True)
            AddHandler MediaEvent.Closed, AddressOf Form_Closed
        Else
            MediaEvent.Focus()
        End If
        MediaEvent.OpenRecord(MediaEventID)
    End Sub
    Public Sub OpenMediaEventTypeList()
        If MediaEventTypeList Is Nothing Then
            MediaEventTypeList = OpenForm(New frmMediaEventTypeList, True)
            AddHandler MediaEventTypeList.Closed, AddressOf Form_Closed
        Else
            MediaEventTypeList.Focus()
        End If
    End Sub
    Public Sub OpenMediaEventType(Optional ByVal MediaEventTypeID As Integer = 0)
        If MediaEventType Is Nothing Then
            MediaEventType = OpenForm(New frmMediaEventType, True)
            AddHandler MediaEventType.Closed, AddressOf Form_Closed
        Else
            MediaEventType.Focus()
        End If
        MediaEventType.OpenRecord(MediaEventTypeID)
    End Sub
    Public Sub OpenMediaUpload()
        OpenDialog(New frmMediaUpload, True)
    End Sub
    ''' <summary>
    ''' OpenRecord takes no argument here and runs after every create or focus.
    ''' </summary>
    Public Sub OpenMediaVaultRouting()
        If MediaVaultRouting Is Nothing Then
            MediaVaultRouting = OpenForm(New frmMediaVaultRouting, True)
            AddHandler MediaVaultRouting.Closed, AddressOf Form_Closed
        Else
            MediaVaultRouting.Focus()
        End If
        MediaVaultRouting.OpenRecord()
    End Sub
    ''' <summary>
    ''' The media row comes from the cache and is passed to the form as found, which is Nothing for
    ''' an ID not in the cache. A form shown with ShowDialog is not disposed when it closes, which
    ''' is why Dispose follows.
    ''' </summary>
    Public Sub OpenUploadTranscript(ByVal iMediaID As Integer)
        Dim transcriptform As New frmTranscriptUpload(Main.Data.Cache.Media.FindByMediaID(iMediaID))
        transcriptform.ShowDialog()
        transcriptform.Dispose()
    End Sub

    ''' <summary>
    ''' Returns the main form's media viewer, or Nothing while there is no main form.
    ''' </summary>
    Public ReadOnly Property MediaViewer() As MediaViewer
        Get
            If Not MainForm Is Nothing Then
                Return MainForm.moMediaViewer
            End If
            Return Nothing
        End Get
    End Property

    Public Sub OpenMeetingList()
        If MeetingList Is Nothing Then
            MeetingList = OpenForm(New frmMeetingList, True)
            AddHandler MeetingList.Closed, AddressOf Form_Closed
        Else
            MeetingList.Focus()
        End If
    End Sub
    Public Sub OpenMeeting(Optional ByVal MeetingID As Integer = 0)
        If Meeting Is Nothing Then
            Meeting = OpenForm(New frmMeeting, True)
            AddHandler Meeting.Closed, AddressOf Form_Closed
        Else
            Meeting.Focus()
        End If
        Meeting.OpenRecord(MeetingID)
    End Sub
    Public Sub OpenMeetingLocationList()
        If MeetingLocationList Is Nothing Then
            MeetingLocationList = OpenForm(New frmMeetingLocationList, True)
            AddHandler MeetingLocationList.Closed, AddressOf Form_Closed
        Else
            MeetingLocationList.Focus()
        End If
    End Sub
    Public Sub OpenMeetingLocation(Optional ByVal MeetingLocationID As Integer = 0)
        If MeetingLocation Is Nothing Then
            MeetingLocation = OpenForm(New frmMeetingLocation, True)
            AddHandler MeetingLocation.Closed, AddressOf Form_Closed
        Else
            MeetingLocation.Focus()
        End If
        MeetingLocation.OpenRecord(MeetingLocationID)
    End Sub
    Public Sub OpenMeetingTypeList()
        If MeetingTypeList Is Nothing Then
            MeetingTypeList = OpenForm(New frmMeetingTypeList, True)
            AddHandler MeetingTypeList.Closed, AddressOf Form_Closed
        Else
            MeetingTypeList.Focus()
        End If
    End Sub
    Public Sub OpenMeetingType(Optional ByVal MeetingTypeID As Integer = 0)
        If MeetingType Is Nothing Then
            MeetingType = OpenForm(New frmMeetingType, True)
            AddHandler MeetingType.Closed, AddressOf Form_Closed
        Else
            MeetingType.Focus()
        End If
        MeetingType.OpenRecord(MeetingTypeID)
    End Sub
    ''' <summary>
    ''' Acts only in expert mode. This window is created and shown directly rather than through
    ''' OpenForm, and it hooks FormClosed instead of Closed.
    ''' </summary>
    Public Sub OpenDiagnosticConsole()
        If ExpertMode Then
            If DiagnosticConsole Is Nothing Then
                DiagnosticConsole = New frmDiagnosticConsole
                DiagnosticConsole.Show()
                AddHandler DiagnosticConsole.FormClosed, AddressOf Form_Closed
            Else
                DiagnosticConsole.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Picks a default meeting like OpenLetters, but the meeting must also belong to the current
    ''' user's meeting group.
    ''' </summary>
    Public Sub OpenMinutes(Optional ByVal MinutesID As Integer = 0, Optional ByVal MeetingID As Integer = 0)
        If Minutes Is Nothing Then
            Minutes = OpenForm(New frmMinutes, True)
            AddHandler Minutes.Closed, AddressOf Form_Closed
        Else
            Minutes.Focus()
        End If
        ' The last meeting is kept only if it is still cached, the current user is a clerk of its
        ' department, and that department is the current meeting group; failing any test resets it
        ' to 0. A last meeting in department 4, while the current group is 9, gives 0.
        If MinutesID = 0 AndAlso MeetingID = 0 Then
            MeetingID = MinutesMakerLastMeeting
            Dim oMeeting As MeetingRow = Main.Data.Cache.Meeting.FindByMeetingID(MeetingID)
            If oMeeting Is Nothing OrElse Not Main.Master.CurrentUserIsClerk(oMeeting.DepartmentID) OrElse oMeeting.DepartmentID <> Main.Master.CurrentMeetingGroupID Then MeetingID = 0 'Make sure we are still a clerk of the last meeting
        End If
        ' Fallback: a meeting of the current meeting group that is pending approval, sorted by
        ' MeetingDate, with only current (not deleted) rows considered. FindRow's pick becomes the
        ' meeting; with no match, both IDs stay 0.
        If MinutesID = 0 AndAlso MeetingID = 0 Then
            Dim oMeeting As MeetingRow = FindRow(Main.Data.Cache.Meeting, "DepartmentID=" & Main.Master.CurrentMeetingGroupID & " AND MeetingStatusID=" & MeetingStatus.PendingApproval, "MeetingDate", DataViewRowState.CurrentRows)
            If Not oMeeting Is Nothing Then MeetingID = oMeeting.MeetingID
        End If
        Minutes.OpenRecord(MinutesID, MeetingID)
    End Sub
    Public Sub OpenMinutesList()
        If MinutesList Is Nothing Then
            MinutesList = OpenForm(New frmMinutesList, True)
            AddHandler MinutesList.Closed, AddressOf Form_Closed
        Else
            MinutesList.Focus()
        End If
    End Sub
    Public Sub OpenOrgGroupType(Optional ByVal OrgGroupTypeID As Integer = 0)
        If Me.OrgGroupType Is Nothing Then
            Me.OrgGroupType = OpenForm(New frmOrgGroupType, True)
            AddHandler Me.OrgGroupType.Closed, AddressOf Form_Closed
        Else
            Me.OrgGroupType.Focus()
        End If
        Me.OrgGroupType.OpenRecord(OrgGroupTypeID)
    End Sub
    Public Sub OpenOrgGroupTypeList()
        If OrgGroupTypeList Is Nothing Then
            OrgGroupTypeList = OpenForm(New frmOrgGroupTypeList, True)
            AddHandler OrgGroupTypeList.Closed, AddressOf Form_Closed
        Else
            OrgGroupTypeList.Focus()
        End If
    End Sub
    Public Sub OpenDashboard()
        If Dashboard Is Nothing Then
            Dashboard = OpenForm(New frmDashboard, True)
            AddHandler Dashboard.Closed, AddressOf Form_Closed
        Else
            Dashboard.Focus()
        End If
    End Sub
    ''' <summary>
    ''' A saved view is applied only for a positive ID, to a new planner or an existing one alike; 0
    ''' just opens or focuses the planner.
    ''' </summary>
    Public Sub OpenPlanner(Optional ByVal SavedViewID As Integer = 0)
        If Planner Is Nothing Then
            Planner = OpenForm(New frmPlanner, True)
            AddHandler Planner.Closed, AddressOf Form_Closed
        Else
            Planner.Focus()
        End If
        If SavedViewID > 0 Then
            Planner.OpenSavedView(SavedViewID)
        End If
    End Sub
    Public Sub OpenPDFPrintJobList()
        If PDFPrintJobList Is Nothing Then
            PDFPrintJobList = OpenForm(New frmPDFPrintJobList, True)
            AddHandler PDFPrintJobList.Closed, AddressOf Form_Closed
        Else
            PDFPrintJobList.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Several process-file windows can be open, one per path: ProcessFiles maps a path to its
    ''' form, and the form's Tag holds the same path.
    ''' </summary>
    Public Sub OpenProcessFile(ByVal Path As String, Optional ByVal Title As String = Nothing)
        Dim oxForm As frmProcessFile = ProcessFiles(Path)
        If oxForm Is Nothing Then
            oxForm = OpenForm(New frmProcessFile, True)
            oxForm.Tag = Path
            ProcessFiles.Add(Path, oxForm)
            AddHandler oxForm.Closed, AddressOf Form_Closed
            ' ReceiveFile runs only for a newly created window. A second call with the same path
            ' just focuses that window, and its Title is ignored.
            oxForm.ReceiveFile(Path, Title)
        Else
            oxForm.Focus()
        End If
    End Sub
    Public Sub OpenPublicHearingList()
        If PublicHearingList Is Nothing Then
            PublicHearingList = OpenForm(New frmPublicHearingList, True)
            AddHandler PublicHearingList.Closed, AddressOf Form_Closed
        Else
            PublicHearingList.Focus()
        End If
    End Sub
    Public Sub OpenPublicHearing(Optional ByVal PublicHearingID As Integer = 0)
        If PublicHearing Is Nothing Then
            PublicHearing = OpenForm(New frmPublicHearing, True)
            AddHandler PublicHearing.Closed, AddressOf Form_Closed
        Else
            PublicHearing.Focus()
        End If
        PublicHearing.OpenRecord(PublicHearingID)
    End Sub
    ''' <summary>
    ''' Unlike the ID overload, this builds a separate form for the row through OpenDialog and
    ''' leaves the PublicHearing field alone.
    ''' </summary>
    Public Sub OpenPublicHearing(ByVal oPublicHearing As PublicHearingRow)
        OpenDialog(New frmPublicHearing(oPublicHearing), True)
    End Sub
    Public Sub OpenProjectList()
        If ProjectList Is Nothing Then
            ProjectList = OpenForm(New frmProjectList, True)
            AddHandler ProjectList.Closed, AddressOf Form_Closed
        Else
            ProjectList.Focus()
        End If
    End Sub
    Public Sub OpenProject(Optional ByVal ProjectID As Integer = 0)
        If Project Is Nothing Then
            Project = OpenForm(New frmProject, True)
            AddHandler Project.Closed, AddressOf Form_Closed
        Else
            Project.Focus()
        End If
        Project.OpenRecord(ProjectID)
    End Sub

    Public Sub OpenRecipient(Optional ByVal RecipientID As Integer = 0)
        If Recipient Is Nothing Then
            Recipient = OpenForm(New frmRecipient, True)
            AddHandler Recipient.Closed, AddressOf Form_Closed
        Else
            Recipient.Focus()
        End If
        Recipient.OpenRecord(RecipientID)
    End Sub

    Public Sub OpenRecipientList()
        If RecipientList Is Nothing Then
            RecipientList = OpenForm(New frmRecipientList, True)
            AddHandler RecipientList.Closed, AddressOf Form_Closed
        Else
            RecipientList.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Resolutions maps a resolution ID to its open form, so each saved resolution has at most one
    ''' window while several resolutions can be open together. Returns the form, or Nothing when
    ''' template selection is cancelled.
    ''' </summary>
    Public Function OpenResolution(Optional ByVal ResolutionID As Long = 0, Optional ByVal LegiFileTypeID As Integer = 0, Optional ByVal SelectTemplate As Boolean = True, Optional ByVal Duplicate As ResolutionRow = Nothing) As frmResolution
        Dim lResForm As frmResolution = Nothing
        ' ID 0 means a new resolution; it is never looked up and always gets a new form.
        If Not ResolutionID = 0 Then lResForm = CType(Resolutions.Item(ResolutionID), frmResolution)
        If lResForm Is Nothing Then
            Dim iTemplateID As Integer
            ' New resolutions choose a template first. The selector's LegiFileTypeID replaces the
            ' argument, and cancelling returns Nothing before any form exists. With SelectTemplate
            ' False, iTemplateID stays 0.
            If ResolutionID = 0 AndAlso SelectTemplate Then
                Dim oResult As frmTemplateSelect.Result = frmTemplateSelect.ShowSelector(TemplateType.Resolution, LegiFileTypeID)
                If oResult.Cancelled Then Return Nothing
                iTemplateID = oResult.TemplateID
                LegiFileTypeID = oResult.LegiFileTypeID
            End If
            lResForm = CType(OpenForm(New frmResolution, True), frmResolution)
            ' The form is registered under its ID before OpenRecord runs; a new resolution (ID 0)
            ' is not registered here.
            If ResolutionID <> 0 Then RegisterResolutionForm(lResForm, ResolutionID)
            lResForm.OpenRecord(ResolutionID, LegiFileTypeID, iTemplateID, Duplicate, Nothing, False)
        Else
            lResForm.Focus()
        End If
        Return lResForm
    End Function
    ''' <summary>
    ''' Returns the form at the last position of Resolutions.Values, in that collection's own order,
    ''' or Nothing when nothing is registered.
    ''' </summary>
    Public ReadOnly Property LastOpenedResolution() As frmResolution
        Get
            If Resolutions.Count = 0 Then Return Nothing
            Return Resolutions.Values(Resolutions.Count - 1)
        End Get
    End Property

    ''' <summary>
    ''' An ID that is already registered is ignored: the given form then gets no Tag, no entry and
    ''' no Closed handler. Otherwise the Tag holds the ID, the form is stored under it, and Closed
    ''' is hooked.
    ''' </summary>
    Public Sub RegisterResolutionForm(ByVal frm As frmResolution, ByVal iResID As Long)
        If Not Resolutions.ContainsKey(iResID) Then
            frm.Tag = iResID
            Resolutions.Add(iResID, frm)
            AddHandler frm.Closed, AddressOf Form_Closed
        End If
    End Sub

    ''' <summary>
    ''' Template windows are looked up under a "T" prefix plus the template ID, so template 12 uses
    ''' the key "T12" and cannot clash with a numeric resolution ID. A form found there is focused;
    ''' otherwise a new form opens record 0 with the given template and file type.
    ''' </summary>
    Public Function OpenResolutionTemplate(ByVal iTemplateID As Long, ByVal iLegiFileTypeID As Integer, Optional ByVal sPromptAfterOpen As String = Nothing) As frmResolution
        Dim lResTemplateForm As frmResolution = Nothing
        lResTemplateForm = CType(Resolutions.Item("T" & iTemplateID), frmResolution)
        If lResTemplateForm Is Nothing Then
            lResTemplateForm = OpenForm(New frmResolution, True)
            lResTemplateForm.OpenRecord(0, iLegiFileTypeID, iTemplateID, Nothing, Nothing, False)
        Else
            lResTemplateForm.Focus()
        End If
        ' The prompt is shown after the window is opened or focused, and only when Empty reports
        ' the text as not empty.
        If Not Empty(sPromptAfterOpen) Then
            MsgBox(sPromptAfterOpen, MsgBoxStyle.Information, "Opening Template")
        End If
        Return lResTemplateForm
    End Function
    ''' <summary>
    ''' Passes through the dialog result of the template details editor for that template.
    ''' </summary>
    Public Function OpenResolutionTemplateDetails(ByVal iTemplateID As Long) As Windows.Forms.DialogResult
        Return frmSaveAsTemplate.ShowForEdit(iTemplateID)
    End Function

    ''' <summary>
    ''' Works like OpenPlanner: the saved view is applied only for a positive ID, to a new or an
    ''' existing list.
    ''' </summary>
    Public Sub OpenResolutionList(Optional ByVal SavedViewID As Integer = 0)
        If ResolutionList Is Nothing Then
            ResolutionList = OpenForm(New frmResolutionList, True)
            AddHandler ResolutionList.Closed, AddressOf Form_Closed
        Else
            ResolutionList.Focus()
        End If
        If SavedViewID > 0 Then
            ResolutionList.OpenSavedView(SavedViewID)
        End If
    End Sub
    Public Sub OpenResolutionCategoryList()
        If ResolutionCategoryList Is Nothing Then
            ResolutionCategoryList = OpenForm(New frmResolutionCategoryList, True)
            AddHandler ResolutionCategoryList.Closed, AddressOf Form_Closed
        Else
            ResolutionCategoryList.Focus()
        End If
    End Sub
    Public Sub OpenResolutionCategory(Optional ByVal ResolutionCategoryID As Integer = 0)
        If ResolutionCategory Is Nothing Then
            ResolutionCategory = OpenForm(New frmResolutionCategory, True)
            AddHandler ResolutionCategory.Closed, AddressOf Form_Closed
        Else
            ResolutionCategory.Focus()
        End If
        ResolutionCategory.OpenRecord(ResolutionCategoryID)
    End Sub
    Public Sub OpenResolutionSaveReasonList()
        If ResolutionSaveReasonList Is Nothing Then
            ResolutionSaveReasonList = OpenForm(New frmResolutionSaveReasonList, True)
            AddHandler ResolutionSaveReasonList.Closed, AddressOf Form_Closed
        Else
            ResolutionSaveReasonList.Focus()
        End If
    End Sub
    Public Sub OpenResolutionSaveReason(Optional ByVal ResolutionSaveReasonID As Integer = 0)
        If ResolutionSaveReason Is Nothing Then
            ResolutionSaveReason = OpenForm(New frmResolutionSaveReason, True)
            AddHandler ResolutionSaveReason.Closed, AddressOf Form_Closed
        Else
            ResolutionSaveReason.Focus()
        End If
        ResolutionSaveReason.OpenRecord(ResolutionSaveReasonID)
    End Sub
    ''' <summary>
    ''' Histories are kept per resolution ID in ResolutionHistories. ID 0 always creates a new form,
    ''' which is neither registered nor hooked to Form_Closed.
    ''' </summary>
    Public Sub OpenResolutionHistory(ByVal ResolutionID As Long)
        Dim oHistoryForm As frmResolutionHistory = Nothing
        If Not ResolutionID = 0 Then oHistoryForm = CType(ResolutionHistories.Item(ResolutionID), frmResolutionHistory)
        If oHistoryForm Is Nothing Then
            oHistoryForm = OpenForm(New frmResolutionHistory(ResolutionID), True)
            If Not ResolutionID = 0 Then
                oHistoryForm.Tag = ResolutionID
                ResolutionHistories.Add(ResolutionID, oHistoryForm)
                AddHandler oHistoryForm.Closed, AddressOf Form_Closed
            End If
        Else
            oHistoryForm.Focus()
        End If
    End Sub
    Public Sub OpenSavedViewList()
        If SavedViewList Is Nothing Then
            SavedViewList = OpenForm(New frmSavedViewList, True)
            AddHandler SavedViewList.Closed, AddressOf Form_Closed
        Else
            SavedViewList.Focus()
        End If
    End Sub
    Public Sub OpenSavedView(Optional ByVal SavedViewID As Integer = 0)
        If SavedView Is Nothing Then
            SavedView = OpenForm(New frmSavedView, True)
            AddHandler SavedView.Closed, AddressOf Form_Closed
        Else
            SavedView.Focus()
        End If
        SavedView.OpenRecord(SavedViewID)
    End Sub
    Public Sub OpenTagList()
        If TagList Is Nothing Then
            TagList = OpenForm(New frmTagList, True)
            AddHandler TagList.Closed, AddressOf Form_Closed
        Else
            TagList.Focus()
        End If
    End Sub
    ''' <summary>
    ''' OpenRecord runs on every call, so the default ID of 0 is passed to the window whether it was
    ''' just created or already open.
    ''' </summary>
    Public Sub OpenTag(Optional ByVal TagID As Integer = 0)
        If Tag Is Nothing Then
            Tag = OpenForm(New frmTag, True)
            AddHandler Tag.Closed, AddressOf Form_Closed
        Else
            Tag.Focus()
        End If
        Tag.OpenRecord(TagID)
    End Sub
    ''' <summary>
    ''' Configuration list window, created once and focused on later calls, with no record to load.
    ''' </summary>
    Public Sub OpenTaidenConfigList()
        If TaidenConfigList Is Nothing Then
            TaidenConfigList = OpenForm(New frmTaidenConfigList, True)
            AddHandler TaidenConfigList.Closed, AddressOf Form_Closed
        Else
            TaidenConfigList.Focus()
        End If
    End Sub


#End Region

End Class
End Namespace
