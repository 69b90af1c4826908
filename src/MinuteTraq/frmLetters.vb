Option Compare Text

Imports M2Common
Imports MinuteTraq.MTCUtil
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTree
Imports System.ComponentModel
Imports Forms = System.Windows.Forms
Imports System.Drawing
Imports System.IO

Partial Public Class frmLetters
    Inherits GarnoDor.Controls.Form

    Friend WithEvents lblSentDetails As Infragistics.Win.Misc.UltraLabel

    ''' <summary>
    ''' InitializeComponent must run here, before OnLoad, because OnLoad and every handler below use
    ''' the controls it creates.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Private/Protected Properties/Methods"

    ''' <summary>
    ''' Unless Close(True) set mfQuietClose, pending changes are offered for saving. Only a Cancel
    ''' answer keeps the form open. SaveRecord returns No with no record or when read-only, and Yes
    ''' with no changes, so those cases close without a prompt.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        If Not mfQuietClose Then e.Cancel = (SaveRecord(True) = MsgBoxResult.Cancel)

        MyBase.OnClosing(e)
    End Sub
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Stores the quiet flag for OnClosing to read, then closes. Callers pass True after they have
    ''' already saved or given up on the record, which avoids a second save prompt.
    ''' </summary>
    Public Sub Close(ByVal QuietClose As Boolean)
        mfQuietClose = QuietClose

        MyBase.Close()
    End Sub

    ''' <summary>
    ''' Passes False so that closing with the button still asks about unsaved changes.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close(False)
    End Sub

    Private Sub lblHeading_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHeading.DoubleClick
        Main.App.OpenMeetingList()
    End Sub

    ''' <summary>
    ''' Wired to tabDetails despite its name. Each tab switch asks the main form to refresh its task
    ''' pane filters.
    ''' </summary>
    Private Sub tabMain_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles tabDetails.SelectedTabChanged
        Main.App.MainForm.RefreshTaskPaneFilters()
    End Sub

    ''' <summary>
    ''' If the current page's edits can't be stored, the tab switch is cancelled and the user stays
    ''' on the page with the pending edits.
    ''' </summary>
    Private Sub tabDetails_SelectedTabChanging(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangingEventArgs) Handles tabDetails.SelectedTabChanging
        If Not SaveCurrentPage() Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Dispatches on the clicked tool's key, and each case returns on its own. Because of Option
    ''' Compare Text, the key match ignores case. LetterRefresh rebuilds the display from dsMain
    ''' through LoadFields without fetching new data.
    ''' </summary>
    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Dim osTool As String = e.Tool.Key

        Select Case osTool
            Case "FileSave"
                SaveRecord(False)
                Return
            Case "LetterSaveClose"
                ' Saves without prompting. The form then closes quietly on any answer but Cancel,
                ' so a read-only form or one with no record (answer No) also closes, while errors
                ' or a failed save keep it open.
                If SaveRecord(False) <> MsgBoxResult.Cancel Then Close(True)
                Return

            Case "LetterSettings"
                Main.App.OpenSettings(SettingsMode.Letter)
                Return

            Case "LetterTreeRename"
                treeMain.ActiveNode.BeginEdit()
                Return

            Case "LetterTreeDelete"
                ' Deletion of the selection and its children happens only after an explicit Yes.
                If MsgBox("Are you sure you want to delete the selected items and any child items?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Confirm Delete") = MsgBoxResult.Yes Then
                    Me.DeleteSelectedNodes()
                End If
                Return

            Case "LetterStart"
                NavigateStart()
                Return

            Case "LetterFactory"
                NavigateFactory()
                Return

            Case "LetterNextItem"
                NavigateItem(1)
                Return

            Case "LetterPreviousItem"
                NavigateItem(-1)
                Return

            Case "LetterSaveBackup"
                SaveBackup()
                Return

            Case "LetterMissing"
                ShowMissing()
                Return

            Case "LetterOpenBackup"
                OpenBackup()
                Return

            Case "LetterDeleteFiles"
                DeleteCachedFiles()
                Return

            Case "LetterReset"
                ResetLetters()
                Return

            Case "LetterDelete"
                Delete(treeMain.ActiveNode)
                Return

            Case "LetterSettings"
                Main.App.OpenSettings(SettingsMode.Letter)
                Return

            Case "LetterItemDelete"
                Delete(treeMain.ActiveNode)
                Return

            Case "LetterRefresh"
                LoadFields()
        End Select
    End Sub

    ''' <summary>
    ''' Sets the LetterTree menu entries from the active node, and only counts that node while it is
    ''' also selected. Its key prefix picks the kind: "I7-2" enables item delete, and "L12" shows
    ''' letter delete, but "L0" is the Letters root and is excluded. T type nodes and the F and N
    ''' roots match none of the flags.
    ''' </summary>
    Private Sub tbForm_BeforeToolDropdown(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.BeforeToolDropdownEventArgs) Handles tbForm.BeforeToolDropdown
        If e.Tool.Key = "LetterTree" Then
            Dim oNode As UltraTreeNode = treeMain.ActiveNode
            Dim fOK As Boolean = (oNode IsNot Nothing AndAlso oNode.Selected)
            Dim fLetter As Boolean = fOK AndAlso oNode.Key.StartsWith("L") AndAlso oNode.Key <> "L0"
            Dim fItem As Boolean = fOK AndAlso oNode.Key.StartsWith("I")
            Dim fRecipient As Boolean = fOK AndAlso oNode.Key.StartsWith("R")

            Me.tbForm.Tools("LetterItemDelete").SharedProps.Enabled = fItem
            Me.tbForm.Tools("LetterDelete").SharedProps.Visible = fLetter
            Me.tbForm.Tools("ResolutionRecipientAdd").SharedProps.Enabled = fRecipient
        End If
    End Sub

    ''' <summary>
    ''' Cancels a tree selection change when the current page won't store its edits, so those edits
    ''' aren't lost or shown against a different node.
    ''' </summary>
    Private Sub treeMain_BeforeSelect(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.BeforeSelectEventArgs) Handles treeMain.BeforeSelect
        If Not SaveCurrentPage() Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Runs only after a selection has passed the save check in BeforeSelect.
    ''' </summary>
    Private Sub treeMain_AfterSelect(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.SelectEventArgs) Handles treeMain.AfterSelect
        RefreshCurrentItem()
        RefreshMainForm()
    End Sub

    Private Sub treeMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles treeMain.MouseDown

        ' Mouse-down handling is shared tree code kept in InfragisticsUtil.
        MTCUtil.InfragisticsUtil.Tree_MouseDown(treeMain, e)
    End Sub


#End Region

#Region "KeyCommands"
    ''' <summary>
    ''' Ctrl+Down and Ctrl+Up move to the next or previous item. Returning True stops the key from
    ''' reaching the focused control. Every other key goes to the base handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = (Keys.Down Or Keys.Control) Then
            NavigateItem(1)
            Return True
        ElseIf keyData = (Keys.Up Or Keys.Control) Then
            NavigateItem(-1)
            Return True
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
    End Function
#End Region

#Region "Navigator"
    Private Sub cmdPreviousMeeting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreviousMeeting.Click
        ' A step of -1 goes to the previous meeting's minutes, and 1 goes to the next.
        NavigateMinutes(-1)
    End Sub

    Private Sub cmdNextMeeting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNextMeeting.Click
        NavigateMinutes(1)
    End Sub
#End Region

#Region "Detail Details"
    Private Sub lblDetailsSubject_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDetailsSubject.TextChanged
        tipMain.SetToolTip(lblDetailsSubject, lblDetailsSubject.Text)
    End Sub

    Private Sub lblDetailsTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDetailsTitle.TextChanged
        tipMain.SetToolTip(lblDetailsTitle, lblDetailsTitle.Text)
    End Sub

    Private Sub lblUpdated_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUpdated.TextChanged
        ' Trim makes whitespace-only text hide the label as well. LoadFields sets the text empty
        ' when the minutes lack update info.
        lblUpdated.Visible = lblUpdated.Text.Trim.Length > 0
    End Sub

    Private Sub lblDetailError_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDetailError.TextChanged
        ' The error label shows only while it has text.
        lblDetailError.Visible = lblDetailError.Text.Length > 0
    End Sub

    Private Sub chkSendMail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSendMail.CheckedChanged
        ' The postal address boxes are editable only while the letter is to be sent by mail.
        Dim fChecked As Boolean = chkSendMail.Checked
        txtAddress1.Enabled = fChecked
        txtAddress2.Enabled = fChecked
        txtCity.Enabled = fChecked
        txtState.Enabled = fChecked
        txtZip.Enabled = fChecked
    End Sub

    Private Sub chkSendEmail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSendEmail.CheckedChanged
        ' The email box follows the send-email check in the same way.
        txtEmail.Enabled = chkSendEmail.Checked
    End Sub
#End Region

#Region "One-Time Initialization"
    ''' <summary>
    ''' The order matters here. Lookup tables are merged into dsMain before RefreshValueLists, so
    ''' the dropdowns have values to show, and LoadTree later reads LetterType from the same
    ''' dataset.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        Me.gridLetters.DrawFilter = New NoRowBorders_DrawFilter

        ' Until a close has stored the width (0, a new user), the designer's stays.
        If Main.App.LetterWizardSplitWidth > 0 Then SetSplitWidth(pnlNavigator, Main.App.LetterWizardSplitWidth, pnlDetails, splitTree.MinExtra)

        ' These tables come from the shared cache and are never cleared by ClearData, so they last
        ' across record changes.
        Me.dsMain.Merge(Main.Data.Cache.MinutesItemType)
        Me.dsMain.Merge(Main.Data.Cache.ResolutionCategory)
        Me.dsMain.Merge(Main.Data.Cache.ResolutionStatus)
        Me.dsMain.Merge(Main.Data.Cache.Department)
        Me.dsMain.Merge(Main.Data.Cache.VoteResult)
        Me.dsMain.Merge(Main.Data.Cache.VoterRole)
        Me.dsMain.Merge(Main.Data.Cache.LetterType)
        Me.dsMain.Merge(Main.Data.Cache.LegalNoticeType)
        Me.dsMain.Merge(Main.Data.Cache.LegalNoticeStatus)
        RefreshValueLists()

        Me.pbDetailsTile.Image = Me.pbDetailsTile.DefaultImage

        ' These shortcuts label the menu items, while ProcessCmdKey does the actual key handling.
        Me.tbForm.Tools("LetterNextItem").SharedProps.Shortcut = CType(Keys.Control Or Keys.Down, Shortcut)
        Me.tbForm.Tools("LetterPreviousItem").SharedProps.Shortcut = CType(Keys.Control Or Keys.Up, Shortcut)
        ' The item grid starts filtered to rows whose LetterID equals 0.
        Me.gridLetterItem.DisplayLayout.Bands(0).ColumnFilters("LetterID").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Equals, 0)
        Me.CurrentView = Main.App.MainForm.optLettersView.Value
    End Sub

    ''' <summary>
    ''' Saves the navigator width that OnLoad applies the next time the form opens.
    ''' </summary>
    Protected Overrides Sub OnClosed(e As System.EventArgs)
        MyBase.OnClosed(e)

        Main.App.LetterWizardSplitWidth = pnlNavigator.Width
        Main.App.SaveUserOptions()

    End Sub
#End Region

#Region "Open/Save"
    ''' <summary>
    ''' Before another record loads, pending changes are offered for saving, and a Cancel answer
    ''' keeps the current record open. A lookup with no Minutes row closes the form quietly. The
    ''' permission check runs after LoadFields and closes through MyBase.Close, which goes through
    ''' OnClosing with mfQuietClose as it stands.
    ''' </summary>
    Public Sub OpenRecord(ByVal MinutesID As Integer, ByVal MeetingID As Integer)
        If moRecord Is Nothing OrElse (MinutesID <> moRecord.MinutesID AndAlso MeetingID <> moRecord.MeetingID) Then
            If SaveRecord(True) <> MsgBoxResult.Cancel Then
                ClearData()

                Me.dsMain.Merge(Main.Data.LetterGet(0, MinutesID, MeetingID))

                If Me.dsMain.Minutes.Count > 0 Then moRecord = Me.dsMain.Minutes(0)
                If moRecord Is Nothing Then
                    MsgBox("The Minutes was not found.", MsgBoxStyle.Exclamation, "Minutes Not Found")
                    Close(True)
                    Exit Sub
                End If

                miMeetingGroupID = Main.Data.Cache.Util.GetMeetingGroupID(moRecord)
                LoadFields()

                If Not M2Common.Main.Master.CurrentUserHasClerkPermissions(ClerkPermissions.Minutes, miMeetingGroupID) Then
                    MsgBox("You do not have permission to use the Letter Factory", MsgBoxStyle.Information, Main.ProgramName)
                    MyBase.Close()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads a file written by SaveBackup. The DiffGram format keeps row states, so unsaved edits
    ''' come back as changes. The record is the single Minutes row, or else the parent of the first
    ''' MinutesItem. With neither, the form falls back to OpenRecord(0, 0), which passes its check
    ''' because ClearData left moRecord Nothing.
    ''' </summary>
    Public Sub OpenBackup()
        If dlgOpen.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ClearData()
            Me.dsMain.ReadXml(dlgOpen.FileName)
            If Me.dsMain.Minutes.Count = 1 Then
                moRecord = Me.dsMain.Minutes(0)
            ElseIf Me.dsMain.MinutesItem.Count > 0 Then
                moRecord = Me.dsMain.MinutesItem(0).MinutesRow
            Else
                MsgBox("This backup file could not be opened because there wasn't enough data.", MsgBoxStyle.Exclamation, "Invalid Backup File")
                OpenRecord(0, 0)
                Exit Sub
            End If
            LoadFields()
        End If
    End Sub

    ''' <summary>
    ''' Clears only the record tables and keeps the lookup tables. Clearing the tree selection means
    ''' LoadTree finds no old key to remember.
    ''' </summary>
    Private Sub ClearData()
        moRecord = Nothing

        Me.dsMain.Letter.Clear()
        Me.dsMain.LetterItem.Clear()
        Me.dsMain.Minutes.Clear()
        Me.dsMain.MinutesItem.Clear()
        Me.dsMain.Resolution.Clear()
        Me.dsMain.LegalNotice.Clear()

        treeMain.SelectedNodes.Clear()
    End Sub

    ''' <summary>
    ''' Reading this property calls SaveCurrentPage first, which pushes control edits into the rows.
    ''' Only the Minutes, Letter and LetterItem tables are checked, so Resolution and LegalNotice
    ''' edits don't count.
    ''' </summary>
    Public ReadOnly Property HasChanges() As Boolean
        Get
            SaveCurrentPage()

            Return Util.HasChanges(Me.dsMain.Minutes) _
                    OrElse Util.HasChanges(Me.dsMain.Letter) _
                    OrElse Util.HasChanges(Me.dsMain.LetterItem)

        End Get
    End Property

    ''' <summary>
    ''' True when any Letter or LetterItem row has a row error of any kind.
    ''' </summary>
    Public ReadOnly Property HasErrorsOrWarnings() As Boolean
        Get
            Return Me.dsMain.Letter.HasErrors OrElse Me.dsMain.LetterItem.HasErrors
        End Get
    End Property

    ''' <summary>
    ''' Only row errors whose text begins with "E" block a save. Other text, or an empty RowError,
    ''' doesn't count.
    ''' </summary>
    Public ReadOnly Property HasErrors() As Boolean
        Get
            For Each oRow As DB_1_0.LetterRow In Me.dsMain.Letter
                If oRow.RowError.StartsWith("E") Then Return True
            Next
            For Each oRow As DB_1_0.LetterItemRow In Me.dsMain.LetterItem
                If oRow.RowError.StartsWith("E") Then Return True
            Next

            Return False
        End Get
    End Property

    ''' <summary>
    ''' Returns No when there is nothing to save or the form is read-only, and Yes when nothing
    ''' changed or the save succeeded. Otherwise it returns the PromptSave answer, or Cancel on
    ''' errors or failure. Every caller shown treats Cancel as a reason to stop.
    ''' </summary>
    Public Function SaveRecord(ByVal Prompt As Boolean) As MsgBoxResult
        If moRecord Is Nothing OrElse Me.ReadOnly Then
            Return MsgBoxResult.No
        ElseIf Not Me.HasChanges Then
            Return MsgBoxResult.Yes
        Else
            Dim rslt As MsgBoxResult = PromptSave("Letters", Prompt)

            If rslt <> MsgBoxResult.Yes Then
                Return rslt
            ElseIf HasErrors Then
                MsgBox("You can NOT save the Letters while there are Errors.", MsgBoxStyle.Exclamation, "Fix Errors Before Save")
                Return MsgBoxResult.Cancel
            Else
                ' At this point any remaining row errors are not E errors, and they are cleared
                ' before the changed rows are collected.
                Util.ClearErrors(Me.dsMain.Letter)
                Util.ClearErrors(Me.dsMain.LetterItem)

                Dim oData As DB
                Try
                    ' Only the changed rows go to LetterUpdate. A throw here leaves dsMain and its
                    ' pending changes untouched.
                    oData = Main.Data.LetterUpdate(CType(dsMain.GetChanges, M2Common.DB))
                    PlaySound(ApplicationSound.PromptOn)
                Catch ex As Exception
                    ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Letters")
                    Return MsgBoxResult.Cancel
                End Try
                Try
                    ' Added and deleted rows are dropped before the returned data is merged, so
                    ' the saved copies in oData don't sit beside the local ones.
                    Util.RemoveAddedAndDeletedRows(Me.dsMain.Minutes)
                    Util.RemoveAddedAndDeletedRows(Me.dsMain.Letter)
                    Util.RemoveAddedAndDeletedRows(Me.dsMain.LetterItem)

                    Me.dsMain.Merge(oData)
                    LoadFields()
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "Error Reloading Letters")
                    Return MsgBoxResult.Cancel
                End Try

                Return MsgBoxResult.Yes
            End If
        End If
    End Function

    Public Sub SaveBackup()
        If dlgSave.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' DiffGram mode writes the current and original values, which OpenBackup needs in
            ' order to restore the changes.
            Me.dsMain.WriteXml(dlgSave.FileName, XmlWriteMode.DiffGram)
        End If
    End Sub

#End Region

#Region "Ldfieldsa"
#Region "Main"
    ''' <summary>
    ''' Sets the MinutesID default so that new Letter rows attach to this minutes. It then refreshes
    ''' the labels, rebuilds the tree, picks a page and finally sets ReadOnly and the save-dependent
    ''' controls.
    ''' </summary>
    Private Sub LoadFields()
        Dim fNew As Boolean
        If moRecord IsNot Nothing Then
            fNew = (moRecord.RowState = DataRowState.Added)
        Else
            fNew = True
        End If

        Me.dsMain.Letter.Columns("MinutesID").DefaultValue = moRecord.MinutesID
        Me.RefreshValueLists()
        Me.lblHeading.Text = "Letter Factory - " & Main.Data.Cache.Util.GetMeetingDate(moRecord.MeetingID, "Unknown", "dddd, MMMM d, yyyy h:mm tt")
        Me.Text = Main.Data.Cache.Util.GetMeetingDate(moRecord.MeetingID, "Unknown", "M/d/yyyy h:mm tt") & " Letters"

        If moRecord.IsUpdatedNull OrElse moRecord.IsUpdatedUserIDNull Then
            lblUpdated.Text = String.Empty
        Else
            lblUpdated.Text = "Minutes Last Updated " & moRecord.Updated.ToString("dddd, MMMM d, yyyy @ h:mm tt") & " by " & Main.Data.Cache.Util.GetUserFullName(moRecord.UpdatedUserID, "Unknown")
        End If

        ' The alert shows when the meeting behind these minutes has the Cancelled status.
        lblMeetingCancelledAlert.Visible = Me.moRecord.MeetingRowByMeetingMinutes.MeetingStatusID = MeetingStatus.Cancelled

        LoadTree()
        ' Minutes that already have letters open on the factory page, and the rest open on the
        ' start page.
        If moRecord.GetLetterRows.Length > 0 Then
            NavigateFactory()
        Else
            NavigateStart()
        End If

        gridLetters.ActiveRow = Nothing
        ' Clears the active grid row and scrolls the grid back to its top.
        gridLetters.ActiveRowScrollRegion.Scroll(Infragistics.Win.UltraWinGrid.RowScrollAction.Top)

        RefreshMainForm()

        ' Only a clerk of the meeting group gets an editable form. The save and delete tools and
        ' the factory commands then follow CanSave.
        Me.ReadOnly = Not M2Common.Main.Master.CurrentUserIsClerk(Me.miMeetingGroupID)
        tbForm.Tools("FileSave").SharedProps.Enabled = Me.CanSave
        tbForm.Tools("LetterDelete").SharedProps.Enabled = Me.CanSave
        Me.pnlFactoryCommands.Enabled = Me.CanSave
    End Sub
#End Region

#Region "Tree"
    ''' <summary>
    ''' Rebuilds the whole tree with three root nodes keyed F0, N0 and L0, and one T node per letter
    ''' type under Letters. Letter types must be added before letters and letters before items,
    ''' because each child's AddNode looks up its parent's node by key. RefreshSort applies the node
    ''' sorting once, at the end.
    ''' </summary>
    Private Sub LoadTree()
        Dim osOldKey As String = Nothing
        If treeMain.SelectedNodes.Count > 0 Then osOldKey = treeMain.SelectedNodes(0).Key

        treeMain.Nodes.Clear()

        moResolutions = treeMain.Nodes.Add("F" & 0, "Legislative Files")
        moResolutions.LeftImages.Add(1)
        moResolutions.Expanded = True
        moResolutions.Nodes.Override.Sort = CType(1, Infragistics.Win.UltraWinTree.SortType)

        moLegalNotices = treeMain.Nodes.Add("N" & 0, "Legal Notices")
        moLegalNotices.LeftImages.Add(2)
        moLegalNotices.Expanded = True
        moLegalNotices.Nodes.Override.Sort = CType(1, Infragistics.Win.UltraWinTree.SortType)

        moLetters = treeMain.Nodes.Add("L" & 0, "Letters")
        moLetters.LeftImages.Add(3)
        moLetters.Expanded = True

        For Each oLetterType As DB_1_0.LetterTypeRow In Me.dsMain.LetterType
            With moLetters.Nodes.Add("T" & oLetterType.LetterTypeID, oLetterType.LetterTypeName)
                .LeftImages.Add(0)
                .Expanded = True
                .Nodes.Override.Sort = CType(1, Infragistics.Win.UltraWinTree.SortType)
            End With
        Next

        For Each oResolution As DB_1_0.ResolutionRow In Me.dsMain.Resolution.Select(String.Empty, "LegiFileTypeID, ResolutionNum, ResolutionID")
            AddNode(oResolution)
        Next

        For Each oLegalNotice As DB_1_0.LegalNoticeRow In Me.dsMain.LegalNotice.Select(String.Empty, "ShortTitle")
            AddNode(oLegalNotice)
        Next

        For Each oLetter As DB_1_0.LetterRow In Me.dsMain.Letter
            AddNode(oLetter)
        Next

        For Each oLetterItem As DB_1_0.LetterItemRow In Me.dsMain.LetterItem
            AddNode(oLetterItem)
        Next

        treeMain.RefreshSort()
    End Sub

    ''' <summary>
    ''' Finds the node by its key, for example "F42" for ResolutionID 42, or else creates it. Text
    ''' and color are refreshed every time, and the node joins the Legislative Files root only if it
    ''' has no parent yet, so a repeat call updates it in place.
    ''' </summary>
    Private Function AddNode(ByVal oResolution As DB_1_0.ResolutionRow) As UltraTreeNode
        Dim ouNode As UltraTreeNode = GetNode(oResolution)
        If ouNode Is Nothing Then
            ouNode = New UltraTreeNode("F" & oResolution.ResolutionID)
            ouNode.Nodes.Override.Sort = CType(1, Infragistics.Win.UltraWinTree.SortType)
        End If
        ouNode.Text = Main.Data.Cache.Util.GetResolutionNumShortTitle(oResolution, True)
        SetNodeColor(ouNode, oResolution)
        If ouNode.ParentNodesCollection Is Nothing Then moResolutions.Nodes.Add(ouNode)

        Return ouNode
    End Function

    ''' <summary>
    ''' Works like the resolution overload, using "N" plus LegalNoticeID as the key and the short
    ''' title as the text.
    ''' </summary>
    Private Function AddNode(ByVal oLegalNotice As DB_1_0.LegalNoticeRow) As UltraTreeNode
        Dim ouNode As UltraTreeNode = GetNode(oLegalNotice)
        If ouNode Is Nothing Then
            ouNode = New UltraTreeNode("N" & oLegalNotice.LegalNoticeID)
        End If

        ouNode.Text = oLegalNotice.ShortTitle
        SetNodeColor(ouNode, oLegalNotice)
        If ouNode.ParentNodesCollection Is Nothing Then moLegalNotices.Nodes.Add(ouNode)
        Return ouNode
    End Function

    ''' <summary>
    ''' The node's text is the recipient's name. A new node is placed under the node GetNode returns
    ''' for the letter's type row.
    ''' </summary>
    Private Function AddNode(ByVal oLetter As DB_1_0.LetterRow) As UltraTreeNode
        Dim ouNode As UltraTreeNode = GetNode(oLetter)
        If ouNode Is Nothing Then
            ouNode = New UltraTreeNode("L" & oLetter.LetterID)
            ouNode.Nodes.Override.Sort = CType(1, Infragistics.Win.UltraWinTree.SortType)
        End If
        ouNode.Text = oLetter.RecipientRow.RecipientName
        SetNodeColor(ouNode, oLetter)
        If ouNode.ParentNodesCollection Is Nothing Then GetNode(oLetter.LetterTypeRow).Nodes.Add(ouNode)

        Return ouNode
    End Function

    Private Function AddNode(ByVal oLetterItem As DB_1_0.LetterItemRow) As UltraTreeNode
        Dim ouNode As UltraTreeNode = GetNode(oLetterItem)
        If ouNode Is Nothing Then ouNode = New UltraTreeNode("I" & oLetterItem.LetterID & "-" & oLetterItem.ItemNum)

        If Not oLetterItem.IsResolutionIDNull Then
            ouNode.Text = Main.Data.Cache.Util.GetResolutionNumShortTitle(oLetterItem.ResolutionRow, True)
        ElseIf Not oLetterItem.IsLegalNoticeIDNull Then
            ouNode.Text = oLetterItem.LegalNoticeRow.ShortTitle
        Else
            ouNode.Text = "Empty Item - # " & oLetterItem.ItemNum
        End If

        SetNodeColor(ouNode, oLetterItem)
        If ouNode.ParentNodesCollection Is Nothing Then GetNode(oLetterItem.LetterRow).Nodes.Add(ouNode)
        Return ouNode
    End Function

    ''' <summary>
    ''' A lookup by key. AddNode treats Nothing as meaning no such node exists yet.
    ''' </summary>
    Private Function GetNode(ByVal oResolution As DB_1_0.ResolutionRow) As UltraTreeNode
        Return treeMain.GetNodeByKey("F" & oResolution.ResolutionID)
    End Function


#End Region

#End Region

End Class
