' Manages the agenda form's working document files and saves the form back into its dataset.
' Loading fills the heading, tree, grids and toolbar; saving commits grid edits, copies any
' changed work files into the agenda record and writes tree order and parents into the outline
' items. Each of the four documents (full, public, board, staff) has a work path field that is
' resolved lazily and paired with a recorded write time, and a file counts as changed when its
' current write time is later than that time. Generation swaps in new work files, SetWorkPaths
' installs given ones, and RemoveWorkingData strips this agenda's own rows from an incoming
' dataset before it is merged. Option Compare Text makes the = and <> string tests
' case-insensitive, so "PDF" matches "pdf".
Option Compare Text

Imports TalraLix
Imports MinuteTraq.Win.Reports
Imports M2Common
Imports M2Common.Util
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinToolbars
Imports M2Common.DB_1_0
Imports MinuteTraqMisc
Imports MinuteTraq.MTCUtil
Imports TalraLix.TalraLixSystemLog
Imports M2Common.Main
Imports System.IO

Partial Public Class frmAgenda
    Inherits GarnoDor.Controls.Form
    Implements IFormWithOutline

#Region " Controls "
#End Region

#Region " Variables "

#Region "Configuration Variables"
#End Region

#Region " Variables - Packaging Audit "
#End Region



#End Region

#Region " Procedures "
#Region " Load Fields "
    ''' <summary>
    ''' GetData is passed unchanged to each Requery call, so one flag decides for every grid at once
    ''' whether it is reloaded.
    ''' </summary>
    Private Sub LoadFields(Optional ByVal GetData As Boolean = False)
        Dim blnAdded As Boolean

        If Not moRecord Is Nothing Then blnAdded = moRecord.RowState = DataRowState.Added Else blnAdded = True

        Try
            ' Layout is suspended and the toolbar and grids are put in update mode so that the
            ' many changes below repaint once; the Finally block ends them in reverse order even
            ' if a load step throws.
            SuspendLayout()
            tbForm.BeginUpdate()

            gridResolutions.BeginUpdate()
            gridCommunications.BeginUpdate()
            gridPublicHearings.BeginUpdate()
            gridMinutes.BeginUpdate()
            gridTime.BeginUpdate()

            Dim sDeptName As String = Main.Data.Cache.Util.GetDepartmentName(miMeetingGroupID, "")

            ' A department name longer than 20 characters is swapped for its initials, with the
            ' full name passed as the fallback, so a 25-character name shows as initials in the
            ' heading.
            If sDeptName.Length > 20 Then
                sDeptName = Main.Data.Cache.Util.GetDepartmentInitials(miMeetingGroupID, sDeptName)
            End If


            ' The heading uses the long date format and the window title the short one; both show
            ' "Unknown" when no meeting date is found.
            Me.lblHeading.Text = "Agenda Wizard - " & Main.Data.Cache.Util.GetMeetingDate(Me.moRecord.MeetingID, "Unknown", "dddd, MMMM d, yyyy h:mm tt") & " - " & sDeptName
            Me.Text = Main.Data.Cache.Util.GetMeetingDate(Me.moRecord.MeetingID, "Unknown", "M/d/yyyy h:mm tt") & " Agenda"

            ' Clearing the cached paths here makes WorkPath and its siblings resolve again from
            ' the record now loaded instead of reusing files from an earlier load.
            ResetWorkFiles()

            LoadTree()
            RefreshToolbar()

            ' These column defaults make new Agenda and AgendaItem rows pick up this meeting, this
            ' agenda and the current user without further code.
            Util.SetDefault(dsMain.Agenda, "MeetingID", moRecord.MeetingID)
            Util.SetDefault(dsMain.AgendaItem, "AgendaID", moRecord.AgendaID)
            Util.SetDefault(dsMain.Agenda, "UpdatedUserID", M2Common.Main.Master.CurrentUser.UserID)

            RequeryResolutions(GetData)
            RequeryPublicHearings(GetData, True)
            RequeryCommunications(GetData)
            RequeryMinutes(GetData)
            RequerySpeakerSignup(GetData)
            RefreshValueLists()

            'do this last to insure the dataview doesn't mess up data
            gridTime.DataSource = New DataView(dsMain.AgendaItem, "AgendaID=" & moRecord.AgendaID, "Sort", DataViewRowState.CurrentRows)
            ' This runs after gridTime is bound to the filtered view.
            RefreshTimeDimensionTotal()

            Main.App.RefreshTaskPaneDetails()

            ' AndAlso binds tighter than OrElse, so the form is read-only when the user is not a
            ' clerk of the meeting group, or when the agenda has a finalized value and the agency
            ' setting locks finalized agendas.
            [ReadOnly] = Not M2Common.Main.Master.CurrentUserIsClerk(miMeetingGroupID) OrElse Not moRecord.IsFinalizedNull AndAlso M2Common.Main.Master.AgencySettings.AgendaLockFinalized

            'enable/disable buttons
            tbForm.Tools("FileSave").SharedProps.Enabled = CanSave
            tbForm.Tools("AgendaSaveClose").SharedProps.Enabled = CanSave
            tbForm.Tools("AgendaDelete").SharedProps.Enabled = CanSave

            tbForm.Tools("AgendaGenerate").SharedProps.Enabled = CanSave
            tbForm.Tools("AgendaGenerate2").SharedProps.Enabled = CanSave


        Finally
            gridTime.EndUpdate()

            gridMinutes.EndUpdate()
            gridPublicHearings.EndUpdate()
            gridCommunications.EndUpdate()
            gridResolutions.EndUpdate()

            tbForm.EndUpdate()
            ResumeLayout()

        End Try
    End Sub
#End Region


#End Region

    ''' <summary>
    ''' Remembers the key of the first selected node, rebuilds the whole tree, then selects the node
    ''' with that key again if it still exists; with no earlier selection nothing gets selected.
    ''' </summary>
    Private Sub LoadTree()

        'get current selected in or make nothing
        Dim sSelectedKey As String = Nothing
        If Not MinuteTraq.MTCUtil.InfragisticsUtil.IsNullOrEmpty(treeMain.SelectedNodes) Then
            sSelectedKey = treeMain.SelectedNodes.Item(0).Key
        End If

        treeMain.Nodes.Clear()

        ' The size totals are zeroed before the rebuild, and SetEstimateSize reads them
        ' afterwards.
        mLargeTotalCount = 0
        mLargeTotalSize = 0
        mTotalSize = 0

        RefreshEntireTree()


        'if there was a selected node, set it
        If sSelectedKey IsNot Nothing Then
            Dim ogt As Infragistics.Win.UltraWinTree.UltraTreeNode = treeMain.GetNodeByKey(sSelectedKey)
            If ogt IsNot Nothing Then
                ogt.Selected = True
            End If
        End If

    End Sub


    ''' <summary>
    ''' Exactly one of the three indicators is left visible. Over 1,000,000,000 bytes shows fail;
    ''' otherwise more than one large file shows warning; otherwise pass. For example, two large
    ''' files totalling 500 MB show warning, and one 1.2 GB file shows fail.
    ''' </summary>
    Private Sub SetEstimateSize()

        If mTotalSize > 1000000000 Then '> 1GB
            btnWarning.Visible = False
            btnFail.Visible = True
            btnPass.Visible = False

        ElseIf mLargeTotalCount > 1 Then 'more than one large file
            btnWarning.Visible = True
            btnFail.Visible = False
            btnPass.Visible = False

        Else
            btnWarning.Visible = False
            btnFail.Visible = False
            btnPass.Visible = True

        End If


        mEstPacketSize = GetEstimatedPacketSize()

        lblEstSize.Text = "Est Packet Size: " & M2Common.Util.FileSizeString(mEstPacketSize, "n0")

    End Sub

    ''' <summary>
    ''' The estimate is 200,000 bytes for each agenda item plus mTotalSize. For example, 10 items
    ''' and 3,000,000 bytes of attachments give 5,000,000. With no record the result is 0.
    ''' </summary>
    Private Function GetEstimatedPacketSize() As Long
        Dim lng As Long = 0

        If moRecord IsNot Nothing Then
            'get base doc size for something that gets blank pages
            If lng = 0 Then
                For Each oAI As DB_1_0.AgendaItemRow In moRecord.GetAgendaItemRows
                    lng += 200000
                Next

                'add size for pieces of base doc that attachments go in
                lng += mTotalSize
            End If
        End If

        Return lng
    End Function

#Region " DB Binding "

    ''' <summary>
    ''' Dataset listeners are stopped so the writes below do not fire their handlers, and they are
    ''' restarted in Finally even when a step throws. UpdateData comes first so pending grid cell
    ''' edits reach the rows before files, tree order and FixData are handled.
    ''' </summary>
    Private Sub SaveFields()

        Try
            StopDatasetListeners()

            gridTime.UpdateData()
            SaveEditorAll()

            SaveFileData()
            SaveTree()
            FixData(moRecord, Nothing, False)


        Finally
            InitDatasetListeners()
        End Try

    End Sub

    ''' <summary>
    ''' Each of the four documents is copied into the record only when its work file is newer than
    ''' the time recorded for it. A header file is read only when the stored format is pdf, and a
    ''' meta file only if it exists; otherwise the matching column is set to null.
    ''' </summary>
    Private Sub SaveFileData()

        If IsWorkFileModified Then
            moRecord.FileUpdated = File.GetLastWriteTime(WorkPath)
            moRecord.FileData = MinuteTraqData.BigFileDataFromPath(WorkPath)

            If Not moRecord.IsFileFormatNull AndAlso moRecord.FileFormat = "pdf" Then
                moRecord.FileDataHeader = MinuteTraqData.BigFileDataFromPath(WorkPathHeader)
            Else
                moRecord.SetFileDataHeaderNull()
            End If

            If File.Exists(WorkPathMeta) Then
                moRecord.FileDataMeta = MinuteTraqData.BigFileDataFromPath(WorkPathMeta)
            Else
                moRecord.SetFileDataMetaNull()
            End If

            ' The pdf header test above uses the format stored before this line; the format is
            ' then taken from the work file's extension.
            moRecord.FileFormat = M2Common.Util.GetFileFormat(WorkPath)
            moRecord.FileFormatMeta = "xml"
        End If

        If IsWorkFilePublicModified Then
            moRecord.FileUpdatedPublic = File.GetLastWriteTime(WorkPathPublic)
            moRecord.FileDataPublic = MinuteTraqData.BigFileDataFromPath(WorkPathPublic)

            If Not moRecord.IsFileFormatNull AndAlso moRecord.FileFormat = "pdf" Then
                moRecord.FileDataHeaderPublic = MinuteTraqData.BigFileDataFromPath(WorkPathPublicHeader)
            Else
                moRecord.SetFileDataHeaderPublicNull()
            End If

            If File.Exists(WorkPathPublicMeta) Then
                moRecord.FileDataMetaPublic = MinuteTraqData.BigFileDataFromPath(WorkPathPublicMeta)
            Else
                moRecord.SetFileDataMetaPublicNull()
            End If

            '"public" docs must be in the same format as all others.
            If moRecord.FileFormat <> m2common.util.GetFileFormat(WorkPathPublic) Then
                Throw New Exception("The Public Agenda File Format must match the Full Agenda format.")
            Else
                moRecord.FileFormatPublic = m2common.util.GetFileFormat(WorkPathPublic)
            End If

        End If

        If IsWorkFileBoardModified Then
            moRecord.FileUpdatedBoard = File.GetLastWriteTime(WorkPathBoard)
            moRecord.FileDataBoard = MinuteTraqData.BigFileDataFromPath(WorkPathBoard)

            If Not moRecord.IsFileFormatNull AndAlso moRecord.FileFormat = "pdf" Then
                moRecord.FileDataHeaderBoard = MinuteTraqData.BigFileDataFromPath(WorkPathBoardHeader)
            Else
                moRecord.SetFileDataHeaderBoardNull()
            End If

            If File.Exists(WorkPathBoardMeta) Then
                moRecord.FileDataMetaBoard = MinuteTraqData.BigFileDataFromPath(WorkPathBoardMeta)
            Else
                moRecord.SetFileDataMetaBoardNull()
            End If

            '"board" docs must be in the same format as all others.
            If moRecord.FileFormat <> m2common.util.GetFileFormat(WorkPathBoard) Then
                Throw New Exception("The Board Agenda File Format must match the Full Agenda format.")
            Else
                moRecord.FileFormatBoard = m2common.util.GetFileFormat(WorkPathBoard)
            End If

        End If

        If IsWorkFileStaffModified Then

            moRecord.FileUpdatedStaff = File.GetLastWriteTime(WorkPathStaff)
            moRecord.FileDataStaff = MinuteTraqData.BigFileDataFromPath(WorkPathStaff)

            If Not moRecord.IsFileFormatNull AndAlso moRecord.FileFormat = "pdf" Then
                moRecord.FileDataHeaderStaff = MinuteTraqData.BigFileDataFromPath(WorkPathStaffHeader)
            Else
                moRecord.SetFileDataHeaderStaffNull()
            End If

            If File.Exists(WorkPathStaffMeta) Then
                moRecord.FileDataMetaStaff = MinuteTraqData.BigFileDataFromPath(WorkPathStaffMeta)
            Else
                moRecord.SetFileDataMetaStaffNull()
            End If

            '"staff" docs must be in the same format as all others.
            If moRecord.FileFormat <> m2common.util.GetFileFormat(WorkPathStaff) Then
                Throw New Exception("The Staff Agenda File Format must match the Full Agenda format.")
            Else
                moRecord.FileFormatStaff = m2common.util.GetFileFormat(WorkPathStaff)
            End If

        End If

    End Sub

    ''' <summary>
    ''' intSort is passed ByRef, so it climbs through a depth-first walk and gives one global order
    ''' across the whole tree. For roots A (children B, C) and D: A=1, B=2, C=3, D=4, and the
    ''' relative orders are A=1, B=1, C=2, D=2.
    ''' </summary>
    Private Sub SaveTree()
        'loop through the tree and save the sort order and parent of each item
        'so that the current order of the tree is kept in the database
        Dim intSort As Int16
        intSort = 1

        For Each oparentNode As UltraTreeNode In Me.treeMain.Nodes
            SaveNode(oparentNode, Nothing, intSort)
        Next

        ' The parent cache is refreshed only after every item has its parent reassigned.
        mOutline.RefreshParentCache()

    End Sub

    Private Sub SaveNode(ByVal oNode As UltraTreeNode, ByVal parent As IOutlineItem, ByRef iSort As Int16)
        Dim oItem As IOutlineItem = GetAgendaItem(oNode)

        ' When no item matches, the message is shown and the node's whole subtree is skipped
        ' without advancing iSort, so the following nodes take the skipped numbers.
        If oItem Is Nothing Then
            MsgBox("The corresponding Agenda Item could not be found for the node labeled: " & oNode.Text, MsgBoxStyle.Critical, "Error Saving Tree Node")
            Exit Sub
        End If

        ' Both sort values are written only when they differ, so unchanged items are not written
        ' to.
        If oItem.RelativeSortOrder <> CShort(oNode.Index + 1) Then oItem.RelativeSortOrder = CShort(oNode.Index + 1)
        If oItem.GlobalSortOrder <> iSort Then oItem.GlobalSortOrder = iSort

        iSort += 1


        'parent must be set because it may have just been created
        oItem.Parent = parent


        'recursively save all child nodes of this node.
        For Each oNodeChild As UltraTreeNode In oNode.Nodes
            ' Each child gets its parent item, and the shared counter keeps children numbered
            ' right after their parent.
            SaveNode(oNodeChild, oItem, iSort)
        Next

    End Sub

#End Region



    ''' <summary>
    ''' Resolved once, while the field is Nothing and the record has a format. If the cached file is
    ''' missing or older than FileUpdated, AgendaGet is asked to refresh it, passing the cached file
    ''' date only in the full-agenda slot. If the file still does not exist the result is Nothing.
    ''' Otherwise a work copy is made and its write time is stored as the baseline for
    ''' IsWorkFileModified.
    ''' </summary>
    Private ReadOnly Property WorkPath() As String
        Get
            If msWorkPath Is Nothing AndAlso Not moRecord.IsFileFormatNull Then
                Dim tsPath As String = Main.Data.GetCachedFilePath(DataFileType.Agenda, moRecord.AgendaID, Nothing)

                If Not File.Exists(tsPath) OrElse moRecord.FileUpdated > File.GetLastWriteTime(tsPath) Then
                    'then use the data to put it in the cache.
                    Main.Data.AgendaGet(moRecord.AgendaID, 0, Main.Data.GetCachedFileDate(DataFileType.Agenda, moRecord.AgendaID), #12/29/9999#, #12/29/9999#, #12/29/9999#)
                End If

                If Not File.Exists(tsPath) Then Return Nothing

                msWorkPath = Main.Data.CreateWorkFileFromCached(tsPath, moRecord.FileFormat, "")
                mdWorkPathModified = File.GetLastWriteTime(msWorkPath)
            End If
            Return msWorkPath
        End Get
    End Property

    ''' <summary>
    ''' Follows the same steps as WorkPath, but uses the public columns and passes the cached date
    ''' in the second date slot.
    ''' </summary>
    Private ReadOnly Property WorkPathPublic() As String
        Get
            If msWorkPathPublic Is Nothing AndAlso Not moRecord.IsFileFormatPublicNull Then
                Dim tsPath As String = Main.Data.GetCachedFilePath(DataFileType.AgendaPublic, moRecord.AgendaID, Nothing)

                If Not File.Exists(tsPath) OrElse moRecord.FileUpdatedPublic > File.GetLastWriteTime(tsPath) Then
                    'then use the data to put it in the cache.
                    Main.Data.AgendaGet(moRecord.AgendaID, 0, #12/29/9999#, Main.Data.GetCachedFileDate(DataFileType.AgendaPublic, moRecord.AgendaID), #12/29/9999#, #12/29/9999#)
                End If

                If Not File.Exists(tsPath) Then Return Nothing

                msWorkPathPublic = Main.Data.CreateWorkFileFromCached(tsPath, moRecord.FileFormatPublic, "")
                mdWorkPathPublicModified = File.GetLastWriteTime(msWorkPathPublic)
            End If
            Return msWorkPathPublic
        End Get
    End Property


    ''' <summary>
    ''' Follows the same steps as WorkPath for the board document, with its cached date in the third
    ''' date slot.
    ''' </summary>
    Private ReadOnly Property WorkPathBoard() As String
        Get
            If msWorkPathBoard Is Nothing AndAlso Not moRecord.IsFileFormatBoardNull Then
                Dim tsPath As String = Main.Data.GetCachedFilePath(DataFileType.AgendaBoard, moRecord.AgendaID, Nothing)

                If Not File.Exists(tsPath) OrElse moRecord.FileUpdatedBoard > File.GetLastWriteTime(tsPath) Then
                    'then use the data to put it in the cache.
                    Main.Data.AgendaGet(moRecord.AgendaID, 0, #12/29/9999#, #12/29/9999#, Main.Data.GetCachedFileDate(DataFileType.AgendaBoard, moRecord.AgendaID), #12/29/9999#)
                End If

                If Not File.Exists(tsPath) Then Return Nothing

                msWorkPathBoard = Main.Data.CreateWorkFileFromCached(tsPath, moRecord.FileFormatBoard, "")
                mdWorkPathBoardModified = File.GetLastWriteTime(msWorkPathBoard)
            End If
            Return msWorkPathBoard
        End Get
    End Property

    ''' <summary>
    ''' Follows the same steps as WorkPath for the staff document, with its cached date in the last
    ''' date slot.
    ''' </summary>
    Private ReadOnly Property WorkPathStaff() As String
        Get
            If msWorkPathStaff Is Nothing AndAlso Not moRecord.IsFileFormatStaffNull Then
                Dim tsPath As String = Main.Data.GetCachedFilePath(DataFileType.AgendaStaff, moRecord.AgendaID, Nothing)

                If Not File.Exists(tsPath) OrElse moRecord.FileUpdatedStaff > File.GetLastWriteTime(tsPath) Then
                    'then use the data to put it in the cache.
                    Main.Data.AgendaGet(moRecord.AgendaID, 0, #12/29/9999#, #12/29/9999#, #12/29/9999#, Main.Data.GetCachedFileDate(DataFileType.AgendaStaff, moRecord.AgendaID))
                End If

                If Not File.Exists(tsPath) Then Return Nothing

                msWorkPathStaff = Main.Data.CreateWorkFileFromCached(tsPath, moRecord.FileFormatStaff, "")
                mdWorkPathStaffModified = File.GetLastWriteTime(msWorkPathStaff)
            End If
            Return msWorkPathStaff
        End Get
    End Property

    ''' <summary>
    ''' Reading this can trigger the lazy load in WorkPath. Example: "C:\w\A.docx" becomes
    ''' "C:\w\A.pdf" and then "C:\w\A_header.pdf".
    ''' </summary>
    ReadOnly Property WorkPathHeader() As String
        Get
            Return Path.ChangeExtension(WorkPath, "pdf").Replace(".pdf", "_header.pdf")
        End Get
    End Property

    ReadOnly Property WorkPathPublicHeader() As String
        Get
            Return Path.ChangeExtension(Util.Ne(WorkPathPublic, ""), "pdf").Replace(".pdf", "_header.pdf")
        End Get
    End Property

    ReadOnly Property WorkPathStaffHeader() As String
        Get
            Return Path.ChangeExtension(Util.Ne(WorkPathStaff, ""), "pdf").Replace(".pdf", "_header.pdf")
        End Get
    End Property

    ReadOnly Property WorkPathBoardHeader() As String
        Get
            Return Path.ChangeExtension(Util.Ne(WorkPathBoard, ""), "pdf").Replace(".pdf", "_header.pdf")
        End Get
    End Property

    ''' <summary>
    ''' Built the same way as the header path, so "C:\w\A.docx" becomes "C:\w\A_Meta.xml".
    ''' </summary>
    ReadOnly Property WorkPathMeta() As String
        Get
            Return Path.ChangeExtension(WorkPath, "pdf").Replace(".pdf", "_Meta.xml")
        End Get
    End Property

    ReadOnly Property WorkPathPublicMeta() As String
        Get
            Return Path.ChangeExtension(Util.Ne(WorkPathPublic, ""), "pdf").Replace(".pdf", "_Meta.xml")
        End Get
    End Property

    ReadOnly Property WorkPathStaffMeta() As String
        Get
            Return Path.ChangeExtension(Util.Ne(WorkPathStaff, ""), "pdf").Replace(".pdf", "_Meta.xml")
        End Get
    End Property

    ReadOnly Property WorkPathBoardMeta() As String
        Get
            Return Path.ChangeExtension(Util.Ne(WorkPathBoard, ""), "pdf").Replace(".pdf", "_Meta.xml")
        End Get
    End Property

    ''' <summary>
    ''' With the path fields set to Nothing, the next read of each WorkPath property loads again.
    ''' Setting the baselines to #1/2/0001# makes any file counted as modified once its write time
    ''' is later than that date.
    ''' </summary>
    Private Sub ResetWorkFiles()
        'clean varaibles
        msWorkPath = Nothing
        msWorkPathPublic = Nothing
        msWorkPathBoard = Nothing
        msWorkPathStaff = Nothing

        mdWorkPathModified = #1/2/0001#
        mdWorkPathPublicModified = #1/2/0001#
        mdWorkPathBoardModified = #1/2/0001#
        mdWorkPathStaffModified = #1/2/0001#

    End Sub

    ''' <summary>
    ''' Generated and every format column are cleared before new empty work files are created, one
    ''' per document that will be built.
    ''' </summary>
    Private Sub PrepareWorkFilesForGenerate()

        'reset image
        moRecord.SetGeneratedNull()

        'reset file formats
        moRecord.SetFileFormatNull()
        moRecord.SetFileFormatMetaNull()
        moRecord.SetFileFormatPublicNull()
        moRecord.SetFileFormatBoardNull()
        moRecord.SetFileFormatStaffNull()

        ResetWorkFiles()

        'determines doc or docx for creation of files
        Dim ext As String = "doc"
        ' docx is used only when the agency setting asks for it and the installed Word reports a
        ' major version of 14 or higher; in every other case the files are doc.
        If M2Common.Main.Master.AgencySettings.GenerateInDocx AndAlso CydeVio.GeneralUtils.OfficeUtils.GetWordVersion().FileMajorPart >= 14 Then
            ext = "docx"
        End If

        'CREATE NEW WORK FILE (TEMP)
        msWorkPath = Main.Data.CreateNewWorkFile(DataFileType.Agenda, moRecord.AgendaID, ext)
        ' The baseline is reset so the new file is counted as modified and saved by SaveFileData
        ' once it has been written.
        mdWorkPathModified = #1/2/0001#
        msWorkPathPublic = Main.Data.CreateNewWorkFile(DataFileType.AgendaPublic, moRecord.AgendaID, ext)
        mdWorkPathPublicModified = #1/2/0001#

        ' Board and staff files are created only when requested; otherwise their paths stay
        ' Nothing, so their modified checks return False and SaveFileData leaves their columns
        ' alone.
        If moGenerateParameters.BuildBoard Then
            msWorkPathBoard = Main.Data.CreateNewWorkFile(DataFileType.AgendaBoard, moRecord.AgendaID, ext)
            mdWorkPathBoardModified = #1/2/0001#
        Else
            msWorkPathBoard = Nothing
        End If

        If moGenerateParameters.BuildStaff Then
            msWorkPathStaff = Main.Data.CreateNewWorkFile(DataFileType.AgendaStaff, moRecord.AgendaID, ext)
            mdWorkPathStaffModified = #1/2/0001#
        Else
            msWorkPathStaff = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Installs paths produced elsewhere and takes each format from its file's extension; an empty
    ''' public, board or staff path sets that format to null.
    ''' </summary>
    Private Sub SetWorkPaths(ByVal FullPath As String, ByVal PublicPath As String, ByVal BoardPath As String, ByVal StaffPath As String)

        msWorkPath = FullPath
        msWorkPathPublic = PublicPath
        msWorkPathBoard = BoardPath
        msWorkPathStaff = StaffPath

        moRecord.FileFormat = M2Common.Util.GetFileFormat(FullPath)
        moRecord.FileFormatMeta = "xml"

        If M2Common.Util.Empty(PublicPath) Then
            moRecord.SetFileFormatPublicNull()
        Else
            moRecord.FileFormatPublic = M2Common.Util.GetFileFormat(PublicPath)
        End If

        If M2Common.Util.Empty(BoardPath) Then
            moRecord.SetFileFormatBoardNull()
        Else
            moRecord.FileFormatBoard = M2Common.Util.GetFileFormat(BoardPath)
        End If

        If M2Common.Util.Empty(StaffPath) Then
            moRecord.SetFileFormatStaffNull()
        Else
            moRecord.FileFormatStaff = M2Common.Util.GetFileFormat(StaffPath)
        End If

        'if conditions met remove those columns
        If (BoardPath Is Nothing) OrElse (StaffPath Is Nothing) Then
            If BoardPath Is Nothing Then
                If Not moRecord.IsFileUpdatedBoardNull Then
                    moRecord.SetFileUpdatedBoardNull()
                End If
                If Not moRecord.IsFileDataBoardNull Then
                    moRecord.SetFileDataBoardNull()
                End If
            End If
            If StaffPath Is Nothing Then
                If Not moRecord.IsFileUpdatedStaffNull Then
                    moRecord.SetFileUpdatedStaffNull()
                End If
                If Not moRecord.IsFileDataStaffNull Then
                    moRecord.SetFileDataStaffNull()
                End If
            End If
        End If

        ' All baselines are reset so every supplied file is saved by the next SaveFileData.
        mdWorkPathModified = #1/2/0001#
        mdWorkPathPublicModified = #1/2/0001#
        mdWorkPathBoardModified = #1/2/0001#
        mdWorkPathStaffModified = #1/2/0001#

    End Sub

    Private ReadOnly Property HasWorkFilesChanged() As Boolean
        Get
            Return IsWorkFileModified OrElse IsWorkFilePublicModified OrElse IsWorkFileBoardModified OrElse IsWorkFileStaffModified
        End Get
    End Property

    ''' <summary>
    ''' The Nothing test short-circuits first, so this never starts the lazy load; when the field is
    ''' set, WorkPath simply returns it.
    ''' </summary>
    Private ReadOnly Property IsWorkFileModified() As Boolean
        Get
            Return Not msWorkPath Is Nothing AndAlso mdWorkPathModified < File.GetLastWriteTime(WorkPath)
        End Get
    End Property

    Private ReadOnly Property IsWorkFilePublicModified() As Boolean
        Get
            Return Not msWorkPathPublic Is Nothing AndAlso mdWorkPathPublicModified < File.GetLastWriteTime(WorkPathPublic)
        End Get
    End Property

    Private ReadOnly Property IsWorkFileBoardModified() As Boolean
        Get
            Return Not msWorkPathBoard Is Nothing AndAlso mdWorkPathBoardModified < File.GetLastWriteTime(WorkPathBoard)
        End Get
    End Property

    Private ReadOnly Property IsWorkFileStaffModified() As Boolean
        Get
            Return Not msWorkPathStaff Is Nothing AndAlso mdWorkPathStaffModified < File.GetLastWriteTime(WorkPathStaff)
        End Get
    End Property

    ''' <summary>
    ''' The incoming dataset is stripped before Merge, so dsMain keeps its own rows for this agenda.
    ''' </summary>
    Private Sub MergeWithoutWorkingData(ByVal ds As M2Common.DB)

        dsMain.Merge(RemoveWorkingData(ds))

    End Sub

    ''' <summary>
    ''' Removes this agenda's items, their snapshot usages and the agenda row itself from ds, copies
    ''' locally changed resolution lock values into the incoming rows, drops update requests dsMain
    ''' already holds, and undoes pending deletions. ds is changed in place and also returned.
    ''' </summary>
    Private Function RemoveWorkingData(ByVal ds As M2Common.DB) As M2Common.DB

        'remove any data contained in tables that contain working fields from the dataset
        Dim orecord As DB_1_0.AgendaRow

        ' Select returns an array, so rows can be removed while looping. A deleted row's current
        ' values cannot be read, so its ID comes from the Original version.
        For Each oRow As DB_1_0.AgendaItemRow In ds.AgendaItem.Select("AgendaID=" & moRecord.AgendaID)
            Dim lngAgendaItemId As Long

            If oRow.RowState = DataRowState.Deleted Then
                lngAgendaItemId = oRow("AgendaItemID", DataRowVersion.Original)
            Else
                lngAgendaItemId = oRow.AgendaItemID
            End If

            For Each oRow2 As DB_1_0.SnapshotUsageRow In ds.SnapshotUsage.Select("AgendaItemID=" & lngAgendaItemId)
                ds.SnapshotUsage.RemoveSnapshotUsageRow(oRow2)
            Next

            ds.AgendaItem.RemoveAgendaItemRow(oRow)

        Next

        orecord = ds.Agenda.FindByAgendaID(moRecord.AgendaID)
        If Not orecord Is Nothing Then ds.Agenda.RemoveAgendaRow(orecord)

        ' When a resolution's ClerkLocked differs between the Original and Current versions in
        ' dsMain, the incoming row takes the local lock date, user and meeting, so the merge does
        ' not replace them.
        For Each r As DB_1_0.ResolutionRow In ds.Resolution
            Dim ofinal As DB_1_0.ResolutionRow = Me.dsMain.Resolution.FindByResolutionID(r.ResolutionID)
            If ofinal IsNot Nothing AndAlso CDate(Util.Ne(ofinal("ClerkLocked", DataRowVersion.Original), #1/2/0001#)) <> CDate(Util.Ne(ofinal("ClerkLocked", DataRowVersion.Current), #1/2/0001#)) Then
                r("ClerkLocked") = ofinal("ClerkLocked")
                r("ClerkLockedUserID") = ofinal("ClerkLockedUserID")
                r("ClerkLockedMeetingID") = ofinal("ClerkLockedMeetingID")
            End If
        Next

        'if uploaded before, remove agenda update request so don't have to deal with it being sent in the future
        Try
            ' Matches are collected first and removed in a second loop, because the table cannot
            ' be changed while it is being enumerated; any failure is logged instead of thrown.
            Dim removeDeleted As New List(Of M2Common.DB_1_0.AgendaUpdateRequestRow)

            'get ones to check
            For Each r As AgendaUpdateRequestRow In ds.AgendaUpdateRequest
                Dim odel = dsMain.AgendaUpdateRequest.FindByAgendaUpdateRequestID(r.AgendaUpdateRequestID)
                If odel IsNot Nothing Then
                    removeDeleted.Add(r)
                End If
            Next

            'remove the found ones
            For Each r As M2Common.DB_1_0.AgendaUpdateRequestRow In removeDeleted
                ds.AgendaUpdateRequest.RemoveAgendaUpdateRequestRow(r)
            Next
        Catch ex As Exception
            'in case added but datatype not yet created in old schema
            M2Common.ExUtil.ExLog(ex, M2Common.MTErrorLevel.Error, True)
        End Try

        'kill all deleted rows, not sure what happens if not
        'as deleted can mess up latest timestamp
        For Each table As DataTable In ds.Tables
            ' RejectChanges on a Deleted row undoes the deletion and returns the row to its
            ' original values, so the merge receives no deletions. The Select array lets rows
            ' change state inside the loop.
            For Each oDeleteRow As DataRow In table.Select("", "", DataViewRowState.Deleted)
                oDeleteRow.RejectChanges()
            Next
        Next

        Return ds
    End Function

End Class
