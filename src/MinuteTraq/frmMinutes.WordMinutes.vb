' Builds the Word and PDF minutes documents for the current minutes record. GenerateWordMinutes
' sets the shared miVersion field before each pass. Each pass then either hands the work to the
' fast generator or copies the minutes template, opens it in Word and walks the item tree through
' GenerateItem. After that it merges the meeting fields, stores item page numbers and saves. Each
' item-type routine takes an insert range from WordUtil, merges that type's template and data into
' it, then collapses the range. GeneratePDFMinutes builds the individual files, copies them to the
' header paths, then builds one packet per version and writes page numbers back to the item rows.
#Region "Imports"

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTree


Imports Infragistics.Shared
Imports MinuteTraqMisc

#End Region

Partial Public Class frmMinutes
    Inherits GarnoDor.Controls.Form

#Region "Windows Form Declarations"
#End Region

#Region "General Form Declarations"
    '##############################################################
    '###########General Form Declarations###########

#End Region

#Region "Minutes Code"

    ''' <summary>
    ''' Full and public minutes are generated on every run, while board and staff only when
    ''' moGenerateParameters asks for them. miVersion is set before each call because the overload
    ''' and every item routine read it to choose the window title, the page-number column and
    ''' whether confidential resolutions appear.
    ''' </summary>
    Private Sub GenerateWordMinutes()
        PrepareWorkFilesForGenerate()

        ProgressUpdate("Generating " & Main.App.Terminology.FullMinutes, -1)
        miVersion = M2Common.TemplateSetDocType.Minutes
        GenerateWordMinutes(WorkPath)

        ProgressUpdate("Generating " & Main.App.Terminology.PublicMinutes, -1)
        miVersion = M2Common.TemplateSetDocType.MinutesPublic
        GenerateWordMinutes(WorkPathPublic)

        If moGenerateParameters.BuildBoard Then
            ProgressUpdate("Generating " & Main.App.Terminology.BoardMinutes, -1)
            miVersion = M2Common.TemplateSetDocType.MinutesBoard
            GenerateWordMinutes(WorkPathBoard)
        End If

        If moGenerateParameters.BuildStaff Then
            ProgressUpdate("Generating " & Main.App.Terminology.StaffMinutes, -1)
            miVersion = M2Common.TemplateSetDocType.MinutesStaff
            GenerateWordMinutes(WorkPathStaff)
        End If

        ' All four paths are passed even when the board or staff pass was skipped on this run.
        SetWorkPaths(WorkPath, WorkPathPublic, WorkPathBoard, WorkPathStaff)
    End Sub

    ''' <summary>
    ''' Produces one version of the minutes at sWorkPath, using the version already stored in
    ''' miVersion.
    ''' </summary>
    Private Sub GenerateWordMinutes(ByVal sWorkPath As String)
        Dim oDoc As Microsoft.Office.Interop.Word.Document
        Dim oMeetingRow As M2Common.DB_1_0.MeetingRow
        Dim oItemRow As M2Common.DB_1_0.MinutesItemRow
        Dim oLocationRow As M2Common.DB_1_0.MeetingLocationRow
        Dim fEnhancedTemplate As Boolean
        Dim sPageNumCol As String

        ' The location row is only used later by MergeMinutesFields, together with the meeting
        ' row.
        oMeetingRow = Main.Data.Cache.Meeting.FindByMeetingID(moRecord.MeetingID)
        oLocationRow = Main.Data.Cache.MeetingLocation.FindByMeetingLocationID(oMeetingRow.MeetingLocationID)

        ' With fast generation the generator writes the whole document, and the Word automation
        ' below is skipped. That includes clearing and saving item page numbers and setting
        ' mfDocumentOpen.
        If M2Common.Main.Master.AgencySettings.EnableFastGeneration Then
            TalraLix.M2Generator.GenerateMinutesOrAgendaOrLetter(New AMClientGeneratorInterop(New MinuteTraqMisc.NewApiModelsForOldGenerator(dsMain)), sWorkPath, miVersion, moRecord.MinutesID, moGenerateParameters, dsMain)

            WordUtil.TryConvertToDocx(sWorkPath, "")
            Exit Sub
        End If


        ' The template is copied with overwrite set, so output left at this path by an earlier run
        ' is replaced.
        IO.File.Copy(GetTemplatePath(M2Common.TemplateType.Minutes, 0), sWorkPath, True)


        ' Open a new document
        Dim sTitle As String = Me.Text
        ' Adds the version's term to the title shown for the Word window; any other miVersion
        ' value leaves the form's own text unchanged.
        Select Case miVersion
            Case M2Common.TemplateSetDocType.Minutes
                sTitle &= " (" & Main.App.Terminology.FullMinutes & ")"
            Case M2Common.TemplateSetDocType.MinutesPublic
                sTitle &= " (" & Main.App.Terminology.PublicMinutes & ")"
            Case M2Common.TemplateSetDocType.MinutesBoard
                sTitle &= " (" & Main.App.Terminology.BoardMinutes & ")"
            Case M2Common.TemplateSetDocType.MinutesStaff
                sTitle &= " (" & Main.App.Terminology.StaffMinutes & ")"
        End Select

        ProgressUpdate("Opening Minutes with Microsoft Word")
        oDoc = Main.App.WordOpenDocument(sWorkPath, sTitle, True, False)


        ' When the template is enhanced, the open call here is paired with
        ' Word_EnhancedTemplateClose after all merging is done.
        fEnhancedTemplate = WordUtil.Word_IsEnhancedTemplate(oDoc, miTemplateSetID, miVersion, M2Common.TemplateType.Minutes)
        If fEnhancedTemplate Then WordUtil.Word_EnhancedTemplateOpen(oDoc, sWorkPath, miVersion, moMeeting)

        ' Stays True from here until the document has been saved and closed below.
        mfDocumentOpen = True

        ' Fix Word Selection Bug on load
        WordUtil.Word_FixSelectionBug(oDoc)

        ' Set up defaults for document
        WordUtil.Word_CheckDocumentDefaults(oDoc, "doc", True)

        ' Merge the data into the document
        For Each oItemRow In dsMain.MinutesItem.Select("MinutesID = " & moRecord.MinutesID & " AND ParentItemID Is Null", "ItemNum").Cast(Of M2Common.DB_1_0.MinutesItemRow)().ToArray()
            ' Only top-level items of this minutes record are taken here, in ItemNum order, at
            ' level 1. Their children are reached through the recursion in GenerateItem, so each
            ' item is visited once.
            GenerateItem(oDoc, oItemRow, 1)
        Next

        ' Headers are fixed after all items are inserted and before the meeting-wide fields are
        ' merged.
        ProgressUpdate("Fixing Headers and Footers", 10)
        WordUtil.Word_FixHeaders(oDoc, 1)

        ' Meeting and location fields are merged after the item loop, so they also fill any fields
        ' brought in by item templates.
        MergeMinutesFields(oDoc, oMeetingRow, oLocationRow)

        ' Closes the enhanced-template handling before page numbers are read, so bookmarks are
        ' read from the finished layout.
        If fEnhancedTemplate Then WordUtil.Word_EnhancedTemplateClose(oDoc)

        ProgressUpdate("Saving Page numbers of Items", 3)
        ' The False flag picks the Word column name for this version; the PDF path passes True.
        sPageNumCol = MTUtil.GetPageNumColName(miVersion, False)
        ' Clears this version's page-number column for every item of this minutes record before
        ' the bookmarks are read. Any item not set by the next call is therefore left null rather
        ' than keeping an older number.
        M2Common.Util.UpdateField(dsMain.MinutesItem, sPageNumCol, DBNull.Value, "MinutesID = " & moRecord.MinutesID & " AND " & sPageNumCol & " Is Not Null")

        WordUtil.Word_SaveBookmarkPageNumbers(oDoc, dsMain.MinutesItem.Columns(sPageNumCol), "MinutesItem")

        ProgressUpdate("Saving and Closing Document", 4)
        ' Saved in the binary .doc format first; the converter is then tried on the saved file,
        ' and the document is closed only afterward.
        oDoc.SaveAs(sWorkPath, Microsoft.Office.Interop.Word.WdSaveFormat.wdFormatDocument, , , False)

        WordUtil.TryConvertToDocx(sWorkPath, "")

        oDoc.Close()


        ' Clear working variables
        mfDocumentOpen = False

        ProgressUpdate("Finished Generating Minutes", 100)
    End Sub

    ''' <summary>
    ''' Writes one item and then its children, depth first, so a child always follows its parent in
    ''' the document. For example, a Motion inside a top-level Section gets iLevel 2. Only Section
    ''' and ConsentAgenda pass the level on. An unknown type throws, which ends generation of this
    ''' version.
    ''' </summary>
    Private Sub GenerateItem(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oItem As M2Common.DB_1_0.MinutesItemRow, ByVal iLevel As Integer)
        Dim oChildItem As M2Common.DB_1_0.MinutesItemRow

        Select Case CType(oItem.MinutesItemTypeID, MinuteTraqMisc.Enums.MinutesItemType)
            Case MinuteTraqMisc.Enums.MinutesItemType.Communication
                GenerateCommunication(oDoc, oItem)
            Case MinuteTraqMisc.Enums.MinutesItemType.Minutes
                GenerateMinutes(oDoc, oItem)
            Case MinuteTraqMisc.Enums.MinutesItemType.Motion
                GenerateMotion(oDoc, oItem)
            Case MinuteTraqMisc.Enums.MinutesItemType.ConsentAgenda
                GenerateConsentAgenda(oDoc, oItem, iLevel)
            Case MinuteTraqMisc.Enums.MinutesItemType.PublicHearing
                GeneratePublicHearing(oDoc, oItem)
            Case MinuteTraqMisc.Enums.MinutesItemType.Resolution
                GenerateResolution(oDoc, oItem)
            Case MinuteTraqMisc.Enums.MinutesItemType.Section
                GenerateSection(oDoc, oItem, iLevel)
            Case MinuteTraqMisc.Enums.MinutesItemType.Statement
                GenerateStatement(oDoc, oItem)
            Case MinuteTraqMisc.Enums.MinutesItemType.RollCall
                GenerateRollCall(oDoc, oItem)
            Case MinuteTraqMisc.Enums.MinutesItemType.SpeakerSignup
                GenerateSpeakerSignup(oDoc, oItem)
            ' GenerateAttachment has an empty body, but any children of an attachment are still
            ' written by the loop below.
            Case MinuteTraqMisc.Enums.MinutesItemType.Attachment
                'OK to do nothing with attachments
                GenerateAttachment(oItem)
            Case Else
                Throw New Exception("Unhandled Minutes Item Type in GenerateItem.")
        End Select

        ' Print Child Items
        For Each oChildItem In dsMain.MinutesItem.Select("ParentItemID=" & oItem.MinutesItemID, "ItemNum").Cast(Of M2Common.DB_1_0.MinutesItemRow)().ToArray()
            ' Children are selected by ParentItemID alone and ordered by ItemNum, each one level
            ' deeper than its parent.
            GenerateItem(oDoc, oChildItem, iLevel + 1)
        Next

    End Sub

    ''' <summary>
    ''' Writes a section heading through the Section template and Word_MergeSection, which receives
    ''' the nesting level.
    ''' </summary>
    Private Sub GenerateSection(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oItem As M2Common.DB_1_0.MinutesItemRow, ByVal iLevel As Integer)
        Dim oInsertRange As Microsoft.Office.Interop.Word.Range

        ' Clears the shared communication table reference at each section heading;
        ' GenerateConsentAgenda does the same.
        moCurrentCommunicationTable = Nothing

        ProgressUpdate("Inserting Section Heading " & Main.Data.Cache.Util.GetItemTitle(oItem, False, False, True), 1)

        oInsertRange = WordUtil.Word_GetInsertRange(oDoc)
        Dim sDefaultTemplate As String = GetTemplatePath(M2Common.TemplateType.Section, 0)
        WordUtil.Word_MergeMinutesItem(oDoc, oInsertRange, oItem, sDefaultTemplate)
        WordUtil.Word_MergeSection(oDoc, oInsertRange, oItem, iLevel)
        ' Collapsing to the end leaves the range as an empty point after the inserted content.
        oInsertRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
    End Sub

    ''' <summary>
    ''' Writes a consent agenda like a section, using its own template, then adds its motion and
    ''' vote through Word_MergeMotion.
    ''' </summary>
    Private Sub GenerateConsentAgenda(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oItem As M2Common.DB_1_0.MinutesItemRow, ByVal iLevel As Integer)
        Dim oInsertRange As Microsoft.Office.Interop.Word.Range

        moCurrentCommunicationTable = Nothing

        ProgressUpdate("Inserting Consent Agenda: " & Main.Data.Cache.Util.GetItemTitle(oItem, False, False, True), 1)

        oInsertRange = WordUtil.Word_GetInsertRange(oDoc)
        Dim sDefaultTemplate As String = GetTemplatePath(M2Common.TemplateType.ConsentAgenda, 0)
        WordUtil.Word_MergeMinutesItem(oDoc, oInsertRange, oItem, sDefaultTemplate)
        WordUtil.Word_MergeSection(oDoc, oInsertRange, oItem, iLevel)
        WordUtil.Word_MergeMotion(oInsertRange, oItem)
        oInsertRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
    End Sub

    ''' <summary>
    ''' Merges the Motion template for the item, then its motion and vote data, into one range.
    ''' </summary>
    Private Sub GenerateMotion(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oItem As M2Common.DB_1_0.MinutesItemRow)
        Dim oInsertRange As Microsoft.Office.Interop.Word.Range

        ProgressUpdate("Inserting Motion " & Main.Data.Cache.Util.GetItemTitle(oItem, False, False, True), 1)

        oInsertRange = WordUtil.Word_GetInsertRange(oDoc)
        Dim sDefaultTemplate As String = GetTemplatePath(M2Common.TemplateType.Motion, 0)
        WordUtil.Word_MergeMinutesItem(oDoc, oInsertRange, oItem, sDefaultTemplate)
        WordUtil.Word_MergeMotion(oInsertRange, oItem)
        oInsertRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
    End Sub

    ''' <summary>
    ''' Writes only the item template merge; a statement has no motion or extra data.
    ''' </summary>
    Private Sub GenerateStatement(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oItem As M2Common.DB_1_0.MinutesItemRow)
        Dim oInsertRange As Microsoft.Office.Interop.Word.Range

        ProgressUpdate("Inserting Statement " & Main.Data.Cache.Util.GetItemTitle(oItem, False, False, True), 1)

        oInsertRange = WordUtil.Word_GetInsertRange(oDoc)
        Dim sDefaultTemplate As String = GetTemplatePath(M2Common.TemplateType.Statement, 0)
        WordUtil.Word_MergeMinutesItem(oDoc, oInsertRange, oItem, sDefaultTemplate)
        oInsertRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
    End Sub

    ''' <summary>
    ''' Uses the Statement template, so a speaker signup looks the same as a statement.
    ''' </summary>
    Private Sub GenerateSpeakerSignup(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oItem As M2Common.DB_1_0.MinutesItemRow)
        Dim oInsertRange As Microsoft.Office.Interop.Word.Range

        ProgressUpdate("Inserting Public Speaker " & Main.Data.Cache.Util.GetItemTitle(oItem, False, False, True), 1)

        oInsertRange = WordUtil.Word_GetInsertRange(oDoc)
        Dim sDefaultTemplate As String = GetTemplatePath(M2Common.TemplateType.Statement, 0)
        WordUtil.Word_MergeMinutesItem(oDoc, oInsertRange, oItem, sDefaultTemplate)
        oInsertRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
    End Sub

    ''' <summary>
    ''' Looks up the resolution in the cache and throws if it is missing. The template is chosen by
    ''' the resolution's LegiFileTypeID.
    ''' </summary>
    Private Sub GenerateResolution(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oItem As M2Common.DB_1_0.MinutesItemRow)
        Dim oInsertRange As Microsoft.Office.Interop.Word.Range
        Dim oResolutionRow As M2Common.DB_1_0.ResolutionRow

        ProgressUpdate("Retrieving Document " & oItem.ResolutionID, 10)
        oResolutionRow = Main.Data.Cache.Resolution.FindByResolutionID(oItem.ResolutionID)
        If oResolutionRow Is Nothing Then Throw New Exception("Unable to retrieve Resolution " & oItem.ResolutionID)

        ' True only for the board version of the minutes.
        Dim bIsAdmin As Boolean = (miVersion = M2Common.TemplateSetDocType.MinutesBoard)

        'OK to release confidental resolution to board minutes
        If Not oResolutionRow.Confidential OrElse bIsAdmin Then
            ProgressUpdate("Inserting " & Main.Data.Cache.Util.GetResolutionTypeAndNum(oResolutionRow, False))

            oInsertRange = WordUtil.Word_GetInsertRange(oDoc)
            WordUtil.Word_MergeMinutesItem(oDoc, oInsertRange, oItem, GetTemplatePath(M2Common.TemplateType.Resolution, oResolutionRow.LegiFileTypeID))
            WordUtil.Word_MergeResolution(oInsertRange, oResolutionRow, moRecord.MeetingRowByMeetingMinutes, oItem)
            ' The motion is labelled with the resolution's type and number and carries its file
            ' type, the current meeting group and whether the item was a consent vote.
            WordUtil.Word_MergeMotion(oInsertRange, Main.Data.Cache.Util.GetResolutionTypeAndNum(oResolutionRow, True), MinuteTraqMisc.Enums.MinutesItemType.Resolution, Main.Data.Cache.Util.GetLegiFileType(oResolutionRow), CurrentMeetingGroupID, Main.Data.Cache.Util.IsConsentVote(oItem), oItem)
        End If
    End Sub

    ''' <summary>
    ''' Writes a public hearing from the row in dsMain, including the meeting row it belongs to. A
    ''' motion labelled with the item's outline number follows, for example "Public Hearing #" and
    ''' then the outline number from MTUtil.
    ''' </summary>
    Private Sub GeneratePublicHearing(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oItem As M2Common.DB_1_0.MinutesItemRow)
        Dim oPublicHearingRow As M2Common.DB_1_0.PublicHearingRow
        Dim oInsertRange As Microsoft.Office.Interop.Word.Range

        ProgressUpdate("Inserting Public Hearing " & oItem.PublicHearingID, 3)

        ' Retrieve Public Hearing
        oPublicHearingRow = dsMain.PublicHearing.FindByPublicHearingID(oItem.PublicHearingID)
        If miVersion = M2Common.TemplateSetDocType.Minutes Then
            ' Item history is requested only on the full-version pass, which GenerateWordMinutes
            ' runs first. The row used below was already looked up before this call.
            Main.Data.MinutesGetItemHistory(M2Common.MinutesItemType.PublicHearing, oItem.PublicHearingID)
        End If
        If oPublicHearingRow Is Nothing Then Throw New Exception("Unable to retrieve Public Hearing " & oItem.PublicHearingID)

        oInsertRange = WordUtil.Word_GetInsertRange(oDoc)
        WordUtil.Word_MergeMinutesItem(oDoc, oInsertRange, oItem, GetTemplatePath(M2Common.TemplateType.PublicHearing, 0))
        WordUtil.Word_MergePublicHearing(oInsertRange, oPublicHearingRow, oPublicHearingRow.MeetingRow)
        WordUtil.Word_MergeMotion(oInsertRange, "Public Hearing #" & MTUtil.GetOutlineNum(oItem), MinuteTraqMisc.Enums.MinutesItemType.PublicHearing, Nothing, CurrentMeetingGroupID, Main.Data.Cache.Util.IsConsentVote(oItem), oItem)
    End Sub

    ''' <summary>
    ''' Writes a communication item from the row found in dsMain, then merges the communication's
    ''' own data.
    ''' </summary>
    Private Sub GenerateCommunication(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oItem As M2Common.DB_1_0.MinutesItemRow)
        Dim oInsertRange As Microsoft.Office.Interop.Word.Range
        Dim oCommunicationRow As M2Common.DB_1_0.CommunicationRow

        ' Retrieve Communication
        If miVersion = M2Common.TemplateSetDocType.Minutes Then
            ' The data-layer fetch runs only on the full-version pass, which GenerateWordMinutes
            ' runs first. Later versions go straight to the lookup in dsMain.
            ProgressUpdate("Retrieving Communication " & oItem.CommunicationID)
            Main.Data.CommunicationGet(oItem.CommunicationID)
        End If
        ProgressUpdate("Inserting Communication " & oItem.CommunicationID, 2)
        oCommunicationRow = dsMain.Communication.FindByCommunicationID(oItem.CommunicationID)
        ' A communication missing from dsMain throws and stops this version.
        If oCommunicationRow Is Nothing Then Throw New Exception("Unable to retrieve Communication " & oItem.CommunicationID)

        oInsertRange = WordUtil.Word_GetInsertRange(oDoc)
        WordUtil.Word_MergeMinutesItem(oDoc, oInsertRange, oItem, GetTemplatePath(M2Common.TemplateType.Communication, 0))
        WordUtil.Word_MergeCommunication(oInsertRange, oCommunicationRow)
        oInsertRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
    End Sub

    ''' <summary>
    ''' Writes the acceptance of another minutes record, found through AcceptMinutesID.
    ''' </summary>
    Private Sub GenerateMinutes(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oItem As M2Common.DB_1_0.MinutesItemRow)
        Dim oMinutesRow As M2Common.DB_1_0.MinutesRow
        Dim oInsertRange As Microsoft.Office.Interop.Word.Range

        ProgressUpdate("Inserting Minutes " & oItem.AcceptMinutesID, 3)

        ' Retrieve Minutes
        oMinutesRow = dsMain.Minutes.FindByMinutesID(oItem.AcceptMinutesID)
        If oMinutesRow Is Nothing Then Throw New Exception("Unable to retrieve Minutes " & oItem.AcceptMinutesID)

        oInsertRange = WordUtil.Word_GetInsertRange(oDoc)
        WordUtil.Word_MergeMinutesItem(oDoc, oInsertRange, oItem, GetTemplatePath(M2Common.TemplateType.MinutesAcceptance, 0))

        WordUtil.Word_MergeMinutesAcceptance(oInsertRange, oMinutesRow)

        ' The motion label uses the accepted minutes' meeting date in "MMMM d, yyyy h:mm tt" form,
        ' or the text "Unknown" when no date is found.
        WordUtil.Word_MergeMotion(oInsertRange, "Acceptance of Minutes for " & Main.Data.Cache.Util.GetMeetingDate(oMinutesRow.MeetingID, "Unknown", "MMMM d, yyyy h:mm tt"), MinuteTraqMisc.Enums.MinutesItemType.Minutes, Nothing, CurrentMeetingGroupID, Main.Data.Cache.Util.IsConsentVote(oItem), oItem)
    End Sub

    Private Sub GenerateAttachment(ByVal oItem As M2Common.DB_1_0.MinutesItemRow)
    End Sub

    ''' <summary>
    ''' Writes the attendance list for the meeting that owns this item's minutes record.
    ''' </summary>
    Private Sub GenerateRollCall(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oItem As M2Common.DB_1_0.MinutesItemRow)
        Dim oInsertRange As Microsoft.Office.Interop.Word.Range

        ' Insert Attendance
        oInsertRange = WordUtil.Word_GetInsertRange(oDoc)
        WordUtil.Word_MergeMinutesItem(oDoc, oInsertRange, oItem, GetTemplatePath(M2Common.TemplateType.RollCall, 0))
        ' Attendance rows are ordered by Sort, then by Voter descending, then by FullName, and are
        ' passed to the merge as an array.
        WordUtil.Word_MergeRollCall(oInsertRange, oItem, dsMain.Attendance.Select("MeetingID=" & oItem.MinutesRow.MeetingID, "Sort, Voter DESC, FullName").Cast(Of M2Common.DB_1_0.AttendanceRow)().ToArray())
        oInsertRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
    End Sub

    ''' <summary>
    ''' Builds the PDF minutes. The individual files are made first, then copied to the header
    ''' paths, then a packet is built for each of the four versions.
    ''' </summary>
    Private Sub GeneratePDFMinutes()
        Dim sWorkPathPublic As String
        Dim sWorkPathStaff As String
        Dim sWorkPathBoard As String
        Dim sWorkPathFull As String

        ' The paths start as Nothing. Any path still Nothing after the individual-file step fails
        ' the File.Exists checks below, so its copy is skipped.
        sWorkPathPublic = Nothing
        sWorkPathStaff = Nothing
        sWorkPathBoard = Nothing
        sWorkPathFull = Nothing

        ProgressUpdate("Generating PDF Minutess", -2)

        ' The snapshot collection exists only for this run and is released at the end of the
        ' method.
        mPacketSnapshots = New TalraLix.PacketSnapshotCollection(dsMain)

        ' The individual-file step runs with the full version selected.
        miVersion = M2Common.TemplateSetDocType.Minutes
        GeneratePDF_IndividualFiles(sWorkPathFull, sWorkPathPublic, sWorkPathBoard, sWorkPathStaff)

        If IO.File.Exists(sWorkPathFull) Then IO.File.Copy(sWorkPathFull, WorkPathHeader, True)
        If IO.File.Exists(sWorkPathPublic) Then IO.File.Copy(sWorkPathPublic, WorkPathPublicHeader, True)
        If IO.File.Exists(sWorkPathBoard) Then IO.File.Copy(sWorkPathBoard, WorkPathBoardHeader, True)
        If IO.File.Exists(sWorkPathStaff) Then IO.File.Copy(sWorkPathStaff, WorkPathStaffHeader, True)

        ' Word is minimized before the packets are built.
        Main.App.WordMinimize()

        ' Packets are built in the order full, public, staff, board, each saved to the path filled
        ' in above.
        GeneratePDFVersion(M2Common.TemplateSetDocType.Minutes, sWorkPathFull)
        GeneratePDFVersion(M2Common.TemplateSetDocType.MinutesPublic, sWorkPathPublic)
        GeneratePDFVersion(M2Common.TemplateSetDocType.MinutesStaff, sWorkPathStaff)
        GeneratePDFVersion(M2Common.TemplateSetDocType.MinutesBoard, sWorkPathBoard)

        SetWorkPaths(sWorkPathFull, sWorkPathPublic, sWorkPathBoard, sWorkPathStaff)

        ' CopyLocal runs only after the work paths have been recorded.
        CopyLocal()

        mPacketSnapshots = Nothing

        ProgressUpdate("Finished Generating PDF Minutes", 100)
    End Sub

    ''' <summary>
    ''' Builds one PDF packet for iVersion and saves it to sPacketPath. If the generator returns
    ''' Nothing, the method returns without saving; if it returns an error message, that message is
    ''' thrown.
    ''' </summary>
    Private Sub GeneratePDFVersion(ByVal iVersion As M2Common.TemplateSetDocType, ByVal sPacketPath As String)
        Dim oPage As TalraLix.GeneratorPacketOutput
        Dim oMinutesItemRow As M2Common.DB_1_0.MinutesItemRow

        ' The bookmark expansion setting from the template settings is converted to the enum and
        ' stored before the packet is requested.
        moGenerateParameters.PDFBookmarkExpand = M2Common.Util.Cast(Of MinuteTraqMisc.Enums.PDFBookmarkExpand)(moTemplateSettings.ExpandBookmarks)

        oPage = TalraLix.M2Generator.GeneratePacket(New AMClientGeneratorInterop(New MinuteTraqMisc.NewApiModelsForOldGenerator(dsMain)), iVersion, moRecord.MinutesID, moGenerateParameters, dsMain)

        If Not oPage Is Nothing Then
            If Not M2Common.Util.Empty(oPage.ErrorMessage) Then
                Throw New Exception(oPage.ErrorMessage)
            Else
                ' The packet is saved before page numbers are read from it.
                oPage.SavePacket(sPacketPath)

                ' Set Page Num of Items
                For Each oMinutesItemRow In dsMain.MinutesItem.Select("MinutesID=" & moRecord.MinutesID)
                    ' For each item of this minutes record, the packet is asked for a page number
                    ' under each of the four version column names (PDF form), and each answer is
                    ' stored through SetItemPageNum for that version. Every call to this method
                    ' therefore rewrites all four columns.
                    SetItemPageNum(oMinutesItemRow, True, oPage.GetItemPageNumber(0, oMinutesItemRow.MinutesItemID, MTUtil.GetPageNumColName(M2Common.TemplateSetDocType.Minutes, True)), M2Common.TemplateSetDocType.Minutes)
                    SetItemPageNum(oMinutesItemRow, True, oPage.GetItemPageNumber(0, oMinutesItemRow.MinutesItemID, MTUtil.GetPageNumColName(M2Common.TemplateSetDocType.MinutesPublic, True)), M2Common.TemplateSetDocType.MinutesPublic)
                    SetItemPageNum(oMinutesItemRow, True, oPage.GetItemPageNumber(0, oMinutesItemRow.MinutesItemID, MTUtil.GetPageNumColName(M2Common.TemplateSetDocType.MinutesStaff, True)), M2Common.TemplateSetDocType.MinutesStaff)
                    SetItemPageNum(oMinutesItemRow, True, oPage.GetItemPageNumber(0, oMinutesItemRow.MinutesItemID, MTUtil.GetPageNumColName(M2Common.TemplateSetDocType.MinutesBoard, True)), M2Common.TemplateSetDocType.MinutesBoard)
                Next
            End If
        End If
    End Sub

#End Region
End Class
