' Builds a browsable HTML archive of meetings, resolutions, minutes, agendas, notices, hearings,
' communications and media for a chosen date range and meeting group, then copies that archive
' into another folder or burns it to CD. The build and the folder copy run on a worker thread
' started by the button handlers; the CD burn is started from the click handler and reports back
' through burner events. The steps share the path fields, the mfRunning flag and the progress
' percentage. Copy to folder first checks, through IsBuilt, that a build exists. Option Compare
' Text makes the = string tests here case-insensitive, including the path and button-caption
' checks.
Option Compare Text

Imports System.IO
Imports System.IO.Path
Imports System.Xml
Imports System.Web
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinGrid
Imports MinuteTraq.Screen
Imports System.Drawing
Imports System.Drawing.Image
Imports System.Security.Permissions
Imports MinuteTraq.PrintingModule
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Threading
Imports XPBurn
Imports M2Common
Imports MinuteTraq.Dashboard.WebSource.Common
Imports RecordType = XPBurn.RecordType

Partial Public Class frmArchiveCD
    Inherits GarnoDor.Controls.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents txtDateFrom As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents txtDateTo As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtArchiveCDTempPath As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents fbdBrowse As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents chkIncludeUnfinalizedMinustes As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents TabMain As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents chkEject As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cboDrives As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents cmdCDBack As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cboMeetingGroup As GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblMeetingGroup As GarnoDor.Controls.Label
#End Region 'End of Windows Designer generated code

    ''' <summary>
    ''' One logger for the whole form, named after the declaring type; RetrieveDataChunked uses it
    ''' to log each date window.
    ''' </summary>
    Private Shared logger As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' Dataset that Build fills with archive rows and cached lookup tables. The page and XML
    ''' writers then read from it.
    ''' </summary>
    Private DS As DB
    ''' <summary>
    ''' Burner object; its RecorderDrives list is indexed by the position of the selection in
    ''' cboDrives.
    ''' </summary>
    Private CD As XPBurnCD

    Private sBoardName As String
    Private sArchiveDirectory As String
    Private sCopyToFolderDirectory As String
    Private ResolutionsDir As String
    Private MinutesDir As String
    Private MeetingsDir As String
    Private AgendasDir As String
    Private LegalNoticesDir As String
    Private PublicHearingsDir As String
    Private CommunicationsDir As String
    Private MediaDir As String
    Private sXMLPath As String
    ''' <summary>
    ''' Drive position captured from cboDrives when the user confirms a burn, so BurnCD does not
    ''' read the combo again.
    ''' </summary>
    Private iSelectedCDDriveIndex As Integer

    ''' <summary>
    ''' True while a build, copy or burn is in progress; OnClosing refuses to close the form while
    ''' it stays set.
    ''' </summary>
    Private mfRunning As Boolean
    Private bSimulateCD As Boolean
    Private bEjectCD As Boolean
    Private bShowCD As Boolean
    Private bIsBuiltIndex As Boolean
    ''' <summary>
    ''' Running progress value that Build accumulates step by step and CopyToFolder recomputes per
    ''' file.
    ''' </summary>
    Private dStatusBarPercentage As Double
    Private dGeneratedTime As DateTime
    ''' <summary>
    ''' Worker thread for Build or CopyToFolder; each start replaces the previous reference.
    ''' </summary>
    Private oCopyThread As Threading.Thread

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        ' Defaults the range to the whole current calendar year.
        txtDateFrom.Value = New Date(Now.Year, 1, 1)
        txtDateTo.Value = New Date(Now.Year, 12, 31)
        Try
            cboMeetingGroup.BeginUpdate()
            cboMeetingGroup.Items.Clear()

            ' Lists only departments flagged as meeting groups, ordered by name, and keeps only
            ' those where the current user is a clerk, so the list can be empty.
            For Each dbRow As DB.DepartmentRow In Data.Cache.Department.Select("MeetingGroup=True", "DepartmentName")
                If M2Common.Main.Master.CurrentUser.IsClerk(dbRow.DepartmentID) Then
                    cboMeetingGroup.Items.Add(dbRow.DepartmentID, dbRow.DepartmentName)
                End If
            Next
        Finally
            ' EndUpdate sits in Finally so the combo resumes painting even if reading the cache
            ' throws.
            cboMeetingGroup.EndUpdate()
        End Try
        Try
            sBoardName = Data.AgencySettings.BoardName()
            txtArchiveCDTempPath.Text = Main.App.ArchiveCDDirectory

            ' Any failure while loading settings or paths is shown in a message box, but the form
            ' stays open.
            bShowCD = canCopyToCD()
            SetVariables()
            InitializeStatus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Building Archive")
        End Try
    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)
        ' The worker is stopped first; if the flag is still set afterwards, the close is cancelled
        ' rather than leaving a half-written archive.
        AbortThread()
        If mfRunning = True Then
            e.Cancel = True
        End If
    End Sub

    Private Sub cmdBuild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuild.Click
        ' Confirmation is asked only when the temp directory already exists and has entries; on
        ' Cancel the status is reset and no build starts.
        If Directory.Exists(txtArchiveCDTempPath.Text) AndAlso _
                Directory.GetFileSystemEntries(txtArchiveCDTempPath.Text).Length > 0 AndAlso _
                MsgBox("All files and folders in the following directory will be deleted:" + ControlChars.NewLine + ControlChars.NewLine + txtArchiveCDTempPath.Text, MsgBoxStyle.OkCancel Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.Exclamation, "Confirm Deletion") = MsgBoxResult.Cancel Then
            InitializeStatus()
            Return
        End If

        ' Build runs off the UI thread so that the long retrieval and page generation do not
        ' freeze the form.
        oCopyThread = New Threading.Thread(AddressOf Build)
        oCopyThread.Start()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        AbortThread()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdCopyToFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopyToFolder.Click
        ' The result is stored in the field as well as tested here; copying is refused until a
        ' build has produced the expected files.
        bIsBuiltIndex = IsBuilt()
        If bIsBuiltIndex = False Then
            MsgBox("The directory does not have all the necessary files." + ControlChars.NewLine + "Please use the build function and then try this again.", MsgBoxStyle.Exclamation, "Missing Files")
            RefreshControls(True)
            Return
        End If
        If fbdBrowse.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
            Return
        End If
        ' CD drives are rejected because burning has its own path through the Copy to CD tab.
        If Util.GetDriveType(fbdBrowse.SelectedPath) = IO.DriveType.CDRom Then
            MsgBox("You can not choose a folder on a CD-ROM drive." + ControlChars.NewLine + "Please use the Copy to CD function instead.", MsgBoxStyle.Exclamation, "Invalid Drive")
            Return
        End If
        ' Makes sure the stored destination ends in a separator; CopyToFolder trims it again
        ' before mapping paths.
        If fbdBrowse.SelectedPath.EndsWith("/") Or fbdBrowse.SelectedPath.EndsWith("\") Then
            sCopyToFolderDirectory = fbdBrowse.SelectedPath
        Else
            sCopyToFolderDirectory = fbdBrowse.SelectedPath & IO.Path.DirectorySeparatorChar
        End If
        ' Compares the temp path with the raw selected path; Option Compare Text makes this ignore
        ' case.
        If txtArchiveCDTempPath.Text = fbdBrowse.SelectedPath Then
            MsgBox("You can not copy to " & fbdBrowse.SelectedPath & " from the same path, " & txtArchiveCDTempPath.Text & ".", MsgBoxStyle.Exclamation, "Archive CD")
            Return
        End If
        ' The warning matters because CopyToFolder deletes the whole destination directory,
        ' recursively, before copying.
        If MsgBox("The files in the folder, " & fbdBrowse.SelectedPath & " will be deleted." + ControlChars.NewLine & "Do you want to continue?", MsgBoxStyle.OkCancel Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.Question, "Archive CD") = MsgBoxResult.Cancel Then
            InitializeStatus()
            Return
        End If

        oCopyThread = New Threading.Thread(AddressOf CopyToFolder)
        oCopyThread.Start()
    End Sub

    Private Sub cmdCopyToCD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopyToCD.Click
        cmdCDBack.Text = "Back"
        ' Only switches to the burn tab; the burn itself starts from cmdCDBurn on that tab.
        TabMain.SelectedTab = TabMain.Tabs("CopyToCD")
    End Sub

    ''' <summary>
    ''' The label serves as a folder picker; a new choice is saved to the user options and the path
    ''' fields are rebuilt from it.
    ''' </summary>
    Private Sub txtArchiveCDTempPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtArchiveCDTempPath.Click
        fbdBrowse.SelectedPath = txtArchiveCDTempPath.Text
        If fbdBrowse.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel Then
            txtArchiveCDTempPath.Text = fbdBrowse.SelectedPath
            Main.App.ArchiveCDDirectory = txtArchiveCDTempPath.Text
            Main.App.SaveUserOptions()
            SetVariables()
            RefreshControls(True)
        End If
    End Sub

    Private Sub TabMain_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles TabMain.SelectedTabChanged
        ' Each tab switch resets the status display.
        InitializeStatus()
    End Sub

    Private Sub lnkViewArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkViewArchive.Click
        ' Any failure to open the page is silently ignored; Index.html is opened with the shell's
        ' default handler.
        On Error Resume Next
        System.Diagnostics.Process.Start(sArchiveDirectory & "Index.html")
    End Sub

    Private Sub cmdCDNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCDBurn.Click
        ' Keeps prompting until the drive check passes or the user picks anything other than
        ' Retry.
        Do While CheckDriveInfo() = False
            If MsgBox("Please Insert Blank CD.", MsgBoxStyle.RetryCancel Or MsgBoxStyle.Exclamation, "Archive CD") <> MsgBoxResult.Retry Then
                Return
            End If
        Loop

        ' The drive index, simulate flag and eject choice are all captured before BurnCD reads
        ' them; simulate is forced off, so the disc is really written.
        iSelectedCDDriveIndex = cboDrives.SelectedIndex
        bSimulateCD = False
        bEjectCD = chkEject.Checked

        BurnCD()
    End Sub

    Private Sub cmdCDBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCDBack.Click
        AbortThread()
        ' The button caption doubles as state: BurnCD sets it to "Cancel" while burning, and
        ' "Back" otherwise returns to the Build tab.
        If cmdCDBack.Text = "Cancel" Then
            cmdCDBack.Text = "Back"
            InitializeStatus()
        Else
            TabMain.SelectedTab = TabMain.Tabs("Build")
        End If
    End Sub

    Private Sub cboDrives_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDrives.ValueChanged
        Try
            ' Points the burner at the recorder at the same position as the selection; on failure
            ' the form drops back to the Build tab with running cleared.
            CD.BurnerDrive = CType(CD.RecorderDrives.Item(cboDrives.SelectedIndex), String)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Archive CD Error")
            AbortThread()
            mfRunning = False
            cmdCDBack.Text = "Back"
            TabMain.SelectedTab = TabMain.Tabs("Build")
        End Try
    End Sub


    Private Sub Build()
        SetUpdateStatus(0, "")
        dStatusBarPercentage = 0
        ' The data timeout is raised to the maximum for the long archive queries; the Finally
        ' block puts the saved value back.
        Dim previousTimeout As Integer = Data.Timeout
        Data.Timeout = Integer.MaxValue

        ' The input checks sit before the Try block, so failing them ends the worker without
        ' touching the running flag or the controls.
        If IsNothing(txtDateFrom.Value) OrElse IsNothing(txtDateTo.Value) Then
            MsgBox("Please enter both From and To dates to proceed.", MsgBoxStyle.Information, "Required Fields")
            Return
        End If

        If ValidateAll(True) = False Then
            Return
        End If

        ' A positive template id is required; zero or a negative value means no archive index
        ' template has been chosen.
        If M2Common.Main.Master.AgencySettings.MinutesArchiveIndexTemplate <= 0 Then
            MsgBox("The agency setting Minutes > Minutes Archive Template must be chosen to build an archive.", MsgBoxStyle.Critical, "Warning: Missing Setting Value")
            Return
        End If

        Try
            ' Set for the duration of the build and cleared again in Finally.
            Data.IgnoreFileDownloadIssues = True
            mfRunning = True
            RefreshControls(False)
            SetVariables()
            SetUpdateStatus(-1, "Retrieving Data ...")
            dGeneratedTime = Now
            ' Rows come back in date windows merged into one dataset; see RetrieveDataChunked.
            DS = RetrieveDataChunked()

            Dim binID As Integer

            Data.ContentFileGet(binID)
            ' The cached lookup tables are merged into DS next to the archive rows, so everything
            ' the writers read comes from this one dataset.
            DS.Merge(Data.Cache.MeetingType)
            DS.Merge(Data.Cache.MeetingLocation)
            DS.Merge(Data.Cache.MeetingStatus)
            DS.Merge(Data.Cache.ResolutionCategory)
            DS.Merge(Data.Cache.FunctionalCategory)
            DS.Merge(Data.Cache.Project)
            DS.Merge(Data.Cache.ResolutionStatus)
            DS.Merge(Data.Cache.UserAccount)
            DS.Merge(Data.Cache.MinutesStatus)
            DS.Merge(Data.Cache.LegalNoticeStatus)
            DS.Merge(Data.Cache.PublicHearingStatus)
            DS.Merge(Data.Cache.CommunicationStatus)
            DS.Merge(Data.Cache.CommunicationType)
            DS.Merge(Data.Cache.VoteResult)
            DS.Merge(Data.Cache.Vote)
            DS.Merge(Data.Cache.AttendanceStatus)
            DS.Merge(Data.Cache.BudgetSource)
            DS.Merge(Data.Cache.LegiFileType)
            DS.Merge(Data.Cache.AttachmentType)
            DS.Merge(Data.Cache.MinutesItem)
            Data.TemplateGet(M2Common.Main.Master.AgencySettings.MinutesArchiveIndexTemplate, Nothing)

            CopyDocuments((60))
            CopyLogo(5)

            ' The remaining share is whatever CopyDocuments and CopyLogo left. For example, if
            ' they brought the bar to 65, the remainder of 35 is split into 18 steps of about 1.94
            ' each.
            Dim dStatusRemaining As Double = 100 - dStatusBarPercentage
            ' Must equal the number of increments below: seventeen index pages plus the XML step
            ' make 18, so the final increment lands exactly on 100.
            Dim iQueryCnt As Integer = 18

            dStatusBarPercentage += dStatusRemaining / iQueryCnt
            SetUpdateStatus(dStatusBarPercentage, "Making Index.Html")
            BuilingDefaultHtml("Index.html", sArchiveDirectory)

            dStatusBarPercentage += dStatusRemaining / iQueryCnt
            SetUpdateStatus(dStatusBarPercentage, "Making Style.css and Autorun.inf")
            BuilingStyleSheet("Styles.css", sArchiveDirectory)
            BuildingAutoRun(sArchiveDirectory)

            ' Detail pages are written under this status without advancing the percentage.
            SetUpdateStatus(dStatusBarPercentage, "Making Detail Pages")
            BuildingAllByEachMeeting(sArchiveDirectory & MeetingsDir)
            BuildingDetailResolutionHtml(sArchiveDirectory & ResolutionsDir)
            BuildingDetailPublicHearingHtml(sArchiveDirectory & PublicHearingsDir)

            dStatusBarPercentage += dStatusRemaining / iQueryCnt
            SetUpdateStatus(dStatusBarPercentage, "ResolutionsByMeeting.html")
            BuilingIndexHtml("Meetings.html", sArchiveDirectory & MeetingsDir)

            dStatusBarPercentage += dStatusRemaining / iQueryCnt
            SetUpdateStatus(dStatusBarPercentage, "ResolutionsByMeeting.html")
            BuilingIndexHtml("ResolutionsByMeeting.html", sArchiveDirectory & ResolutionsDir)

            dStatusBarPercentage += dStatusRemaining / iQueryCnt
            SetUpdateStatus(dStatusBarPercentage, "MinutesByMeeting.html")
            BuilingIndexHtml("MinutesByMeeting.html", sArchiveDirectory & MinutesDir)

            dStatusBarPercentage += dStatusRemaining / iQueryCnt
            SetUpdateStatus(dStatusBarPercentage, "AgendasByMeeting.html")
            BuilingIndexHtml("AgendasByMeeting.html", sArchiveDirectory & AgendasDir)

            dStatusBarPercentage += dStatusRemaining / iQueryCnt
            SetUpdateStatus(dStatusBarPercentage, "LegalNoticesByMeeting.html")
            BuilingIndexHtml("LegalNoticesByMeeting.html", sArchiveDirectory & LegalNoticesDir)

            dStatusBarPercentage += dStatusRemaining / iQueryCnt
            SetUpdateStatus(dStatusBarPercentage, "PublicHearingsByMeeting.html")
            BuilingIndexHtml("PublicHearingsByMeeting.html", sArchiveDirectory & PublicHearingsDir)

            dStatusBarPercentage += dStatusRemaining / iQueryCnt
            SetUpdateStatus(dStatusBarPercentage, "CommunicationsByMeeting.html")
            BuilingIndexHtml("CommunicationsByMeeting.html", sArchiveDirectory & CommunicationsDir)

            dStatusBarPercentage += dStatusRemaining / iQueryCnt
            SetUpdateStatus(dStatusBarPercentage, "ResolutionsByNumber.html")
            BuilingIndexHtml("ResolutionsByNumber.html", sArchiveDirectory & ResolutionsDir)

            dStatusBarPercentage += dStatusRemaining / iQueryCnt
            SetUpdateStatus(dStatusBarPercentage, "ResolutionsBySponsor.html")
            BuilingIndexHtml("ResolutionsBySponsor.html", sArchiveDirectory & ResolutionsDir)

            dStatusBarPercentage += dStatusRemaining / iQueryCnt
            SetUpdateStatus(dStatusBarPercentage, "ResolutionsByCategory.html")
            BuilingIndexHtml("ResolutionsByCategory.html", sArchiveDirectory & ResolutionsDir)

            dStatusBarPercentage += dStatusRemaining / iQueryCnt
            SetUpdateStatus(dStatusBarPercentage, "ResolutionsByFunctionalCategory.html")
            BuilingIndexHtml("ResolutionsByFunctionalCategory.html", sArchiveDirectory & ResolutionsDir)

            dStatusBarPercentage += dStatusRemaining / iQueryCnt
            SetUpdateStatus(dStatusBarPercentage, "ResolutionsByProject.html")
            BuilingIndexHtml("ResolutionsByProject.html", sArchiveDirectory & ResolutionsDir)

            dStatusBarPercentage += dStatusRemaining / iQueryCnt
            SetUpdateStatus(dStatusBarPercentage, "ResolutionsByName.html")
            BuilingIndexHtml("ResolutionsByName.html", sArchiveDirectory & ResolutionsDir)

            dStatusBarPercentage += dStatusRemaining / iQueryCnt
            SetUpdateStatus(dStatusBarPercentage, "ResolutionsByTitle.html")
            BuilingIndexHtml("ResolutionsByTitle.html", sArchiveDirectory & ResolutionsDir)

            dStatusBarPercentage += dStatusRemaining / iQueryCnt
            SetUpdateStatus(dStatusBarPercentage, "VideoByMeetings.html")
            BuilingIndexHtml("VideoByMeetings.html", sArchiveDirectory & MediaDir)

            ' Media rows without a data file are skipped. Each of the others gets its own
            ' subdirectory named by MediaID, holding the main, screen, title, index and detail
            ' pages plus per-media resolution and hearing pages.
            For Each drMedia As DB.MediaRow In DS.Media.Rows
                If GetDataFileFromMediaRow(drMedia) IsNot Nothing Then
                    If Not Directory.Exists(sArchiveDirectory & MediaDir & drMedia.MediaID) Then
                        Directory.CreateDirectory(sArchiveDirectory & MediaDir & drMedia.MediaID)
                    End If

                    SetUpdateStatus(dStatusBarPercentage, "Creating Webcast.Html")
                    BuildingMainVideoHtml("VideoMain-" & drMedia.MediaID & ".html", sArchiveDirectory & MediaDir & drMedia.MediaID & "/")

                    AddVideoScreen("VideoScreen-" & drMedia.MediaID & ".html", sArchiveDirectory & MediaDir & drMedia.MediaID & "/", drMedia)

                    AddVideoTitle("VideoTitle-" & drMedia.MediaID & ".html", sArchiveDirectory & MediaDir & drMedia.MediaID & "/")

                    AddVideoIndexingHtml("VideoIndex-" & drMedia.MediaID & ".html", sArchiveDirectory & MediaDir & drMedia.MediaID & "/", drMedia)

                    AddVideoMeetingDetailHtml("VideoDetail-" & drMedia.MediaID & ".html", sArchiveDirectory & MediaDir & drMedia.MediaID & "/", drMedia)

                    BuildingDetailResolutionPerMediaHtml(drMedia, sArchiveDirectory & MediaDir & drMedia.MediaID & "/")
                    BuildingDetailPublicHearingPerMediaHtml(drMedia, sArchiveDirectory & MediaDir & drMedia.MediaID & "/")
                End If
            Next drMedia

            dStatusBarPercentage += dStatusRemaining / iQueryCnt
            SetUpdateStatus(dStatusBarPercentage, "XML File")
            ' The XML file is the last step and brings the bar to 100.
            XMLwrite("archive.xml", sArchiveDirectory & sXMLPath)

            ' -1 is passed for steps that have no measurable fraction, as during data retrieval.
            SetUpdateStatus(-1, "Build Completed.")
            mfRunning = False
            MsgBox("The build is complete.", MsgBoxStyle.Information, "Build Complete")
            RefreshControls(False)

        Catch ex As Threading.ThreadAbortException
            InitializeStatus()
            MsgBox("Building Archive Aborted", MsgBoxStyle.Exclamation, "Building Archive Aborted")

        Catch ex As Exception
            InitializeStatus()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Building Archive")

        Finally
            ' Restores the caller's timeout and download setting whether the build succeeded,
            ' failed or was aborted.
            Data.Timeout = previousTimeout
            Data.IgnoreFileDownloadIssues = False
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the archive in windows of four months rather than in one query. Each window's result
    ''' is merged into one dataset.
    ''' </summary>
    Private Function RetrieveDataChunked() As DB

        ' Window length in months. A twelve-month range becomes three calls: months 0 to 4, 4 to
        ' 8, and 8 to the end date.
        Const intervalMonths As Integer = 4

        Dim archiveData As New DB
        Dim nextStartDate As Date = txtDateFrom.ValueDateTime
        ' The first window end is the start plus four months, clipped to the To date by comparing
        ' ticks.
        Dim nextEndDate As New Date(Math.Min(nextStartDate.AddMonths(intervalMonths).Ticks, txtDateTo.ValueDateTime.Ticks))

        logger.InfoFormat("Start Date: " & nextStartDate & ", End date: " & nextEndDate)

        ' Ends once a window start passes the To date. If From is after To, no query runs and an
        ' empty dataset is returned.
        While nextStartDate <= txtDateTo.ValueDateTime

            logger.InfoFormat("Inside While loop: Start Date: " & nextStartDate & ", txtDateTo.ValueDateTime: " & txtDateTo.ValueDateTime)

            Dim statuesMessage As String = String.Format("Retrieving Data ... {0} - {1}", nextStartDate.ToString("d"), nextEndDate.ToString("d"))
            SetUpdateStatus(-1, statuesMessage)

            ' Each call uses the unfinalized-minutes option and the selected meeting group. A
            ' boundary date is the end of one window and the start of the next, so it is passed to
            ' two consecutive queries.
            archiveData.Merge(Data.MinutesArchive(nextStartDate, nextEndDate, chkIncludeUnfinalizedMinustes.Checked, cboMeetingGroup.SelectedValueLong))

            nextStartDate = nextStartDate.AddMonths(intervalMonths)
            ' The next end is again clipped to To, so the last window never runs past the range.
            nextEndDate = New Date(Math.Min(nextStartDate.AddMonths(intervalMonths).Ticks, txtDateTo.ValueDateTime.Ticks))
        End While
        Return archiveData
    End Function

    Private Sub CopyToFolder()
        Try
            SetUpdateStatus(0, "")
            dStatusBarPercentage = 0
            mfRunning = True
            RefreshControls(True)
            ' The whole destination tree is removed first, so the copy starts from an empty folder
            ' and File.Copy below never meets an existing file.
            If System.IO.Directory.Exists(sCopyToFolderDirectory) Then
                System.IO.Directory.Delete(sCopyToFolderDirectory, True)
            End If
            If System.IO.Directory.Exists(sArchiveDirectory) Then
                Dim dirArchive As New System.IO.DirectoryInfo(sArchiveDirectory)

                ' Lists every file under the archive, recursively, so the progress can be worked
                ' out as files copied over total.
                Dim aryFI As System.IO.FileInfo() = dirArchive.GetFiles("*", IO.SearchOption.AllDirectories)
                Dim sLastDirectory As String = ""
                Dim iFilesCopied As Integer = 0

                For Each fi As System.IO.FileInfo In aryFI
                    iFilesCopied += 1

                    ' Uses floating-point division: with 200 files, the tenth file gives 5.0 and
                    ' the eleventh gives 5.5.
                    dStatusBarPercentage = iFilesCopied / aryFI.Length * 100
                    ' Maps each source folder to the destination by swapping the archive root for
                    ' the destination root, with trailing separators trimmed from both so they
                    ' line up.
                    sLastDirectory = fi.Directory.FullName.Replace(sArchiveDirectory.TrimEnd("/"c).TrimEnd("\"c), sCopyToFolderDirectory.TrimEnd("/"c).TrimEnd("\"c))
                    If Not System.IO.Directory.Exists(sLastDirectory) Then
                        System.IO.Directory.CreateDirectory(sLastDirectory)
                    End If
                    System.IO.File.Copy(fi.FullName, System.IO.Path.Combine(sLastDirectory, fi.Name))

                    ' The status is refreshed only when the percentage is an exact multiple of 5.
                    ' With 200 files that happens on every tenth file; the 5.5 of the eleventh
                    ' file is skipped.
                    If dStatusBarPercentage Mod 5 = 0 Then
                        SetUpdateStatus(dStatusBarPercentage, "Copying " & fi.FullName)
                    End If
                Next
                SetUpdateStatus(100, "Copying Complete.")
            Else
                ' A missing archive directory ends the copy with a message and nothing copied.
                MsgBox(sArchiveDirectory & " Not Found", MsgBoxStyle.Exclamation, "Error While Copying")
                Return
            End If
            SetUpdateStatus(-1, "Copy to Folder Completed.")
            mfRunning = False
            RefreshControls(False)

        Catch ex As Threading.ThreadAbortException
            InitializeStatus()
            MsgBox("Copying To Folder Aborted", MsgBoxStyle.Exclamation, "Copying To Folder Aborted")

        Catch ex As Exception
            InitializeStatus()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error While Copying")
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread, started straight from the click handler. Progress and completion
    ''' arrive through the burner events attached below.
    ''' </summary>
    Private Sub BurnCD()
        Try
            SetUpdateStatus(0, "")
            mfRunning = True
            RefreshControls(True)
            ' The caption change lets cmdCDBack_Click treat the next press as a cancel.
            cmdCDBack.Text = "Cancel"

            ' Selects the recorder from the index captured at confirmation, then queues the
            ' archive files before recording starts.
            CD.BurnerDrive = CType(CD.RecorderDrives.Item(iSelectedCDDriveIndex), String)
            AddingArchiveFilesToCD()

            ' The handlers are attached on every call to BurnCD.
            AddHandler CD.PreparingBurn, AddressOf Preparingburn
            AddHandler CD.AddProgress, AddressOf AddProgress
            AddHandler CD.BlockProgress, AddressOf BlockProgress
            AddHandler CD.ClosingDisc, AddressOf ClosingDisc
            AddHandler CD.BurnComplete, AddressOf BurnComplete
            CD.ActiveFormat = RecordType.CDROM
            ' Writes a CD-ROM format disc, with simulation and eject taken from the values
            ' captured in cmdCDNext_Click.
            CD.RecordDisc(bSimulateCD, bEjectCD)

        Catch ex As Exception
            ' A failure stops any worker, resets the status and restores the "Back" caption.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error While Copying to CD")
            AbortThread()
            InitializeStatus()
            cmdCDBack.Text = "Back"
        End Try
    End Sub
End Class
