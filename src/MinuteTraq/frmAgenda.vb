' Holds the item editor of the agenda form's outline, plus the designer controls and state fields
' the rest of the form uses. Opening an item selects its tree node and fills the title, duration,
' start time and clerk-comments editor from it, then shows the editor tab. If a different item was
' already open, that item is saved first. Edits go back to the row as each control is validated,
' and again on a saving close. moCurrentItem and mCurrentItemNew hold the open item, and
' msCurrentItemWorkPath is the file the comments editor loads and saves. The form also serves the
' outline interface by adding new items and listing outline items.
Imports M2Common
Imports MinuteTraqMisc

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmAgenda
    Inherits GarnoDor.Controls.Form
    Implements IFormWithOutline

#Region "IOutline"

    ''' <summary>
    ''' Row form of the open item. While it is Nothing, every SaveEditor method does nothing,
    ''' because each one checks it first.
    ''' </summary>
    Private moCurrentItem As M2Common.DB_1_0.AgendaItemRow
    ''' <summary>
    ''' Outline form of the same item. IsEditorOpen tests it, and only a saving CloseEditor clears
    ''' it together with moCurrentItem.
    ''' </summary>
    Private mCurrentItemNew As MinuteTraqMisc.IOutlineItem
    ''' <summary>
    ''' A new work file is made on each open. SaveEditorComments writes fragComments back into it,
    ''' so it must belong to the item that was loaded.
    ''' </summary>
    Private msCurrentItemWorkPath As String

    Private mOutline As OutlineCollection
    Private miSavingDocVersion As M2Common.TemplateSetDocType


    ''' <summary>
    ''' Wraps the row so that rows and outline nodes both go through the same outline-based open
    ''' path.
    ''' </summary>
    Public Sub OpenEditor(ByVal item As M2Common.DB_1_0.AgendaItemRow)
        OpenEditor(AgendaItemWrapperUtil.Wrap(item))
    End Sub

    ''' <summary>
    ''' With no argument, the tree's selected item is opened. If nothing is selected, the method
    ''' changes nothing.
    ''' </summary>
    Private Sub OpenEditor(Optional ByVal item As MinuteTraqMisc.IOutlineItem = Nothing)
        If item Is Nothing Then item = GetSelectedItem()
        If item IsNot Nothing Then
            ' When the new item does not equal the open row, SaveEditorAll writes the old item's
            ' pending edits before the fields below are overwritten.
            If moCurrentItem IsNot Nothing AndAlso item IsNot Nothing AndAlso Not item.Equals(moCurrentItem) Then
                SaveEditorAll()
            End If

            Dim node As Infragistics.Win.UltraWinTree.UltraTreeNode = GetNode(item)
            If node IsNot Nothing Then
                ' The tree selection is replaced only when it is not already this single node, so
                ' opening the same item twice leaves the tree as it is.
                If treeMain.SelectedNodes.Count <> 1 OrElse treeMain.SelectedNodes(0) IsNot node Then
                    treeMain.SelectedNodes.Clear()
                    node.Selected = True
                End If
            End If

            ' Both references point at the same item. The row form is used for the typed
            ' columns and the outline form for item-level calls; a speaker's node under its item
            ' (the outline's SpeakerSignupOutlineItem) has no row, so the editor reads the outline form.
            moCurrentItem = AgendaItemWrapperUtil.AsAgendaItem(item)
            mCurrentItemNew = item

            lblDetailsTitle.Text = Util.AddSpacesAtCapitals(item.ItemType.ToString)
            lblTitle.Text = Util.IifT(item.ItemType = Enums.MinutesItemType.Motion, "Motion to:", "Title:")
            ' The wider label makes room for the longer "Motion to:" caption; every other type
            ' gets 32.
            lblTitle.Width = Util.IifT(item.ItemType = Enums.MinutesItemType.Motion, 64, 32)

            Dim sTitle As String = String.Empty
            ' The title source depends on type. The first group is built by the cache title helper
            ' and honours ViewFullTitle. Custom sections, convene and speaker signup ask the
            ' outline item. Any other type reads the row's Title column and shows empty when it is
            ' null.
            Select Case item.ItemType
                Case Enums.MinutesItemType.Resolution,
                    MinuteTraqMisc.Enums.MinutesItemType.Ordinance,
                    MinuteTraqMisc.Enums.MinutesItemType.Statement,
                    MinuteTraqMisc.Enums.MinutesItemType.PublicHearing,
                    MinuteTraqMisc.Enums.MinutesItemType.Procedure
                    sTitle = Main.Data.Cache.Util.GetItemTitle(AgendaItemWrapperUtil.AsAgendaItem(item), ViewFullTitle, True, True)
                Case MinuteTraqMisc.Enums.MinutesItemType.CustomSection,
                    MinuteTraqMisc.Enums.MinutesItemType.Convene, MinuteTraqMisc.Enums.MinutesItemType.SpeakerSignup
                    sTitle = item.GetItemTitle()
                Case Else
                    If moCurrentItem.IsTitleNull Then
                        sTitle = String.Empty
                    Else
                        sTitle = moCurrentItem.Title
                    End If
            End Select
            txtTitle.Text = sTitle
            ' The cache's rename rule for the type decides this. SaveEditorTitle skips a read-only
            ' box, so such titles are never written back.
            txtTitle.ReadOnly = Not Main.Data.Cache.Util.CanRenameItem(Util.Cast(Of M2Common.MinutesItemType)(item.ItemType), True)

            ' Durations are stored in seconds and shown in whole minutes by integer division, so
            ' 150 seconds shows as 2.
            If item.Duration Is Nothing Then
                txtDuration.Text = String.Empty
            Else
                txtDuration.ValueInt32 = item.Duration.Value \ 60
            End If
            If item.StartTime Is Nothing Then
                lblStart.Text = String.Empty
            Else
                ' The "h:mm tt" format shows a time such as 9:05 AM.
                lblStart.Text = item.StartTime.Value.ToString("h:mm tt")
            End If

            Dim clerkCommentsFileFormat As String = CurrentItem.GetCommentsFileFormat(M2Common.Main.Master.AgencySettings.ResolutionDefaultFileFormat)
            ' The stored comment bytes are copied into the new work file only when there are any.
            ' An item without comments therefore loads an empty file in the chosen format.
            msCurrentItemWorkPath = Main.Data.CreateNewWorkFile(
                Util.Cast(Of M2Common.DataFileType)(CurrentItem.ClerkCommentsDataFileType),
                CurrentItem.ID, clerkCommentsFileFormat)
            Dim sourceFileBytes() As Byte = CurrentItem.GetCommentsFileBytes(ClientLocalFileHelper.Instance)
            If Not Util.IsEmpty(sourceFileBytes) Then
                Util.WriteBinaryFile(msCurrentItemWorkPath, sourceFileBytes)
            End If
            fragComments.LoadFile(msCurrentItemWorkPath, clerkCommentsFileFormat, False)

            tabOuter.SelectedTab = pgeEditor.Tab
            ' Focus goes to the title when it can be edited, and to the comments otherwise.
            If txtTitle.ReadOnly Then
                fragComments.Focus()
            Else
                txtTitle.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each step checks its own conditions, so calling this when nothing changed leaves the row
    ''' untouched.
    ''' </summary>
    Private Sub SaveEditorAll()
        If moCurrentItem IsNot Nothing Then
            SaveEditorTitle()
            SaveEditorDuration()
            SaveEditorComments()
        End If
    End Sub

    Private Sub SaveEditorTitle()
        If moCurrentItem IsNot Nothing AndAlso Not txtTitle.ReadOnly Then
            ' Resolutions send the trimmed text through ResolutionUpdateTitle instead of setting
            ' the column. Other types assign the text only when it differs by an exact,
            ' case-sensitive comparison.
            If moCurrentItem.MinutesItemTypeID = MinuteTraqMisc.Enums.MinutesItemType.Resolution Then
                ResolutionUpdateTitle(txtTitle.Text.Trim, moCurrentItem)
            Else
                ' An empty box sets the column to null rather than storing an empty string.
                If txtTitle.IsEmpty Then
                    If Not moCurrentItem.IsTitleNull Then moCurrentItem.SetTitleNull()
                Else
                    If moCurrentItem.IsTitleNull OrElse Not moCurrentItem.Title.Equals(txtTitle.Text, StringComparison.InvariantCulture) Then moCurrentItem.Title = txtTitle.Text
                End If
            End If
        End If
    End Sub

    Private Sub SaveEditorDuration()
        If moCurrentItem IsNot Nothing AndAlso Not txtDuration.ReadOnly Then
            ' The box still showing the stored value in whole minutes means it was not edited,
            ' so the stored seconds are kept as they are.
            If Not txtDuration.IsEmpty AndAlso Not moCurrentItem.IsDurationNull AndAlso moCurrentItem.Duration \ 60 = txtDuration.ValueInt32 Then Return
            ' Zero or negative minutes clear the duration. For example, with 150 seconds stored
            ' the box shows 2: leaving it at 2 returns early and keeps 150, while changing it to 3
            ' stores 180.
            If txtDuration.IsEmpty OrElse txtDuration.ValueInt32 <= 0 Then
                If Not moCurrentItem.IsDurationNull Then moCurrentItem.SetDurationNull()
            Else
                ' Minutes go back to seconds, so 2 becomes 120. A stored value that was not a
                ' multiple of 60 is kept unless the minutes shown are changed.
                Dim value As Integer = txtDuration.ValueInt32 * 60
                If moCurrentItem.IsDurationNull OrElse moCurrentItem.Duration <> value Then moCurrentItem.Duration = value
            End If
        End If
    End Sub

    Private Sub SaveEditorComments()
        ' Nothing is written unless the editor reports changes. An empty editor sets ClerkComments
        ' to Nothing; otherwise the content becomes a data file of the item's comments type.
        If moCurrentItem IsNot Nothing AndAlso fragComments.HasChanges Then
            fragComments.SaveFile(msCurrentItemWorkPath)
            If fragComments.IsEmpty Then
                CurrentItem.ClerkComments = Nothing
            Else
                CurrentItem.ClerkComments = fragComments.ToDataFile(Util.Cast(Of M2Common.DataFileType)(CurrentItem.ClerkCommentsDataFileType))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closing without saving leaves moCurrentItem set. A later OpenEditor of another item, or a
    ''' validated control, still writes these edits to that row. Either way the add-items tab is
    ''' shown.
    ''' </summary>
    Private Sub CloseEditor(ByVal bSave As Boolean)
        If bSave AndAlso moCurrentItem IsNot Nothing Then
            SaveEditorAll()
            moCurrentItem = Nothing
            mCurrentItemNew = Nothing
        End If
        tabOuter.SelectedTab = pgeAddItems.Tab
    End Sub

    ''' <summary>
    ''' Each control writes back when it is validated, so the row follows edits without the editor
    ''' being closed.
    ''' </summary>
    Private Sub txtTitle_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitle.Validated
        SaveEditorTitle()
    End Sub

    Private Sub txtDuration_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDuration.Validated
        SaveEditorDuration()
    End Sub

    Private Sub fragComments_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fragComments.Validated
        SaveEditorComments()
    End Sub

    Private ReadOnly Property IsEditorOpen As Boolean
        Get
            ' The editor counts as open only while an item is held and the editor tab is selected.
            ' After a close without saving, the item is still held but the tab is not selected.
            Return mCurrentItemNew IsNot Nothing AndAlso pgeEditor.Tab.Selected
        End Get
    End Property

    'Implement IFormWithOutline
    Private Function AddNewItem(type As Enums.MinutesItemType) As IOutlineItem Implements IFormWithOutline.AddNewItem
        Dim row As M2Common.DB_1_0.AgendaItemRow = AddNewItem(type, False)
        ' When the overload returns no row (a speaker's item), a Speaker row is added, as the
        ' Minutes Maker adds one. The outline is then refreshed so the new row appears.
        If row Is Nothing Then
            'add a speaker item
            row = dsMain.AgendaItem.NewAgendaItemRow()
            ' The item type is stored as its byte ID in MinutesItemTypeID.
            row.MinutesItemTypeID = Util.ToByte(Enums.MinutesItemType.Speaker)
            dsMain.AgendaItem.AddAgendaItemRow(row)
            GetTreeOutlineItems.ForceRefresh()
        End If
        Return AgendaItemWrapperUtil.Wrap(row)
    End Function

    Private ReadOnly Property AgendaOutlineItems() As IEnumerable(Of IOutlineItem) Implements IFormWithOutline.AgendaOutlineItems
        Get
            ' The Where with an always-true test keeps every item. It only hands callers a fresh
            ' enumerable over the tree's outline items.
            Return GetTreeOutlineItems().Where(Function(o) True)
        End Get
    End Property
#End Region

    Private mfSectionSelected As Boolean
    Private miDraggingAttachmentResID As Long
    Private mfAttachmentSelected As Boolean

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents gridSpeakers As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblEstSize As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents Panel6 As MinuteTraq.GarnoDor.Controls.Panel
    Friend WithEvents btnPass As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnFail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnWarning As Infragistics.Win.Misc.UltraButton

    Private CColorError As System.Drawing.Color
    Private CColorWarning As System.Drawing.Color
    ''' <summary>
    ''' Declared Friend, unlike the private fields around it, so code elsewhere in the assembly can
    ''' reach the form's agenda row.
    ''' </summary>
    Friend moRecord As M2Common.DB_1_0.AgendaRow
    Private miMeetingGroupID As Integer
    Private moMeeting As M2Common.DB_1_0.MeetingRow
    Private moGPClient As TallerioPlatformClient.GPDataClient
    Private msMisconfigurationError As String
    Private mfQuietClose As Boolean
    Private mfLoading As Boolean
    Private mfRefreshingToolbar As Boolean
    Private miStartingResolutionNum As Long
    Private mfViewFullTitle As Boolean
    Private mfViewWrapTitle As Boolean
    Private mfSuppressRefreshTree As Boolean
    Private mLastGenerateError As String
    Private mTotalSize As Long
    Private mLargeTotalSize As Long
    Private mLargeTotalCount As Integer
    Private mEstPacketSize As Long
    Private msWorkPath As String
    Private mdWorkPathModified As Date
    Private msWorkPathPublic As String
    Private mdWorkPathPublicModified As Date
    Private msWorkPathBoard As String
    Private mdWorkPathBoardModified As Date
    Private msWorkPathStaff As String
    Private mdWorkPathStaffModified As Date
    Private _ResDataViewCache As System.Data.DataView
    Private _MinutesDataViewCache As System.Data.DataView
    Private mfDocumentOpen As Boolean
    Private moCurrentCommunicationTable As Microsoft.Office.Interop.Word.Table
    Private miVersion As M2Common.TemplateSetDocType
    Private moGenerateParameters As TalraLix.GenerateParams
    Private miTemplateSetID As Integer
    Private moTemplateSettings As M2Common.TemplateSetSettings
    Private mPacketSnapshots As TalraLix.PacketSnapshotCollection

    Private Const SafePDFTag As String = "-safe"
    Private Const CWeightAgendaSection As Integer = 1
    Private Const CWeightAgendaFields As Integer = 30
    Private Const CWeightAgendaAgencyInfo As Integer = 3
    Private Const CWeightAgendaPageNumbers As Integer = 3
    Private Const CWeightAgendaSave As Integer = 4
    Private Const CWeightAgendaHeaders As Integer = 30
    Private Const CWeightAgendaResolution As Integer = 15
    Private Const CWeightAgendaCommunication As Integer = 2
    Private Const CWeightAgendaPublicHearing As Integer = 3
    Private Const CWeightAgendaMinutes As Integer = 3
    Private Const CWeightAgendaMotion As Integer = 1
    Private Const CWeightAgendaConsentAgenda As Integer = 1
    Private Const CWeightAgendaStatement As Integer = 1
    Private Const CWeightAgendaElse As Integer = 1

    Private mdProgress As Decimal
    Private mdProgressTotal As Decimal
    Private moLastTab As Infragistics.Win.UltraWinTabControl.UltraTab
    Private mSpeakerSignupHandler As SpeakerSignupHandler
    Private mSpeakerSignupGridHandler As SpeakerSignupGridHelper

End Class
