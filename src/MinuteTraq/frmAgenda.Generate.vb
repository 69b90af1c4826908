' Builds the agenda documents and loads the data they need. Generate reads the user's parameters,
' can save the outline first, and fills the caches through FillCaches. It then stamps the record's
' finalize and web-upload fields, writes each version's work file through M2Generator, and can
' convert those files to PDF. Each Retrieve step makes a comma-separated ID list from this
' agenda's items and merges the server's rows into dsMain with MergeWithoutWorkingData;
' moRetrievedTemplates remembers template IDs already requested. The record helpers reset the
' form, take back server results, and seed a new agenda from its meeting type's saved outline.
Imports Infragistics.Win.UltraWinTree
Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil
Imports TalraLix
Imports TemplateSetDocType = M2Common.TemplateSetDocType

' Generating the agenda and the steps that fill the caches before it (the Retrieve* steps that
' FillCaches calls), with the record helpers the form's tools, import and Dispose call and no
' piece of frmAgenda declares. They follow their counterparts in frmMinutes.
Partial Class frmAgenda

    ''' <summary>
    ''' How OpenRecord is asked for a record from the Meetings list: GoID passes no agenda ID, so the
    ''' agenda is the one of the meeting whose ID follows.
    ''' </summary>
    Private Enum NavigateRecord
        GoID = 0
    End Enum

    ''' <summary>
    ''' Set once the value lists that never change for this form (statuses, lookups) are loaded.
    ''' </summary>
    Private mfStaticValueListsLoaded As Boolean

    ''' <summary>
    ''' Published once a WebUpload date at or before now is set.
    ''' </summary>
    Private ReadOnly Property IsAgendaPublished() As Boolean
        Get
            ' A WebUpload date set in the future reads as not published until that moment passes.
            Return moRecord IsNot Nothing AndAlso Not moRecord.IsWebUploadNull AndAlso moRecord.WebUpload <= Date.Now
        End Get
    End Property

    Private Sub ClearData()
        moRecord = Nothing
        moMeeting = Nothing
        ' The speaker sign-up handler unloads before the dataset check, so it runs even on a
        ' second Dispose.
        If mSpeakerSignupHandler IsNot Nothing Then mSpeakerSignupHandler.UnloadData()
        ' A second Dispose finds the dataset gone.
        If dsMain Is Nothing Then Return
        dsMain.Agenda.Clear()
        dsMain.AgendaItem.Clear()
        dsMain.Resolution.Clear()
        dsMain.PublicHearing.Clear()
        dsMain.Communication.Clear()
        dsMain.Minutes.Clear()
        treeMain.SelectedNodes.Clear()
        treeMain.Nodes.Clear()
    End Sub

    ''' <summary>
    ''' Takes in the data the server returned for this agenda (after an import or update) and shows
    ''' the form again from it.
    ''' </summary>
    Private Sub ReloadFormFromDataSet(ByVal ds As M2Common.DB)
        ' The ID is read first because a new agenda's row is removed from dsMain below, before
        ' moRecord is looked up again.
        Dim iAgendaID As Integer = moRecord.AgendaID
        ' A new agenda comes back under the key the server gave it; the row under its temporary key makes way.
        Dim oNew As AgendaRow = If(ds Is Nothing OrElse moRecord.RowState <> DataRowState.Added, Nothing, Util.FindRowT(Of AgendaRow)(ds.Agenda, "MeetingID=" & moRecord.MeetingID))
        If oNew IsNot Nothing Then
            iAgendaID = oNew.AgendaID
            ' Removing the temporary row keeps the merge from leaving two agenda rows for the same
            ' meeting.
            dsMain.Agenda.RemoveAgendaRow(moRecord)
        End If
        If ds IsNot Nothing Then dsMain.Merge(ds)
        ' Marks every merged and edited row unchanged, so later change checks see only edits made
        ' after this reload.
        dsMain.AcceptChanges()
        Dim oSaved As AgendaRow = dsMain.Agenda.FindByAgendaID(iAgendaID)
        ' When no row has that ID, moRecord keeps pointing at the row it had.
        If oSaved IsNot Nothing Then moRecord = oSaved
        LoadFields()
    End Sub

    ''' <summary>
    ''' Fills a new agenda with the default outline saved for its meeting type (Save Default Outline).
    ''' Items that point at records (legislation, hearings, communications...) of the meeting the
    ''' outline was saved from are left out, with their children; AutoFill adds this meeting's own.
    ''' </summary>
    Private Sub LoadDefaultOutline()
        If moMeeting Is Nothing Then Return
        Dim oType As MeetingTypeRow = Main.Data.Cache.MeetingType.FindByMeetingTypeID(moMeeting.MeetingTypeID)
        If oType Is Nothing OrElse oType.IsDefaultOutlineNull Then Return

        Dim dsOutline As New M2Common.DB
        ' Lets rows whose related rows are not in the saved XML load without constraint errors.
        dsOutline.EnforceConstraints = False
        Using oStream As New IO.MemoryStream(oType.DefaultOutline)
            dsOutline.ReadXml(oStream, XmlReadMode.IgnoreSchema)
        End Using
        ' Starts from the top-level items; the recursion then copies each kept item's subtree.
        AddDefaultOutlineItems(dsOutline, Nothing, Nothing)
    End Sub

    Private Sub AddDefaultOutlineItems(ByVal dsOutline As M2Common.DB, ByVal oSourceParent As AgendaItemRow, ByVal oParent As AgendaItemRow)
        ' The first call takes items with no parent; a later call takes the children of one source
        ' item, for example "ParentItemID = 5", in ItemNum order.
        Dim sFilter As String = If(oSourceParent Is Nothing, "ParentItemID Is Null", "ParentItemID = " & oSourceParent.AgendaItemID)
        For Each oSource As AgendaItemRow In dsOutline.AgendaItem.Select(sFilter, "ItemNum")
            ' An item linked to any of the six record kinds is skipped before its recursive call,
            ' so its children are never copied.
            If Not (oSource.IsResolutionIDNull AndAlso oSource.IsPublicHearingIDNull AndAlso oSource.IsCommunicationIDNull AndAlso oSource.IsAcceptMinutesIDNull AndAlso oSource.IsAttachmentIDNull AndAlso oSource.IsSpeakerSignupIDNull) Then Continue For

            ' A null source title becomes an empty title, and the new row hangs under the copy of
            ' the source parent.
            Dim oRow As AgendaItemRow = NewOutlineRow(If(oSource.IsTitleNull, "", oSource.Title), oParent, CType(oSource.MinutesItemTypeID, M2Common.MinutesItemType), 0)
            If Not oSource.IsDoNotNumberNull Then oRow.DoNotNumber = oSource.DoNotNumber
            If Not oSource.IsContinuousNumberingNull Then oRow.ContinuousNumbering = oSource.ContinuousNumbering
            ' File data is copied only when both the data and its format are present.
            If Not oSource.IsFileDataNull AndAlso Not oSource.IsFileFormatNull Then
                oRow.FileFormat = oSource.FileFormat
                oRow.FileData = oSource.FileData
            End If
            ' Passes the source item to find its children and the new row as their parent, so the
            ' copied tree mirrors the saved one.
            AddDefaultOutlineItems(dsOutline, oSource, oRow)
        Next
    End Sub

    ''' <summary>
    ''' An attachment item over 8 MiB that goes into the agenda (see frmMinutes.IsLarge).
    ''' </summary>
    Private Function IsLarge(ByVal node As UltraTreeNode) As Boolean
        Dim item = AgendaItemWrapperUtil.AsAgendaItem(GetAgendaItem(node))
        ' The limit is 8 * 1024 * 1024 = 8,388,608 bytes, and it must be exceeded, so a file of
        ' exactly that size is not large; a null FileSize never counts.
        If item IsNot Nothing AndAlso item.MinutesItemTypeID = M2Common.MinutesItemType.Attachment AndAlso item.AttachmentRow IsNot Nothing AndAlso item.AttachmentRow.IncludeAgendaID <> 20 AndAlso Not item.AttachmentRow.IsFileSizeNull AndAlso item.AttachmentRow.FileSize > 8 * 1024 * 1024 Then
            Return True
        End If
        Return False
    End Function

#Region "Generate"

    ''' <summary>
    ''' Asks for the generation parameters, then builds the Full and Public agendas (and the Board
    ''' and Staff ones when asked for) into new work files that the next save stores.
    ''' </summary>
    Private Sub Generate()
        ' Reset here; the end of the method maximizes Word only if it is True by then.
        mfDocumentOpen = False
        Dim _result As M2Common.Tuple(Of DialogResult, frmGenerateParameters) = FillGenerationParameters(True)
        Dim oDialogResult As DialogResult = _result.Item1
        Dim Params As frmGenerateParameters = _result.Item2
        ' The checkbox is read before the parameters form is disposed on the next line.
        Dim fSaveOutlineBeforeGenerate As Boolean = Params.chkSaveOutlineBeforeGenerate.Checked
        Params.Dispose()

        Select Case oDialogResult
            Case DialogResult.OK, DialogResult.Yes
                ' Changes to page numbers and GUIExpanded alone do not trigger a save. If a save
                ' is made and returns anything other than Yes, nothing is generated.
                If fSaveOutlineBeforeGenerate AndAlso M2Common.Util.HasChanges(dsMain.AgendaItem, "PageNum, PageNumAppendix, PageNumPublic, PageNumPublicAppendix, PageNumBoard, PageNumBoardAppendix, PageNumStaff, PageNumStaffAppendix, GUIExpanded") AndAlso SaveRecord(False) <> MsgBoxResult.Yes Then
                    Exit Sub
                End If
                Try
                    Me.Cursor = Cursors.WaitCursor
                    Main.App.MainForm.ProgressJobStart()
                    WordUtil.GeneratingAgendaOrMinutes = True
                    Dim StartTime As Date = Now

                    ' Clears the previous run's snapshot rows before FillCaches retrieves new
                    ' ones.
                    dsMain.SnapshotUsage.Clear()
                    dsMain.Snapshot.Clear()
                    ' Exit Select passes through Finally and skips the success message, then falls
                    ' through to the Word check and RefreshToolbar.
                    If Not FillCaches() Then Exit Select

                    WordUtil.TemplateSettings = moTemplateSettings

                    ' An existing Finalized stamp is kept, not renewed. It is cleared only when
                    ' finalizing is turned off.
                    If moGenerateParameters.FinalizeDocument AndAlso moRecord.IsFinalizedNull Then
                        moRecord.Finalized = Now
                    ElseIf Not moGenerateParameters.FinalizeDocument AndAlso Not moRecord.IsFinalizedNull Then
                        moRecord.SetFinalizedNull()
                    End If
                    If moGenerateParameters.WebUpload AndAlso (moRecord.IsWebUploadNull OrElse moRecord.WebUpload <> moGenerateParameters.WebUploadDate) Then
                        moRecord.WebUpload = moGenerateParameters.WebUploadDate
                    ElseIf Not moGenerateParameters.WebUpload AndAlso Not moRecord.IsWebUploadNull Then
                        moRecord.SetWebUploadNull()
                    End If
                    ' CByte throws OverflowException outside 0 to 255, which the Catch below
                    ' reports.
                    moRecord.WebUploadVersions = CByte(moGenerateParameters.WebUploadVersions)

                    ' Full and Public are always generated; Board and Staff are generated only
                    ' when their work paths are not Nothing.
                    PrepareWorkFilesForGenerate()
                    ' One interop object, built over dsMain, serves every version generated below.
                    Dim oInterop As New AMClientGeneratorInterop(New MinuteTraqMisc.NewApiModelsForOldGenerator(dsMain))
                    ProgressUpdate("Generating Agenda")
                    M2Generator.GenerateMinutesOrAgendaOrLetter(oInterop, msWorkPath, TemplateSetDocType.AgendaPackets, moRecord.AgendaID, moGenerateParameters, dsMain)
                    ProgressUpdate("Generating Public Agenda")
                    M2Generator.GenerateMinutesOrAgendaOrLetter(oInterop, msWorkPathPublic, TemplateSetDocType.PublicAgendaPackets, moRecord.AgendaID, moGenerateParameters, dsMain)
                    If msWorkPathBoard IsNot Nothing Then
                        ProgressUpdate("Generating Board Agenda")
                        M2Generator.GenerateMinutesOrAgendaOrLetter(oInterop, msWorkPathBoard, TemplateSetDocType.BoardAgendaPackets, moRecord.AgendaID, moGenerateParameters, dsMain)
                    End If
                    If msWorkPathStaff IsNot Nothing Then
                        ProgressUpdate("Generating Staff Agenda")
                        M2Generator.GenerateMinutesOrAgendaOrLetter(oInterop, msWorkPathStaff, TemplateSetDocType.StaffAgendaPackets, moRecord.AgendaID, moGenerateParameters, dsMain)
                    End If
                    ' A flag test, so the PDF step runs whenever PDFBuild is among the build
                    ' steps.
                    If (moGenerateParameters.BuildSteps And GenerateBuildSteps.PDFBuild) = GenerateBuildSteps.PDFBuild Then
                        ' The PDF build converts each version built above; the PDFs become the agenda's
                        ' documents, each also kept as its header (SaveFileData stores it for a pdf).
                        ProgressUpdate("Generating PDF Agenda")
                        ' The order Full, Public, Board, Staff is the order SetWorkPaths takes the
                        ' array entries by index.
                        Dim aWord = {msWorkPath, msWorkPathPublic, msWorkPathBoard, msWorkPathStaff}
                        Main.App.PDFPrintManager.BatchConvert(aWord.Where(Function(s) s IsNot Nothing).Select(Function(s) New PDFPrinting.BatchTask(s)).ToList())
                        ' Nothing entries stay in place so the indexes still line up. A work file
                        ' such as a.docx becomes a.pdf in the same folder.
                        Dim aPDF = aWord.Select(Function(s) If(s Is Nothing, Nothing, IO.Path.ChangeExtension(s, ".pdf"))).ToArray()
                        SetWorkPaths(aPDF(0), aPDF(1), aPDF(2), aPDF(3))
                        ' WorkPath and the other properties are read after SetWorkPaths, and
                        ' existing header files are overwritten.
                        IO.File.Copy(WorkPath, WorkPathHeader, True)
                        IO.File.Copy(WorkPathPublic, WorkPathPublicHeader, True)
                        If aPDF(2) IsNot Nothing Then IO.File.Copy(WorkPathBoard, WorkPathBoardHeader, True)
                        If aPDF(3) IsNot Nothing Then IO.File.Copy(WorkPathStaff, WorkPathStaffHeader, True)
                    Else
                        ' Without a PDF build, the generated Word files themselves are stored.
                        SetWorkPaths(msWorkPath, msWorkPathPublic, msWorkPathBoard, msWorkPathStaff)
                    End If
                    moRecord.Generated = Now

                    Main.Data.CleanupAgendaSnapshots(dsMain, moGenerateParameters.BuildAppendixAny, moGenerateParameters.LegiFilesInAnyAppendix)
                    mLastGenerateError = String.Empty

                    MsgBox("The Agenda was successfully generated in " & M2Common.Util.Duration(StartTime, Now, False) & "." & vbCrLf & "Use the Open button on the toolbar to open the Agenda.", MsgBoxStyle.Information, "Agenda Generated")

                Catch ex As Exception
                    ' Snapshot rows added by the failed run are deleted so the next save does not
                    ' store them. ToArray copies the rows first, so deleting does not disturb the
                    ' loop.
                    For Each Shapshot As DB_1_0.SnapshotRow In dsMain.Snapshot.Select("", "").Cast(Of DB_1_0.SnapshotRow).ToArray
                        If Shapshot.RowState = DataRowState.Added Then
                            Shapshot.Delete()
                        End If
                    Next
                    mLastGenerateError = ex.Message
                    M2Common.ExUtil.ExBox(ex, "Error Generating Agenda")
                Finally
                    ' The WordUtil settings are shared, so they are reset even after a failure or
                    ' an Exit Select.
                    Me.Cursor = Cursors.Default
                    Main.App.MainForm.ProgressJobStop()
                    WordUtil.GeneratingAgendaOrMinutes = False
                    WordUtil.TemplateSettings = Nothing
                End Try

            Case DialogResult.Abort 'The user clicked show large items
                ' Returns before the Word maximize and RefreshToolbar.
                ShowLargeItems()
                Exit Sub
        End Select

        If mfDocumentOpen Then
            Main.App.WordMaximize()
        End If

        ' Runs after a generation, whether it succeeded or failed, and after a cancel.
        RefreshToolbar()
    End Sub

#End Region

#Region "Retrieve (FillCaches)"

    ''' <summary>
    ''' Loads the meeting's template set (once per set) and the appendix templates of the
    ''' legislative file types. False when the template set cannot be found: nothing can be
    ''' generated without it.
    ''' </summary>
    Private Function RetrieveTemplates() As Boolean
        ' A Static local lives as long as the form instance, so a template set is fetched again
        ' only when the meeting uses a different one from the last call.
        Static iLoadedTemplateSetID As Integer
        Dim sList As String = String.Empty

        ProgressUpdate("Retrieving Templates")
        miTemplateSetID = Main.Data.Cache.Util.GetTemplateSetID(moRecord.MeetingRow, DefaultTemplateSets.Default)
        If miTemplateSetID <> iLoadedTemplateSetID Then
            Main.Data.TemplateSetGet(miTemplateSetID, True)
            iLoadedTemplateSetID = miTemplateSetID
        End If
        ' Checked on every call, whether or not the set was fetched just now.
        If Main.Data.Cache.TemplateSet.FindByTemplateSetID(miTemplateSetID) Is Nothing Then
            MsgBox("The template set for this meeting could not be found.", MsgBoxStyle.Exclamation, "Missing Template Set")
            Return False
        End If
        moTemplateSettings = Main.Data.GetTemplateSetSettings(miTemplateSetID)

        For Each Party As M2Common.DB_1_0.LegiFileTypeRow In Main.Data.Cache.LegiFileType
            If Not Party.IsAppendixTemplateIDNull Then
                ' Appendix templates are requested only when legislative files go into the full or
                ' the public appendix. The public ID passed is 0, so only the full ID is
                ' considered.
                If moGenerateParameters.LegiFilesInAppendix OrElse moGenerateParameters.LegiFilesInAppendixPublic Then
                    AppendTemplateIDIfNeeded(Party.AppendixTemplateID, 0, sList)
                End If
            End If
        Next

        ' The list starts with a comma, for example ",12,15", because each ID is appended with one
        ' in front.
        If Not sList Is Nothing AndAlso sList.Length <> 0 Then
            MergeWithoutWorkingData(Main.Data.TemplateGet_FromIDList(sList))
        End If
        Return True
    End Function

    Private Sub AppendTemplateIDIfNeeded(ByVal FullTemplateID As Integer, ByVal PublicTemplateID As Integer, ByRef sCSV As String)
        ' Skips IDs of zero or less and IDs already in moRetrievedTemplates, and records each new
        ' one there. Full 12 with Public 12 adds ",12" once.
        If FullTemplateID > 0 AndAlso Not moRetrievedTemplates.ContainsKey(FullTemplateID) Then
            sCSV &= "," & FullTemplateID
            moRetrievedTemplates.Add(FullTemplateID, FullTemplateID)
        End If
        If PublicTemplateID > 0 AndAlso PublicTemplateID <> FullTemplateID AndAlso Not moRetrievedTemplates.ContainsKey(PublicTemplateID) Then
            sCSV &= "," & PublicTemplateID
            moRetrievedTemplates.Add(PublicTemplateID, PublicTemplateID)
        End If
    End Sub

    Private Function CurrentItemIDCSV(ByVal ColumnName As String) As String
        ' Lists the column's non-null values across this agenda's current item rows. For example,
        ' "ResolutionID" yields the IDs of the linked resolutions.
        Return M2Common.Util.CSV(ColumnName, dsMain.AgendaItem.Select("AgendaID=" & moRecord.AgendaID & " AND " & ColumnName & " Is Not Null"), Nothing)
    End Function

    Private Sub RetrieveDocuments()
        ProgressUpdate("Retrieving Documents & Data")

        ' Resolutions are retrieved whether or not an appendix is built.
        Dim sList As String = CurrentItemIDCSV("ResolutionID")
        If Not sList Is Nothing AndAlso sList.Length <> 0 Then
            MergeWithoutWorkingData(Main.Data.ResolutionGet_FromIDList(sList))
        End If
    End Sub

    Private Sub RetrieveAttachments()
        If moGenerateParameters.BuildAppendixAny Then
            ProgressUpdate("Retrieving Attachments")

            'Only get attachments that do not have a snapshot
            Dim liAttachmentRowsToGet As New List(Of DB_1_0.AttachmentRow)
            ' Only attachments already in dsMain whose IDs are used by this agenda's items are
            ' checked.
            For Each ar As DB_1_0.AttachmentRow In dsMain.Attachment.Select(M2Common.Util.SQLIn("AttachmentID", dsMain.AgendaItem, "AgendaID=" & moRecord.AgendaID & " AND AttachmentID Is Not Null"))
                Dim Item As DB_1_0.AgendaItemRow = M2Common.Util.FindRowT(Of DB_1_0.AgendaItemRow)(dsMain.AgendaItem, "AgendaID=" & moRecord.AgendaID & " AND AttachmentID=" & ar.AttachmentID, Nothing, DataViewRowState.CurrentRows)

                ' An attachment with no current item of this agenda, for example one whose item is
                ' deleted, is neither checked nor fetched.
                If Item Is Nothing Then Continue For
                Dim Shapshot As DB_1_0.SnapshotRow = dsMain.Util.GetSnapshot(Item)

                ' An attachment whose existing snapshot can be used is not fetched again.
                If dsMain.Util.CanUseSnapshot(ar, TalraLix.BelleTorUtilPublic.GetTitleFromPDF(Shapshot, DataFileType.Attachment), Shapshot) Then Continue For
                liAttachmentRowsToGet.Add(ar)
            Next

            Dim sList As String = M2Common.Util.CSV("AttachmentID", liAttachmentRowsToGet.ToArray, Nothing)
            If Not sList Is Nothing AndAlso sList.Length <> 0 Then
                MergeWithoutWorkingData(Main.Data.AttachmentGet_FromIDList(sList))
            End If
        End If
    End Sub

    Private Sub RetrieveCommunications()
        ' Communications are needed only for an appendix.
        If moGenerateParameters.BuildAppendixAny Then
            ProgressUpdate("Retrieving Communications")

            Dim sList As String = CurrentItemIDCSV("CommunicationID")
            If Not sList Is Nothing AndAlso sList.Length <> 0 Then
                MergeWithoutWorkingData(Main.Data.CommunicationGet_FromIDList(sList))
            End If
        End If
    End Sub

    Private Sub RetrieveMinutesAcceptances()
        If moGenerateParameters.BuildAppendixAny Then
            ProgressUpdate("Retrieving Minutes")
            Dim sList As String = CurrentItemIDCSV("AcceptMinutesID")
            If Not sList Is Nothing AndAlso sList.Length <> 0 Then

                Dim FileType As DataFileType
                ' The agency setting None ends the step without fetching anything.
                Select Case M2Common.Main.Master.AgencySettings.MinutesAcceptanceInclude
                    Case MinutesAcceptanceInclude.None
                        Exit Sub
                    Case MinutesAcceptanceInclude.Minutes
                        FileType = DataFileType.Minutes
                    Case MinutesAcceptanceInclude.Supporting
                        FileType = DataFileType.MinutesSupporting
                End Select
                MergeWithoutWorkingData(Main.Data.MinutesGet_FromIDList(sList, FileType))
            End If
        End If
    End Sub

    Private Sub RetrieveSnapshots()
        ' Snapshots are requested for this agenda and for the attachments and communications its
        ' items use, whether or not an appendix is built.
        Dim dsSnapshot As M2Common.DB = Main.Data.SnapshotGet(0, moRecord.AgendaID, 0, CurrentItemIDCSV("AttachmentID"), CurrentItemIDCSV("CommunicationID"))
        ' Without an appendix only the SnapshotUsage rows are needed (to replace placeholders).
        If Not moGenerateParameters.BuildAppendixAny Then
            ' A new dataset holding only the SnapshotUsage table keeps the snapshots themselves
            ' out of dsMain.
            Dim dsWithJustSnapshotUsage As New M2Common.DB
            dsWithJustSnapshotUsage.Merge(dsSnapshot.SnapshotUsage)
            MergeWithoutWorkingData(dsWithJustSnapshotUsage)
        Else
            MergeWithoutWorkingData(dsSnapshot)
        End If
    End Sub

#End Region

End Class
