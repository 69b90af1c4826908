' Handles several jobs for the minutes form, all built on the shared dataset dsMain and the
' current minutes row moRecord: weighted progress reporting and Word field merging for document
' generation, page-number columns chosen by the template version, the media encoder menu, periodic
' XML auto-backups with later restore, manual backup save/open, speaker signup deletion,
' resolution clerk locks and the item-changes grid. Every backup restore follows the same
' sequence: stop the dataset listeners, clear the data, read the XML, restart the listeners, pick
' a Minutes row, set moRecord, re-bind the item wrappers and reload the form fields. Option
' Compare Text makes every = comparison of strings here case-insensitive, including the title
' comparison in ResolutionUpdateTitle.
Option Compare Text

Imports System.IO
Imports System.Xml
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports M2Common
Imports M2Common.DB_1_0
Imports M2Common.CommonUtil
Imports MinuteTraq.MTCUtil

Partial Public Class frmMinutes
    Inherits GarnoDor.Controls.Form
    Implements IEBVoteRefresher
    Implements IDiagnosticScriptHandler
    Implements IFormWithOutline
    Implements ITimestamperForm
    Implements IMeetingCancelInterop

#Region "Class Data"


#End Region
#Region "Progress Helper Functions"
    ''' <summary>
    ''' The weight argument is overloaded: a negative value starts a new job and rebuilds the total,
    ''' zero only changes the status text, and a positive value advances the bar. For example, a
    ''' full reset (-1) with two Special_Order items and one Calendar item gives a total of 22 + 2*2
    ''' + 1 = 27, and a later increment of 8 shows CInt(8 / 27 * 100) = 30 percent.
    ''' </summary>
    Private Sub ProgressUpdate(ByVal Status As String, ByVal ProgressWeightIncrement As Decimal)
        If ProgressWeightIncrement < 0 Then
            'If we are starting fresh, reset those progress counters
            mdProgress = 0
            mdProgressTotal = 0

            ' Passing -2 uses a fixed total of 13 and ignores the items; any other negative value
            ' sizes the job from the minutes items.
            If ProgressWeightIncrement = -2 Then
                mdProgressTotal += 13
            Else
                mdProgressTotal += 22
                ' Each item adds a weight that depends on its type, so the bar moves in step with
                ' the work done per item; unlisted types count as 1.
                For Each oItem As MinutesItemRow In moRecord.GetMinutesItemRows
                    Select Case oItem.MinutesItemTypeID
                        Case MinuteTraqMisc.Enums.MinutesItemType.Special_Order
                            mdProgressTotal += 2
                        Case MinuteTraqMisc.Enums.MinutesItemType.Departmental_Report
                            mdProgressTotal += 3
                        Case MinuteTraqMisc.Enums.MinutesItemType.Resolution_
                            mdProgressTotal += 1
                        Case MinuteTraqMisc.Enums.MinutesItemType.Public_Hearing_
                            mdProgressTotal += 1
                        Case MinuteTraqMisc.Enums.MinutesItemType.Administrative
                            mdProgressTotal += 3
                        Case MinuteTraqMisc.Enums.MinutesItemType.Agenda_Legacy
                            mdProgressTotal += 10
                        Case MinuteTraqMisc.Enums.MinutesItemType.Ordinance
                            mdProgressTotal += 1
                        Case MinuteTraqMisc.Enums.MinutesItemType.Ordinance_Draft
                            mdProgressTotal += 1
                        Case MinuteTraqMisc.Enums.MinutesItemType.Calendar
                            mdProgressTotal += 1
                        Case Else : mdProgressTotal += 1
                    End Select
                Next
            End If

            ' After a reset the bar starts at 0 percent.
            Main.App.MainForm.ProgressJobUpdate(Status, 0)
        ElseIf ProgressWeightIncrement = 0 Then
            Main.App.MainForm.ProgressJobUpdate(Status)
        Else
            mdProgress += ProgressWeightIncrement
            ' Clamping the progress to the total keeps the reported percentage at 100 or below,
            ' even when the increments overshoot the estimate.
            If mdProgress > mdProgressTotal Then mdProgress = mdProgressTotal
            Main.App.MainForm.ProgressJobUpdate(Status, CInt(mdProgress / mdProgressTotal * 100))
        End If
    End Sub

    ''' <summary>
    ''' Status-only shortcut that has the same effect as passing a weight of zero to the other
    ''' overload.
    ''' </summary>
    Private Sub ProgressUpdate(ByVal Status As String)

        Main.App.MainForm.ProgressJobUpdate(Status)

    End Sub
    ''' <summary>
    ''' Fills meeting, minutes and agency fields in an open Word document, advancing progress by 8
    ''' and then by 3.
    ''' </summary>
    Private Sub MergeMinutesFields( _
    ByVal oDoc As Microsoft.Office.Interop.Word.Document, _
    ByVal oMeeting As MeetingRow, _
    ByVal oLocation As MeetingLocationRow _
)
        ProgressUpdate("Merging Meeting Information", 6 + 2)
        WordUtil.Word_MergeMeeting(oDoc, oMeeting)

        If moRecord.IsOpenedNull Then
            ' A null timestamp still replaces the field, using the fixed date literal, so the
            ' merge field never stays in the document unfilled.
            WordUtil.Word_ReplaceField(oDoc, "MinutesOpened", #1/2/0001#)
        Else
            WordUtil.Word_ReplaceField(oDoc, "MinutesOpened", moRecord.Opened)
        End If
        If moRecord.IsClosedNull Then
            WordUtil.Word_ReplaceField(oDoc, "MinutesClosed", #1/2/0001#)
        Else
            WordUtil.Word_ReplaceField(oDoc, "MinutesClosed", moRecord.Closed)
        End If

        'Handle MinutesOpenedBy
        If moRecord.IsOpenedUserIDNull Then
            WordUtil.Word_ReplaceField(oDoc, "MinutesOpenedBy", String.Empty)
        Else
            ' The name is looked up for the current meeting group and meeting, with "Unknown"
            ' passed as the fallback.
            WordUtil.Word_ReplaceField(oDoc, "MinutesOpenedBy", Main.Data.Cache.Util.GetUserFormalName(moRecord.OpenedUserID, Me.CurrentMeetingGroupID, moRecord.MeetingID, "Unknown"))
        End If

        ' Minutes count as Draft until a Finalized timestamp exists; after that they are marked
        ' Final and the timestamp is merged.
        If moRecord.IsFinalizedNull Then
            WordUtil.Word_ReplaceField(oDoc, "MinutesDraftFinal", "Draft")
            WordUtil.Word_ReplaceField(oDoc, "MinutesFinalized", #1/2/0001#)
        Else : WordUtil.Word_ReplaceField(oDoc, "MinutesDraftFinal", "Final")
            WordUtil.Word_ReplaceField(oDoc, "MinutesFinalized", moRecord.Finalized)
        End If

        ProgressUpdate("Merging Agency Info", 2 + 1)
        WordUtil.Word_MergeAgencyInfo(oDoc)
        WordUtil.Word_MergeMeetingGroupInfo(oDoc, _
             oMeeting.DepartmentID)
    End Sub
    ''' <summary>
    ''' Resolves the template file from the form's current template set and version; LegiFileType
    ''' defaults to 0.
    ''' </summary>
    Private Function GetTemplatePath(ByVal TemplateType As M2Common.TemplateType, Optional ByVal LegiFileType As Integer = 0) As String
        Return Main.Data.GetTemplateSetItemTemplatePath(miTemplateSetID, miVersion, TemplateType, LegiFileType)
    End Function
    ''' <summary>
    ''' The column name depends on miVersion and on whether the appendix number is wanted; a null
    ''' cell reads as 0.
    ''' </summary>
    Private Function GetItemPageNum(ByVal oItem As MinutesItemRow, ByVal Appendix As Boolean) As Integer
        Dim sCol As String = MTUtil.GetPageNumColName(miVersion, Appendix)
        Return Util.NzI(oItem.Item(sCol), 0)
    End Function
    ''' <summary>
    ''' An iVersion left at Nothing (the enum's zero value) falls back to miVersion. A page number
    ''' of 0 or below clears the column to DBNull. Otherwise the value is written only when it
    ''' differs from the stored one, so rows that are already correct are not changed.
    ''' </summary>
    Private Sub SetItemPageNum(ByVal oItem As MinutesItemRow, ByVal Appendix As Boolean, ByVal PageNum As Integer, Optional ByVal iVersion As TemplateSetDocType = Nothing)
        If iVersion = Nothing Then iVersion = miVersion

        Dim sCol As String = MTUtil.GetPageNumColName(iVersion, Appendix)
        If PageNum <= 0 Then
            If Not oItem.IsNull(sCol) Then oItem.Item(sCol) = DBNull.Value
        Else
            If oItem.IsNull(sCol) OrElse CInt(oItem.Item(sCol)) <> PageNum Then
                oItem.Item(sCol) = PageNum
            End If
        End If
    End Sub
    ''' <summary>
    ''' Finds another row of the same item type and the same item key that already has a page number
    ''' in the current version's column, and returns that number, or 0 when there is none. The
    ''' filter text is built by concatenation, so the IDs and keys go straight into the expression.
    ''' </summary>
    Private Function FindDupItemPageNum(ByVal oItem As MinutesItemRow, ByVal Appendix As Boolean) As Integer

        Dim col As String = MTUtil.GetPageNumColName(miVersion, Appendix)

        Return Util.FindValueT(Of Integer)(DirectCast(dsMain, DB).MinutesItem, col, _
            "MinutesItemID <> " & oItem.MinutesItemID & _
            " AND MinutesItemTypeID = " & oItem.MinutesItemTypeID & _
            " AND " & DBUtil.GetItemKeyName(oItem) & " = " & DBUtil.GetItemKey(oItem) & _
            " AND (" & col & " IS NOT NULL)", col, DataViewRowState.CurrentRows, 0)

    End Function




#End Region

#Region "Media Encoders"



#Region "Menu Setup"

    Public Sub PopulateMediaEncoders()
        Try
            ' The popup is added both to the toolbar manager's tool collection and to the
            ' MediaEncoder toolbar so that it appears there.
            Dim oPopup As New PopupMenuTool("ListMediaEncoder")
            oPopup.SharedProps.Caption = "MediaTraq Encoder"
            oPopup.SharedProps.AppearancesSmall.Appearance.Image = StandardUtil.GetEmbeddedImage("MediaEncoder-Encoder.png")
            oPopup.SharedProps.DisplayStyle = ToolDisplayStyle.ImageAndText

            tbForm.Tools.Add(oPopup)
            tbForm.Toolbars("MediaEncoder").Tools.Add(oPopup)

            ' Putting every encoder button in one option set makes the state buttons behave as a
            ' single exclusive choice.
            tbForm.OptionSets.Add(True, "MediaEncoderSet")
            Dim iCount As Integer = 0
            For Each oEncoder As MediaEncoderRow In Main.Data.Cache.MediaEncoder
                If Not oEncoder.Inactive Then
                    ' Tool keys are built from the encoder ID, so each key is unique per encoder;
                    ' inactive encoders get no button and are not counted.
                    Dim toolName As String = "MediaEncoderID_" & oEncoder.MediaEncoderID
                    Dim t As New StateButtonTool(toolName)
                    t.SharedProps.Caption = oEncoder.MediaEncoderName
                    t.MenuDisplayStyle = StateButtonMenuDisplayStyle.DisplayToolImage
                    t.OptionSet = tbForm.OptionSets("MediaEncoderSet")
                    tbForm.Tools.Add(t)
                    oPopup.Tools.AddTool(toolName)
                    iCount += 1
                End If
            Next
            ' iCount counts only the active encoders that were added, so the tool keyed
            ' "MediaEncoderTool" is hidden when none were added.
            If iCount = 0 Then tbForm.Tools.Item("MediaEncoderTool").SharedProps.Visible = False 'Hide the encoder tool if there are no active encoders to choose from

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Unable to load the encoders")
        End Try
    End Sub
    ''' <summary>
    ''' Completes an asynchronous service call and merges the returned session table into dsMain; a
    ''' Nothing result is ignored, and errors go only to the console.
    ''' </summary>
    Private Sub MediaEncoderGetLatestErrorsCallback( _
ByVal oState As System.IAsyncResult _
    )

        Dim dtMediaEncoderSession As DataTable

        Try
            dtMediaEncoderSession = DirectCast(Main.Data, MinuteTraq.MinuteTraqService.Data_1_0).EndMediaEncoderGetLatestErrors(oState)

            If dtMediaEncoderSession Is Nothing Then Exit Sub
            dsMain.Merge(dtMediaEncoderSession)

        Catch ex As System.Exception

            Console.WriteLine(ex.Message)

        End Try

    End Sub

#End Region

#End Region

#Region "AutoSave"

    ''' <summary>
    ''' Each guard skips a tick rather than saving partial or conflicting data: listeners not yet
    ''' started, no main form, no record, loading, read-only, a save of the current item in
    ''' progress, or a running EB server.
    ''' </summary>
    Private Sub timAutoSave_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timAutoSave.Tick
        Try
            If Not mfDatasetListenersInitialized Then Exit Sub
            If Main.App.MainForm Is Nothing Then Exit Sub
            If moRecord Is Nothing OrElse mfLoading OrElse [ReadOnly] OrElse mfSavingCurrentItem Then Exit Sub
            'if the EB server is running, another computer is actively editing an item (item or form), we should not be autosaving any data. (and definitely not the full dataset which would update the lingering record to contain nothing)
            If moEBServer IsNot Nothing AndAlso moEBServer.IsRunning Then Exit Sub

            ' Shows the saving indicator before the work starts; the Finally block clears it
            ' whether or not the save succeeds.
            Main.App.MainForm.AutoSaveUpdate(True, Nothing, "Saving Minutes...")
            'This will update the changes for each item.
            SaveFields()
            ' Saved field values are written as a DiffGram, so the backup keeps row states and
            ' original values as well as current data.
            WriteDSMainToXml(AutoBackupPath)
        Catch ex As Exception
            ExUtil.ExLog(New Exception("Error Auto-Saving Minutes", ex))
        Finally
            If Main.App.MainForm IsNot Nothing Then Main.App.MainForm.AutoSaveUpdate(False, Nothing, Nothing)
        End Try
        'Below (after swallowing any possible exceptions on our primary agency folder) we will attempt to write to our backup backup folder

        Try
            ' The extra copy sits in its own Try, so a failure on the primary path never stops it;
            ' it is written only when a path is configured and its folder exists.
            Dim sPath As String = AutoBackupPathExtra
            If Not Util.Empty(sPath) AndAlso IO.Directory.Exists(IO.Path.GetDirectoryName(sPath)) Then
                WriteDSMainToXml(sPath)
            End If
        Catch ex As Exception
            ExUtil.ExLog(ex)
        End Try
    End Sub

    Private Sub WriteDSMainToXml(ByVal path As String)
        ' FileMode.Create overwrites any earlier backup for the same meeting, so each tick keeps
        ' just the latest state.
        Using fs As New FileStream(path, FileMode.Create)
            Dim settings As XmlWriterSettings = New XmlWriterSettings()
            settings.Indent = False
            Using writer As XmlWriter = XmlWriter.Create(fs, settings)

                dsMain.WriteXml(writer, XmlWriteMode.DiffGram)

            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Any error while deleting either backup is swallowed, so callers never see a failure from
    ''' this method.
    ''' </summary>
    Public Sub DeleteAutoBackup()
        Try
            If IO.File.Exists(AutoBackupPath) Then IO.File.Delete(AutoBackupPath)
            If IO.File.Exists(AutoBackupPathExtra) Then IO.File.Delete(AutoBackupPathExtra)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Prefers the primary backup and falls back to the extra one; if neither exists the method
    ''' returns silently.
    ''' </summary>
    Public Sub DetectAutoBackup()
        Try
            Dim sPath As String = Me.AutoBackupPath
            ' MeetingID is read before ClearData, because moRecord no longer points to usable data
            ' once the dataset is cleared.
            Dim MeetingID As Integer = moRecord.MeetingID

            If Not IO.File.Exists(sPath) Then
                sPath = AutoBackupPathExtra
                If Not IO.File.Exists(sPath) Then
                    Exit Sub
                End If
            End If

            'This will create a copy of the auto backup with the date/time appended on it because this is the value of the backup we are trying to load
            '  and loading will ultimately result in the backup file's destruction
            Dim dModifed As Date = File.GetLastWriteTime(sPath)
            ' A copy named with a " (yyMMdd-hhmmss)" suffix keeps the found backup, since loading
            ' it leads to the original file being replaced or deleted.
            File.Copy(sPath, sPath.Replace(".xml", Now.ToString(" (yyMMdd-hhmmss)") & ".xml"))

            ' Any answer other than Yes leaves the current data untouched, although the
            ' timestamped copy has already been made.
            If MsgBox("Minutes Maker found an Auto-Backup file for this Meeting." & vbNewLine & vbNewLine & _
            "  Modified: " & dModifed.ToString("dddd, MMMM d, yyyy @ h:mm tt") & vbNewLine & vbNewLine & _
            "Would you like to Load this Auto-Backup?", _
             MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Auto-Backup Found") <> MsgBoxResult.Yes Then Exit Sub

            'This will replace the entire data structure with this backup file and then re-load the minutes from the reloaded dataset
            StopDatasetListeners()
            ' Listeners stay stopped while the dataset is cleared and reloaded, so the bulk
            ' changes fire no per-row handlers; they restart before the record is looked up.
            ClearData()
            dsMain.ReadXml(sPath)
            InitDatasetListeners()

            'Find the Minutes record we are supposed to be looking for
            Dim oMinutes As MinutesRow = Util.FindRowT(Of MinutesRow)(DirectCast(dsMain, DB).Minutes, "MeetingID=" & MeetingID, Nothing, DataViewRowState.CurrentRows)
            ' This exception is caught below and shown as a message box, leaving the form with the
            ' reloaded dataset but no updated moRecord.
            If oMinutes Is Nothing Then Throw New Exception("The Backup file did not contain enough data to load the Minutes backup.")
            moRecord = oMinutes

            ' The item wrappers must point to the new Minutes row before LoadFields reads through
            ' them.
            AgendaItemWrapperUtil.SetForm(moRecord, Me)
            LoadFields(True) 'This should reload all of the data on the form

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Detecting Auto-Backup")
        End Try
    End Sub

    Public ReadOnly Property AutoBackupPath() As String
        Get
            ' The meeting ID is appended directly to BackupPath, so BackupPath must end with a
            ' separator. For meeting 42 the file is "Minutes Backup 42.xml".
            If moRecord Is Nothing Then Return Nothing _
            Else Return (Main.Data.BackupPath & "Minutes Backup " & moRecord.MeetingID & ".xml")
        End Get
    End Property

    Public ReadOnly Property AutoBackupPathExtra() As String
        Get
            If moRecord Is Nothing Then Return Nothing
            ' Trailing backslashes are trimmed and a single one is appended, so the folder setting
            ' works with or without a final separator.
            Dim sPath As String = If(Not Util.Empty(Main.Data.AgencySettings.MinutesExtraBackupFolder),
                              Util.VerifyDir(Main.Data.AgencySettings.MinutesExtraBackupFolder.TrimEnd("\"c) & "\", False), Nothing)
            'Make sure the location is valid before we use it
            If Util.Empty(sPath) OrElse Not Util.PathExists(sPath, 500) Then Return Nothing Else Return (sPath & "Minutes Backup " & moRecord.MeetingID & ".xml")
        End Get
    End Property
#End Region

#Region "Open/Saving/Backup"
    ''' <summary>
    ''' When no path is given, a save dialog opens in the backup folder, and cancelling it writes
    ''' nothing. SaveFields runs first so that pending edits on the form reach dsMain.
    ''' </summary>
    Public Sub SaveBackup(Optional ByVal Path As String = Nothing)
        If Path Is Nothing Then
            dlgSave.InitialDirectory = Main.Data.BackupPath
            If dlgSave.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Path = dlgSave.FileName
        End If

        SaveFields()


        ' Uses the same DiffGram format as the auto-backup, so OpenBackup can read either kind of
        ' file.
        dsMain.WriteXml(Path, XmlWriteMode.DiffGram)

    End Sub


    Public Sub OpenNetworkBackup()
        ' Passes MeetingID 0, so the Minutes row is chosen by the count rules in OpenBackup.
        If Not Util.Empty(AutoBackupPathExtra) Then OpenBackup(AutoBackupPathExtra, 0)
    End Sub


    ''' <summary>
    ''' Replaces the whole dataset from a backup file and then picks the Minutes row in this order:
    ''' by MeetingID if one is given, the only row if there is exactly one, the previously open
    ''' MinutesID if there are several, or the parent of the first item if the file has items but no
    ''' Minutes rows.
    ''' </summary>
    Public Sub OpenBackup(Optional ByVal Path As String = Nothing, _
    Optional ByVal MeetingID As Integer = 0)

        ' The current MinutesID is captured before ClearData, because it is needed to choose among
        ' several Minutes rows in the backup.
        Dim miMinutesID As Integer = moRecord.MinutesID

        'Overview - we have to work with the dataset directly!

        SaveAndCloseLegalNoticeForm(Nothing) 'Open of a new backup would not close the existing legal notice form and update stub text

        ' Cancelling the dialog returns before any data is cleared; the legal notice form has
        ' already been saved and closed at this point.
        If Path Is Nothing Then
            dlgOpen.InitialDirectory = Main.Data.BackupPath
            If dlgOpen.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Path = dlgOpen.FileName
        End If


        StopDatasetListeners()
        ClearData()
        dsMain.ReadXml(Path)
        InitDatasetListeners()

        Dim oMinutes As MinutesRow = Nothing
        If MeetingID <> 0 Then
            oMinutes = Util.FindRowT(Of MinutesRow)(DirectCast(dsMain, DB).Minutes, "MeetingID=" & MeetingID, Nothing, DataViewRowState.CurrentRows)
        ElseIf DirectCast(dsMain, DB).Minutes.Count = 1 Then
            oMinutes = DirectCast(dsMain, DB).Minutes(0)
        ElseIf DirectCast(dsMain, DB).Minutes.Count > 1 Then
            oMinutes = Util.FindRowT(Of MinutesRow)(DirectCast(dsMain, DB).Minutes, "MinutesID=" & miMinutesID, Nothing, DataViewRowState.CurrentRows)
        ElseIf DirectCast(dsMain, DB).MinutesItem.Count > 0 Then
            oMinutes = DirectCast(dsMain, DB).MinutesItem(0).MinutesRow
        End If
        ' When no row can be chosen, the user is warned and OpenRecord(0, MeetingID) reloads a
        ' record instead of leaving the form on a cleared dataset.
        If oMinutes Is Nothing Then
            MsgBox("This backup file could not be opened because there wasn't enough data.", MsgBoxStyle.Exclamation, "Invalid Backup File")
            OpenRecord(0, MeetingID)
            Exit Sub
        End If
        moRecord = oMinutes
        AgendaItemWrapperUtil.SetForm(moRecord, Me)
        LoadFields(True) 'This should reload all of the data on the form
    End Sub

#End Region

#Region "Speaker List"

    ''' <summary>
    ''' Does nothing when no row has that ID. After the user confirms, the row is marked deleted in
    ''' dsMain and the speaker list is requeried.
    ''' </summary>
    Private Sub DeleteSpeakerSignup(ByVal iSpeakerSignupID As Integer)
        Dim oRow As SpeakerSignupRow = DirectCast(dsMain, DB).SpeakerSignup.FindBySpeakerSignupID(iSpeakerSignupID)
        If oRow IsNot Nothing Then
            If MessageBox.Show("Are you sure you want to delete this speaker sign up request?", "Delete Speaker Sign up", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.No Then Exit Sub
            oRow.Delete()
            RequerySpeakers(False)
        End If
    End Sub

#End Region

#Region "Resolution Clerk Lock"

    ''' <summary>
    ''' Stores a title only when it overrides the computed one. Text that matches the computed title
    ''' after trimming (case-insensitively), or empty text, sets Title to null. For example, typing
    ''' the computed title back in clears the override.
    ''' </summary>
    Private Sub ResolutionUpdateTitle(ByVal sTitle As String, ByVal oItem As MinutesItemRow)
        If Main.Data.Cache.Util.GetItemTitle(oItem, ViewFullTitle, False, True).Trim = sTitle Then
            oItem.SetTitleNull()
        ElseIf sTitle.Length = 0 Then
            oItem.SetTitleNull()
        Else
            oItem.Title = sTitle
        End If
    End Sub

    Private Sub gridAttendance_ClickCell(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ClickCellEventArgs) Handles gridAttendance.ClickCell

    End Sub


#Region "Mass (Un)Lock Images"


    ''' <summary>
    ''' Find all Locked and Unlocked lock images in the tree, toggle them
    ''' </summary>
    ''' <param name="fLock">Denotes whether we're locking or unlocking all</param>
    ''' <remarks></remarks>
    Public Sub ClerkLockUnlockAll(ByVal fLock As Boolean)

        ' Collects the ResolutionIDs of this minutes' items as CSV, so a single service call locks
        ' or unlocks all of them.
        Dim sCSV As String = Util.CSV(DirectCast(dsMain, DB).MinutesItem, "ResolutionID", "MinutesID=" & moRecord.MinutesID & " AND ResolutionID IS NOT NULL")

        ' The service result is merged into dsMain, and the tree is then redrawn from the updated
        ' rows.
        If fLock Then
            'Lock all
            dsMain.Merge(Main.Data.ResolutionClerkLock(sCSV, moRecord.MeetingID))
        Else
            'Unlock all
            dsMain.Merge(Main.Data.ResolutionClerkUnlock(sCSV, False))
        End If

        RefreshEntireTree()

    End Sub

#End Region

    Public Sub ClerkLockToggle(ByVal iResolutionID As Long)
        ' A null ClerkLocked value means the resolution is unlocked, so it is locked; otherwise it
        ' is unlocked.
        If DirectCast(dsMain, DB).Resolution.FindByResolutionID(iResolutionID).IsClerkLockedNull Then
            dsMain.Merge(Main.Data.ResolutionClerkLock(iResolutionID.ToString, moRecord.MeetingID))
        Else
            dsMain.Merge(Main.Data.ResolutionClerkUnlock(iResolutionID.ToString, False))
        End If

        RefreshEntireTree()
    End Sub

#End Region

#Region "Change Indicator"

    Private Sub SetupTabChangesGrid()
        SetupTab("Changes", "Resolution.png", "Item Changes", "View the items that have changed since the specified date")

        ' The picker is seeded with the default date before the first refresh, so the first filter
        ' and count use it.
        dtMinutesChanges.ValueDateTime = ChangeIndicatorSelectedDate

        RefreshChangeIndicatorGrid()
    End Sub

    Public ReadOnly Property ChangeIndicatorSelectedDate() As Date
        Get
            Dim dDefaultDate As Date
            ' Only an empty picker needs a default, taken in this order: the last web upload, then
            ' the last generation, then fourteen days before now.
            If Me.dtMinutesChanges.Value Is Nothing Then
                If Not moRecord.IsWebUploadNull Then
                    dDefaultDate = moRecord.WebUpload
                ElseIf Not moRecord.IsGeneratedNull Then
                    dDefaultDate = moRecord.Generated
                Else
                    dDefaultDate = Date.Now.AddDays(-14)
                End If
            End If
            ' The fallback date is passed to GetDateTime, which is given the computed default only
            ' when the picker is empty.
            Return Me.dtMinutesChanges.GetDateTime(dDefaultDate)
        End Get
    End Property

    Private Sub RefreshChangeIndicatorGrid()
        ' Reinitializing the rows, then re-running the filters and updating the toolbar, keeps the
        ' grid and its counter in step.
        InfragisticsUtil.Grid_ReInitializeAll(Me.gridChanges)
        gridChanges.DisplayLayout.RefreshFilters()
        RefreshChangeGridToolbar()
    End Sub

    Private Sub RefreshChangeGridToolbar()
        If moRecord Is Nothing Then Exit Sub

        ' The count uses the same selected date as the filter, so 3 changed items give the caption
        ' "Changes (3)" and 0 gives plain "Changes".
        Dim iCount As Integer = Main.App.ChangesGrid_ChangedItemCount(dsMain, 0, moRecord.MinutesID, ChangeIndicatorSelectedDate)
        InfragisticsUtil.GetCheckTool(tbForm, "MinutesViewChanges", False) _
            .SharedProps.Caption = Util.IifT(Of String)(iCount = 0, "Changes", "Changes (" & iCount & ")")
        ' The check tool is cleared whenever the Changes tab is not selected, so the toolbar state
        ' follows the tab.
        If Not pgeChanges.Tab.Selected Then InfragisticsUtil.GetCheckTool(tbForm, "MinutesViewChanges", False).Checked = False

    End Sub

    ''' <summary>
    ''' Each row is shown or hidden by the shared app rules for this minutes record, using the
    ''' selected date.
    ''' </summary>
    Private Sub gridChanges_FilterRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.FilterRowEventArgs) Handles gridChanges.FilterRow
        Main.App.ChangesGrid_Filter(dsMain, 0, moRecord.MinutesID, e, ChangeIndicatorSelectedDate)
    End Sub


    Private Sub gridChanges_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridChanges.InitializeRow
        Main.App.ChangesGrid_InitializeRow(dsMain, e)
    End Sub
    Private Sub dtMinutesChanges_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtMinutesChanges.ValueChanged
        ' Re-filtering re-runs FilterRow with the new date; the toolbar count is not refreshed
        ' here.
        Me.gridChanges.DisplayLayout.RefreshFilters()
    End Sub


    Private Sub ChangeIndicatorOpenItem()

        ' A row without a MinutesItemID yields 0 and nothing opens.
        Dim iMinutesItemID As Integer = Util.NzI(gridChanges.ActiveRow.Cells("MinutesItemID").Value, 0)
        If iMinutesItemID = 0 Then Exit Sub

        Dim oItem As MinutesItemRow = DirectCast(dsMain, DB).MinutesItem.FindByMinutesItemID(iMinutesItemID)

        ' Opens the source record according to the item's child table; other child types open
        ' nothing.
        Select Case oItem.ChildType
            Case M2Table.Agenda
                Main.App.OpenAttachment(oItem.ChildID, Nothing, AttachmentType.Agenda, Nothing, Nothing, False, False, False)
            Case M2Table.Communication
                Main.App.OpenCommunication(oItem.ChildID.ToInt)
            Case M2Table.Resolution
                Main.App.OpenResolution(oItem.ChildID, 0, True, Nothing)
            Case M2Table.PublicHearing
                Main.App.OpenPublicHearing(oItem.ChildID.ToInt)
        End Select


    End Sub


    Private Sub ChangeIndicatorExport()
        Try
            ' A Nothing path means the user cancelled the dialog; after a successful export the
            ' file is opened with its associated program.
            Dim sFilePath As String = StandardUtil.BrowseSaveFile("Excel Export", "Excel Files (*.xls)|*.xls|All Files (*.*)|*.*", Nothing)
            If sFilePath Is Nothing Then Exit Sub

            expExcel.Export(Me.gridChanges, sFilePath)
            Process.Start(sFilePath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Exporting to Excel")
        End Try
    End Sub


#End Region

    End Class
