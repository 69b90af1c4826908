' Handles the voter form's sign-in, server discovery, shared file and agenda display, video
' playback and per-item sticky notes. Server discovery runs a scan on the thread pool and marshals
' the result back to fill the server combo, and the chosen server's cached names fill the user
' list. The Connect button starts moClient, and RefreshLoginPage then follows the client's state
' until authentication switches the form to the agenda. File-transfer refreshes drive the progress
' bars and open agenda PDFs once they are local. Sticky-note edits are tracked through
' txtNotes.Tag and mfCommentsNeedSave, and notes written while offline are queued in
' mUnsentStickyNotes until HandleAuthenticate flushes them.
Option Compare Text
Option Strict Off
Option Explicit On

Imports M2Common.Bootstrapper

Imports Infragistics.Shared
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl

Imports EBoardroom
Imports EBoardroom.Logic
Imports EBoardroom.Messages

Imports System.Drawing.Imaging
Imports Windows7.Multitouch


Imports System.Threading

Partial Public Class frmEBVoter
    Inherits Form
    Implements IDiagnosticScriptHandler

    Private Sub lnkFileListRefresh_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFileListRefresh.LinkClicked
        moClient.RequestFileList()
    End Sub

    ''' <summary>
    ''' Opens the requested file once the client reports it ready, then updates the progress bars
    ''' and the status column. Portrait resources also refresh the speaker queue. The one-argument
    ''' OpenFile passes wasManualSelection False, so only agenda or minutes types are actually
    ''' displayed.
    ''' </summary>
    Public Sub RefreshFileTransfer(ByVal oMessage As Global.EBoardroom.Messages.MessageWrapper)
        If msRequestedFile IsNot Nothing AndAlso moClient.IsFileResourceReady(msRequestedFile) Then
            Dim resource As Global.EBoardroom.Logic.EBFileResource = moClient.GetFileResource(msRequestedFile)

            If resource IsNot Nothing AndAlso resource.IsLocal AndAlso resource.ResourcePath.StartsWith("UserPortrait_") Then
                RefreshSpeakerQueue()
            End If

            If resource IsNot Nothing AndAlso resource.IsLocal Then
                OpenFile(resource.LocalPath)
            End If
        End If
        ' Only the first active transfer drives pbFile, so with several downloads the bar shows
        ' just one of them.
        If moClient.FileTransfers.Length > 0 Then
            Dim ft As Messages.FileTransfer = moClient.FileTransfers(0)
            pbFile.Maximum = ft.FinalSize
            pbFile.Value = ft.Received
            If Not pbFile.Visible Then pbFile.Visible = True
        Else
            pbFile.Visible = False
        End If

        ' While an agenda PDF is still downloading, the viewer is hidden behind pbAgenda. OpenFile
        ' makes the viewer visible again once the file is local.
        If msRequestedFile IsNot Nothing AndAlso msRequestedFile.StartsWith("Agenda\") Then
            Dim agendaProgress As Global.EBoardroom.Messages.FileTransfer = moClient.GetFileTransfer(msRequestedFile)
            If agendaProgress IsNot Nothing Then
                pbAgenda.Maximum = agendaProgress.FinalSize
                pbAgenda.Value = agendaProgress.Received
                If Not pbAgenda.Visible Then pbAgenda.Visible = True
                If PDFAgendaAsControl.Visible Then PDFAgendaAsControl.Visible = False

            Else
                pbAgenda.Visible = False
            End If
        End If

        ' Items are looked up by ResourcePath, which is the key RefreshFileList gives each list
        ' item, so every transfer needs a matching row.
        For Each Entry As Messages.FileTransfer In moClient.FileTransfers
            lstFileResources.Items(Entry.ResourcePath).SubItems("Status").Value = moClient.FileResourceStatus(Entry.ResourcePath)
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the list from moClient.FileResources, keying each item by its ResourcePath.
    ''' RefreshFileTransfer later finds rows by that key.
    ''' </summary>
    Public Sub RefreshFileList()
        Try
            lstFileResources.BeginUpdate()
            lstFileResources.Items.Clear()
            For Each File As EBFileResource In moClient.FileResources
                Dim oItem As New Infragistics.Win.UltraWinListView.UltraListViewItem(File.ResourcePath)
                oItem.Value = File.Description
                lstFileResources.Items.Add(oItem)

                oItem.SubItems("Modified").Value = File.Modified
                oItem.SubItems("Status").Value = moClient.FileResourceStatus(File.ResourcePath)
            Next
        Catch ex As Exception
            Call M2Common.ExUtil.ExLog(ex)
        Finally
            ' EndUpdate sits in Finally so the list resumes painting even when building a row
            ' throws.
            lstFileResources.EndUpdate()
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick a local PDF. Passing wasManualSelection True skips the agenda-type check,
    ''' so any chosen PDF loads. A cancelled dialog ends at the empty-path check.
    ''' </summary>
    Public Overloads Sub OpenFile()
        Dim sFile As String
        sFile = MTCUtil.StandardUtil.BrowseFile("Open Local Agenda PDF", "PDF Documents (*.pdf)|*.pdf", _
            My.Computer.FileSystem.SpecialDirectories.MyDocuments, 1)
        OpenFile(sFile, pgeFiles.Tab.Selected, True)
    End Sub

    Public Overloads Sub OpenFile(sPath As String)
        OpenFile(sPath, pgeFiles.Tab.Selected, False)
    End Sub

    ''' <param name="ChangeView">True if the program should switch the display to the given item.  It should be False if the calling stack represents a cascade of system-originating events.</param>
    Public Overloads Sub OpenFile(sPath As String, ByVal ChangeView As Boolean, Optional ByVal wasManualSelection As Boolean = False)
        Try
            Dim sType As String = EBStandardFiles.PathToStandardFile(sPath)
            If wasManualSelection OrElse EBStandardFiles.IsAgendaMinutesType(sType) Then
                If M2Common.Util.Empty(sPath) Then Return
                If Not IO.File.Exists(sPath) Then Return
                PDFAgenda.OpenFile(sPath)
                PDFAgendaAsControl.Visible = True
                PDFAlignCurrentPage(True)
                If ChangeView Then SetDisplayMode(DisplayMode.Agenda)
            ElseIf sType.StartsWith("UserPortrait_") Then
                ' (bitmaps are displayed in the grid and don't load dynamically)
            End If
        Catch ex As Exception
            Call M2Common.ExUtil.ExLog(ex)
        End Try
    End Sub

    Private Sub pgeAgenda_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pgeAgenda.SizeChanged
        ResizeAgendaViewer()
    End Sub

    ''' <summary>
    ''' Places the viewer 4 pixels beyond every edge of pgeAgenda and makes it 8 pixels larger. Its
    ''' outer 4-pixel band on each side is therefore clipped by the page.
    ''' </summary>
    Private Sub ResizeAgendaViewer()
        If PDFAgenda Is Nothing Then Return
        PDFAgendaAsControl.Location = New System.Drawing.Point(-4, -4)
        PDFAgendaAsControl.Size = New System.Drawing.Size(pgeAgenda.Width + 8, pgeAgenda.Height + 8)
    End Sub

    ''' <summary>
    ''' On Error Resume Next lets a failure for one agenda view leave the remaining toolbar tools
    ''' still updated.
    ''' </summary>
    Private Sub RefreshToolbarAgendaViews()
        On Error Resume Next
        RefreshToolbarAgendaView("AgendaPublic", "Agenda\Public.pdf")
        RefreshToolbarAgendaView("AgendaFull", "Agenda\Full.pdf")
        RefreshToolbarAgendaView("AgendaBoard", "Agenda\Board.pdf")
        RefreshToolbarAgendaView("AgendaStaff", "Agenda\Staff.pdf")
    End Sub

    ''' <summary>
    ''' The tool is enabled only when the resource exists and the current credentials pass its
    ''' permission check. A missing resource disables it.
    ''' </summary>
    Private Sub RefreshToolbarAgendaView(key As String, resourcePath As String)
        Dim oFile As EBFileResource = moClient.GetFileResource(resourcePath)
        Dim enable As Boolean
        If oFile Is Nothing Then
            enable = False
        Else
            enable = oFile.CheckPermission(moClient.Credentials, False)
        End If
        MTCUtil.InfragisticsUtil.ToolbarUpdate(tbMain, key, enable)
    End Sub

    ''' <summary>
    ''' Derives the agenda-relative path from the open file. For example,
    ''' "C:\Cache\Agenda\Board.pdf" finds "\Agenda\", keeps "Agenda\Board.pdf", cuts at the first
    ''' dot and re-appends ".pdf". Nothing is returned when no file is open or the path has no
    ''' Agenda folder.
    ''' </summary>
    Public ReadOnly Property AgendaView() As String
        Get
            If PDFAgenda Is Nothing OrElse M2Common.Util.Empty(PDFAgenda.FilePath) Then Return Nothing
            Dim i As Integer = PDFAgenda.FilePath.IndexOf("\Agenda\", StringComparison.OrdinalIgnoreCase)
            If i < 0 Then Return Nothing
            Dim sFile As String = PDFAgenda.FilePath.Substring(i + 1)
            sFile = sFile.Substring(0, sFile.IndexOf(".")) & ".pdf"
            Return sFile
        End Get
    End Property

    ''' <summary>
    ''' Maps each known agenda path to a numeric AgendaMinutesType value. Option Compare Text makes
    ''' the Select Case ignore case. Nothing or any unknown path gets the same value as Full.pdf.
    ''' </summary>
    Public ReadOnly Property AgendaVersion() As M2Common.AgendaMinutesType
        Get
            Select Case AgendaView
                Case "Agenda\Public.pdf" : Return 0
                Case "Agenda\Full.pdf" : Return 1
                Case "Agenda\Board.pdf" : Return 3
                Case "Agenda\Staff.pdf" : Return 2
                Case Else : Return 1
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Runs only when no agenda is loaded. It walks EBStandardFiles.MostDesirableAgenda in order,
    ''' requests the first one the user may open, and stops there.
    ''' </summary>
    Private Sub LoadMostDesirableAgenda()
        If PDFAgenda Is Nothing OrElse M2Common.Util.Empty(PDFAgenda.FilePath) Then
            For Each Path As String In EBStandardFiles.MostDesirableAgenda
                Dim File As EBFileResource = moClient.GetFileResource(Path)
                If File IsNot Nothing AndAlso File.CheckPermission(moClient.Credentials, False) Then
                    Me.RequestFile(File.ResourcePath)
                    ' The check-tool key is the path with backslashes and ".pdf" removed, so
                    ' "Agenda\Board.pdf" becomes "AgendaBoard", matching the keys used in
                    ' RefreshToolbarAgendaViews.
                    MTCUtil.InfragisticsUtil.SetCheckTool _
                        (tbMain, File.ResourcePath.Replace("\", String.Empty).Replace(".pdf", String.Empty), True)
                    Exit Sub
                End If
            Next
        End If
    End Sub

    Private Sub RefreshWeb()
    End Sub

    ''' <summary>
    ''' Accepts either a bare login or a display form with the login in trailing parentheses, for
    ''' example "Board Member (member1)" yields "member1".
    ''' </summary>
    Public ReadOnly Property LoginName As String
        Get
            Dim Login As String = cboUserName.Text
            If Login.Contains("(") And Login.EndsWith(")") Then
                Login = Login.Substring(Login.IndexOf("(") + 1).TrimEnd(")"c)
            End If
            Return Login
        End Get
    End Property

    ''' <summary>
    ''' Acts only after the server has validated the credentials. It opens the data connection if
    ''' needed, remembers the agency, starts diagnostics, and flushes sticky notes queued while
    ''' offline.
    ''' </summary>
    Private Sub HandleAuthenticate()
        If moClient.Credentials.IsValidUser Then
            If Not Main.Data.Connected Then
                Main.Data.ConnectSetup( _
                    False, _
                    moClient.Credentials.AgencyServer, moClient.Credentials.AgencyName, 120000, _
                    M2Common.UserType.Digital_Board_Member, _
                    LoginName, txtPassword.Text)
            End If
            LastConnectedAgencyName = moClient.Credentials.AgencyName
            LastConnectedAgencyServer = moClient.Credentials.AgencyServer
            EBDiagnostic.Initialize(LoginName)
            SendUnsentStickyNotes()
            Me.Text = Main.EboardroomProductName & " (" & LoginName & ")"
        End If
    End Sub

    ''' <summary>
    ''' The same button means Cancel while the client is running. It is disabled during the call so
    ''' a second click cannot re-enter, and re-enabled in Finally. Start failures are shown in
    ''' lblLoginError instead of propagating.
    ''' </summary>
    Public Sub cmdLogin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLogin.Click
        Try
            cmdLogin.Enabled = False

            If cmdLogin.Text = "Cancel" Then
                moClient.Stop()
            Else
                lblLoginError.Text = String.Empty
                moClient.Start(cboServer.Value.ToString(), LoginName, txtPassword.Text)
            End If
            RefreshLoginPage()
        Catch ex As Exception
            lblLoginError.Text = ex.Message
        Finally
            cmdLogin.Enabled = True
        End Try

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub pnlLogin_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlLogin.Resize
        ' Integer division keeps the centred panel on whole-pixel coordinates.
        pnlLoginCenter.Location = New System.Drawing.Point((pnlLogin.Width - pnlLoginCenter.Width) \ 2, (pnlLogin.Height - pnlLoginCenter.Height) \ 2)
    End Sub

    Private Sub SignOut()
        ' The confirmation appears only while an annotation save is in progress, and answering No
        ' leaves the session untouched.
        If Not mAnnotationSaveInProgress OrElse MsgBox("e-Boardroom has not finished saving your annotations. Are you sure you want to close?", Global.Microsoft.VisualBasic.MsgBoxStyle.YesNo Or Global.Microsoft.VisualBasic.MsgBoxStyle.Critical Or Global.Microsoft.VisualBasic.MsgBoxStyle.Question, "e-Boardroom") <> MsgBoxResult.No Then
            Me.moClient.Stop()
            Me.txtNotes.Clear()
            Me.treeMain.Tree.Nodes.Clear()
            Me.lstOnline.Items.Clear()
            mLastJumpedItem = Nothing
            Me.mVoteInfoForResultsPage = Nothing
            Me.moDraggingItem = Nothing
            SetDisplayMode(DisplayMode.LoginPage)
            ' Server discovery is restarted here because RefreshLoginPage stops it once the client
            ' authenticates.
            EBClient.ServerInfoProviders.Start()
            Me.PDFAgenda.CloseFile()
            Text = Main.EboardroomProductName
        End If
    End Sub

    ''' <summary>
    ''' Syncs the login page with the client's state and does nothing unless that tab is selected.
    ''' Reset is true while the client is running, which locks the inputs and turns the button into
    ''' Cancel.
    ''' </summary>
    Private Sub RefreshLoginPage()
        If Me.pgeLogin.Tab.Selected Then
            Dim Reset As Boolean = moClient.IsRunning
            Dim bWasResetting As Boolean = moClient.ConnectionLastError IsNot Nothing
            ' True only when the editable state is about to flip. After the client stops, Reset is
            ' False and the box is still disabled, so focus moves to the empty user box or to the
            ' password. A page that is already editable keeps its current focus.
            Dim LetLoginEdit As Boolean = Reset = cboUserName.Enabled

            cboUserName.Enabled = Not Reset
            txtPassword.Enabled = Not Reset
            cboServer.Enabled = Not Reset

            cmdLogin.Text = M2Common.Util.IifT(Reset, "Cancel", "Connect")


            ' The wait label shows only while connecting without an error. Once
            ' ConnectionLastError is set, the error text replaces it.
            lblLoginWait.Visible = Reset AndAlso Not bWasResetting


            If Not Reset Then
                If LetLoginEdit Then
                    If M2Common.Util.Empty(cboUserName.Text) Then
                        cboUserName.Focus()
                    Else
                        txtPassword.Focus()
                    End If
                End If
            End If
            If moClient.IsRunning OrElse moClient.IsOffline Then
                If bWasResetting Then
                    lblLoginError.Text = moClient.ConnectionLastError.Message
                End If
            End If
            ' A running client that already holds a connection error is stopped, so the next
            ' refresh unlocks the inputs for a retry.
            If Reset Then
                If bWasResetting Then
                    moClient.Stop()
                End If
            End If

            ' On authentication the form leaves the login page, records the server, and stops
            ' server discovery until SignOut restarts it.
            If moClient.ConnectionStatus = EBClientStatus.Authenticated Then
                SetDisplayMode(DisplayMode.Agenda)
                Main.App.UpdateEBServerIPFile(moClient.Server)
                EBClient.ServerInfoProviders.Stop()
            End If

            If Not Reset Then
                RefreshLoginServers()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Skips scanning while the user types in the server box. The Static LastScan starts at
    ''' Date.MinValue, so the first call scans, and later calls within 5 seconds are ignored.
    ''' </summary>
    Private Sub RefreshLoginServers()
        If Me.pgeLogin.Tab.Selected AndAlso Not cboServer.IsInEditMode Then
            Static LastScan As Date
            If Now.Subtract(LastScan).TotalSeconds < 5 Then
                ' do nothing, cool it with the spam
            Else
                LastScan = Now
                ' LocateEBServers runs on a pool thread so discovery does not block the UI.
                ' RefreshServerList then marshals the result back.
                ThreadPool.QueueUserWorkItem(AddressOf RefreshServerListInteral)
            End If
        End If
    End Sub

    Private Sub RefreshServerListInteral(ByVal oState As Object)
        RefreshServerList(EBClient.LocateEBServers)
    End Sub

    ''' <summary>
    ''' On a background thread this re-invokes itself on the UI thread with the same list. The
    ''' InvalidOperationException filter only absorbs the case where the form or combo is already
    ''' disposed or disposing.
    ''' </summary>
    Private Sub RefreshServerList(ByVal oServers As List(Of EBServerInfo))
        If cboServer.IsInEditMode Then Return
        If cboServer.InvokeRequired Then
            If Me.IsDisposed Then Return
            Try
                cboServer.Invoke(New Action(Of List(Of EBServerInfo))(AddressOf RefreshServerList), oServers)
            Catch ex As InvalidOperationException When Me.IsDisposed OrElse Me.Disposing OrElse cboServer.IsDisposed
                ' The form closed while the scan was running, so there is nothing left to update.
            End Try
            Return
        End If
        Dim SaveValue = cboServer.Value
        ' Remembers whether the user left the choice on automatic (index 0, or nothing chosen and
        ' no value). After the rebuild, the new Auto entry is then reselected instead of a stale
        ' address.
        Dim ServerSelectedByDefault As Boolean = (cboServer.SelectedIndex = 0) OrElse (cboServer.SelectedIndex = -1 AndAlso M2Common.Util.Empty(SaveValue))
        Try
            cboServer.BeginUpdate()
            cboServer.Items.Clear()

            For Each oInfo As EBServerInfo In oServers
                Dim sDescription As String = oInfo.Description
                cboServer.Items.Add(oInfo.IPEndPoint.Address.ToString(), sDescription)
                ' Caches each server's user names by IP text for cboServer_ValueChanged. This
                ' method only adds or overwrites entries.
                If moBoardMemberNames.ContainsKey(oInfo.IPEndPoint.Address.ToString) Then
                    moBoardMemberNames(oInfo.IPEndPoint.Address.ToString) = oInfo.UserNames
                Else
                    moBoardMemberNames.Add(oInfo.IPEndPoint.Address.ToString, oInfo.UserNames)
                End If
            Next
            If cboServer.Items.Count > 0 Then
                ' Inserts a grey "Auto: " entry at index 0 that duplicates the first server's
                ' address, so choosing Auto connects to whichever server the scan lists first.
                cboServer.Items.Insert(0, cboServer.Items(0).DataValue, "Auto: " & cboServer.Items(0).DisplayText).Appearance.ForeColor = System.Drawing.Color.Gray
            End If
            UpdateMeetingDescription()
            If ServerSelectedByDefault Then
                cboServer.SelectedIndex = 0
            Else
                cboServer.Value = SaveValue
            End If
            ' Any exception other than the validator's "not associated" message is rethrown.
            ' EndUpdate still runs in Finally.
            Validator.Validate(cboServer)
        Catch ex As Exception
            If ex.Message.Contains("The specified Control is not associated with this UltraValidator.") Then
                ' a crash in running form validation in a background thread during a form shutdown event
            Else
                Throw ex
            End If
        Finally
            cboServer.EndUpdate()
        End Try

    End Sub

    ''' <summary>
    ''' Turns a display text such as "Auto: Main Server (Regular Meeting)" into "Main Server" and
    ''' "Regular Meeting" on two lines by dropping the prefix, breaking at " (" and trimming the
    ''' closing parenthesis.
    ''' </summary>
    Private Sub UpdateMeetingDescription()
        If cboServer.SelectedItem IsNot Nothing Then
            lblServerDescription.Text = cboServer.SelectedItem.DisplayText.Replace("Auto: ", String.Empty).Replace(" (", vbNewLine).TrimEnd(")"c)
        Else
            lblServerDescription.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Refills the user list from the names cached for the selected server's address. Any failure
    ''' in the lookup or fill lands in the bare Catch, which leaves the list empty.
    ''' </summary>
    Private Sub cboServer_ValueChanged(sender As Object, e As EventArgs) Handles cboServer.ValueChanged
        UpdateMeetingDescription()
        Try
            If cboServer.SelectedItem Is Nothing Then
                cboUserName.Items.Clear()
                Exit Try
            End If
            Dim BoardMembers As String() = moBoardMemberNames(cboServer.SelectedItem.DataValue.ToString)
            cboUserName.Items.Clear()
            For Each Name As String In BoardMembers
                cboUserName.Items.Add(Name)
            Next
            If Not M2Common.Util.Empty(Main.GDebugEBLogin) Then
                ' GDebugEBLogin is split on ';' with the user name first and the password second.
                ' A value without a ';' fails at Params(1) and empties the list through the Catch.
                Dim Params() As String = Main.GDebugEBLogin.Split(";"c)
                cboUserName.Text = Params(0)
                txtPassword.Text = ""
                txtPassword.Text = Params(1)
            End If
            ' When a diagnostic login index is set and within range, it picks that user and fills
            ' in a fixed password.
            If mDiagnosticLoginIndex.HasValue AndAlso mDiagnosticLoginIndex.Value < cboUserName.Items.Count Then
                cboUserName.SelectedIndex = mDiagnosticLoginIndex.Value
                txtPassword.Text = "12345"
            End If
        Catch
            cboUserName.Items.Clear()
        End Try
    End Sub

    Public Sub VideoShow()
        VideoShow(moClient.VideoURL)
    End Sub

    ''' <summary>
    ''' Creates the player once on first use and reuses it afterwards. An empty URL does nothing.
    ''' </summary>
    Public Sub VideoShow(ByVal URL As String)
        If Not M2Common.Util.Empty(URL) Then
            If moVideo Is Nothing Then
                moVideo = New AxWMPLib.AxWindowsMediaPlayer()
                moVideo.Dock = DockStyle.Fill
                pgeVideo.Controls.Add(moVideo)
            End If
            moVideo.URL = URL
            moVideo.stretchToFit = True
            moVideo.Ctlcontrols.play()
        End If
    End Sub

    Public Sub VideoStop()
        On Error Resume Next

        If IsVideoPlaying Then
            moVideo.Ctlcontrols.stop()
        End If
    End Sub

    ''' <summary>
    ''' Any state other than stopped counts as playing, so a paused video is still stopped by
    ''' VideoStop.
    ''' </summary>
    Public ReadOnly Property IsVideoPlaying As Boolean
        Get
            Return moVideo IsNot Nothing AndAlso moVideo.playState <> WMPLib.WMPPlayState.wmppsStopped
        End Get
    End Property

    ''' <summary>
    ''' Stops playback whenever the video page is no longer the selected tab.
    ''' </summary>
    Private Sub pgeVideo_VisibleChanged(sender As Object, e As System.EventArgs) Handles pgeVideo.VisibleChanged
        If Not pgeVideo.Tab.Selected Then
            VideoStop()
        End If
    End Sub

#Region "Sticky Notes"
    ''' <summary>
    ''' txtNotes.Tag holds the UserNoteTag of the note currently in the box and is Nothing when the
    ''' box is disabled. Before the box switches items, pending edits are saved immediately. When
    ''' the selected item's tag already matches, only the label refreshes, so unsaved typing is
    ''' kept.
    ''' </summary>
    Private Sub StickyNoteDisplay()
        Dim oItem As M2Common.Model.Abstraction.OutlineItem = SelectedMinutesItem
        If oItem Is Nothing Then
            Return
        ElseIf Not oItem.SupportsStickyNotes Then
            If Not M2Common.Util.Empty(txtNotes.Tag) Then StickyNoteSaveIfNeeded(True)
            txtNotes.Enabled = False
            txtNotes.Text = "Sticky Notes not Available for Selected Item"
            txtNotes.Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True
            txtNotes.Tag = Nothing
            lblStickyNotesItem.Visible = False
        ElseIf treeMain.Tree.SelectedNodes.Count > 1 Then
            If Not M2Common.Util.Empty(txtNotes.Tag) Then StickyNoteSaveIfNeeded(True)
            txtNotes.Enabled = False
            txtNotes.Text = "Sticky Notes not Available for Multiple Items"
            txtNotes.Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True
            txtNotes.Tag = Nothing
            lblStickyNotesItem.Visible = False
        ElseIf moClient.UserNotes.GetStickyNoteTag(oItem).Equals(txtNotes.Tag) Then
            RefreshStickyNotesItemLabel()
        Else
            StickyNoteSaveIfNeeded(True)
            txtNotes.Enabled = True
            txtNotes.Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.False
            txtNotes.Enabled = True
            txtNotes.Text = moClient.UserNotes.GetTextByTag(moClient.UserNotes.GetStickyNoteTag(oItem))
            txtNotes.Tag = moClient.UserNotes.GetStickyNoteTag(oItem)
            frmDiagnosticConsole.AddLine("Sticky notes added to textbox: " & M2Common.IWithSingleChildExtensions.ChildID(oItem) & " " & txtNotes.Text)
            RefreshStickyNotesItemLabel()
        End If
    End Sub

    ''' <summary>
    ''' Saves only when an edit is pending and a note is loaded, and either fSaveNow is set or
    ''' mdCommentSaveTime has passed. For example, fSaveNow False before that time returns with
    ''' mfCommentsNeedSave still True.
    ''' </summary>
    Private Sub StickyNoteSaveIfNeeded(ByVal fSaveNow As Boolean)
        If mfCommentsNeedSave AndAlso Not M2Common.Util.Empty(txtNotes.Tag) AndAlso Not (Not fSaveNow And Date.Now < mdCommentSaveTime) Then
            mfCommentsNeedSave = False
            If M2Common.Util.Empty(txtNotes.Tag) Then
            Else
                Dim oEntry As Global.EBoardroom.Messages.UserNoteEntry = moClient.UserNotes.GetItemByTag(TryCast(txtNotes.Tag, Logic.UserNoteTag))
                oEntry.Comment = txtNotes.Text
                Dim oMsg As Global.EBoardroom.Messages.UserNoteUpdateMessage = _
                        New Global.EBoardroom.Messages.UserNoteUpdateMessage() With { _
                            .Item = oEntry, _
                            .UserID = moClient.Credentials.UserID _
                        }
                ' Offline with status Running, the message is queued, and a later edit of the same
                ' ItemID and ItemTable overwrites the queued comment. Offline in any other status,
                ' nothing is sent or queued, though the local copy below is still updated.
                If moClient.IsOffline Then
                    If moClient.ConnectionStatus = EBClientStatus.Running Then
                        ' mUnsentStickyNotes is locked because SendUnsentStickyNotes rewrites the
                        ' same list.
                        SyncLock mUnsentStickyNotes
                            Dim oExisting As Messages.UserNoteUpdateMessage = mUnsentStickyNotes.FirstOrDefault _
                                                (Function(n) n.Item.ItemID = oMsg.Item.ItemID AndAlso n.Item.ItemTable = oMsg.Item.ItemTable)
                            If oExisting IsNot Nothing Then
                                oExisting.Item.Comment = oMsg.Item.Comment
                            Else
                                mUnsentStickyNotes.Add(oMsg)
                            End If
                            frmDiagnosticConsole.AddLine("Adding unsent note: " & oMsg.Item.ItemID & " " & oMsg.Item.Comment)
                        End SyncLock
                    End If
                Else
                    moClient.SendMessage(Global.EBoardroom.EBMessageType.UserNoteUpdate, oMsg)
                    frmDiagnosticConsole.AddLine("Sending note: " & oMsg.Item.ItemID & " " & oMsg.Item.Comment)
                End If
                moClient.UserNotes.SetTextByTag(TryCast(txtNotes.Tag, Logic.UserNoteTag), txtNotes.Text)
                RefreshAnnotationIndicators(Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empties the queue and resends only the current user's notes, so entries with other user IDs
    ''' are dropped. Notes that still cannot go out because the client is offline are re-queued. The
    ''' local note store is updated either way.
    ''' </summary>
    Private Sub SendUnsentStickyNotes()
        SyncLock mUnsentStickyNotes
            Dim aOurs() = mUnsentStickyNotes.Where(Function(n) n.UserID = moClient.Credentials.UserID).ToArray
            mUnsentStickyNotes.Clear()
            For Each oMsg In aOurs
                If moClient.IsOffline Then
                    mUnsentStickyNotes.Add(oMsg)
                Else
                    moClient.SendMessage(Global.EBoardroom.EBMessageType.UserNoteUpdate, oMsg)
                    frmDiagnosticConsole.AddLine("Sending unsaved note: " & oMsg.Item.ItemID & " " & oMsg.Item.Comment)
                End If
                moClient.UserNotes.SetTextByTag(New Logic.UserNoteTag With {.ID = oMsg.Item.ItemID, .TableType = oMsg.Item.ItemTable}, oMsg.Item.Comment)
            Next
        End SyncLock
    End Sub

    ''' <summary>
    ''' Shows the item-number label only for a selected item that supports sticky notes, and resets
    ''' its colour in every case.
    ''' </summary>
    Public Sub RefreshStickyNotesItemLabel()
        If SelectedMinutesItem Is Nothing OrElse Not SelectedMinutesItem.SupportsStickyNotes Then
            lblStickyNotesItem.Visible = False
        Else
            lblStickyNotesItem.Visible = True
            lblStickyNotesItem.Text = "Notes for Item #" & SelectedMinutesItem.ItemNumFormatted
        End If
        lblStickyNotesItem.Appearance.ForeColor = Color.FromArgb(40, 40, 40)
    End Sub

#End Region

#Region "WinSeven Multitouch"

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class bind to the gesture handler's events.
    ''' </summary>
    Private WithEvents moGestureHandler As GestureHandler

#End Region

    ''' <summary>
    ''' The getter is true when the panel's right edge lies within its parent. Setting False widens
    ''' the panel 50 pixels past the parent so that strip is clipped. For example, with parent width
    ''' 400 and Left 100: True gives width 300 and right edge 400, and False gives 350 and right
    ''' edge 450.
    ''' </summary>
    Private Property SpeakerQueueScrollbarVisible As Boolean
        Get
            Return pnlSpeakerQueue.Right <= pnlSpeakerQueue.Parent.Width
        End Get
        Set(value As Boolean)
            Dim iWidth As Integer = pnlSpeakerQueue.Parent.Width - pnlSpeakerQueue.Left
            If value Then
                pnlSpeakerQueue.Width = iWidth
            Else
                pnlSpeakerQueue.Width = iWidth + 50
            End If
        End Set
    End Property

End Class
