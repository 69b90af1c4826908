' Backs the minutes form's tool commands: importing an agenda file pair into the meeting's agenda
' row and optionally parsing it into minutes items, retyping items, bulk attendance, flag and tag
' changes, and building the outline collections the tree uses. Most methods change rows in the
' shared dataset dsMain for the current record moRecord, then refresh the editor or tree so the
' screen matches the rows. Attendance changes raise EBUserDataNeedsSync, and attachment include
' changes keep the running size totals in step before SetEstimateSize. Option Compare Text makes
' string comparisons here case-insensitive, so "PDF" matches "pdf" and "motion" matches "Motion".
Option Compare Text

#Region "Imports"
Imports System.IO
Imports Infragistics.Win.UltraWinTree
Imports M2Common
Imports M2Common.DB_1_0
Imports M2Common.Util
Imports M2Common.ExUtil
Imports MinuteTraq.MTCUtil
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports AttendanceStatus = M2Common.AttendanceStatus
Imports DataFileType = M2Common.DataFileType
Imports MinutesItemType = M2Common.MinutesItemType

#End Region

Partial Public Class frmMinutes
  Inherits MinuteTraq.GarnoDor.Controls.Form
  Implements IEBVoteRefresher, IDiagnosticScriptHandler, IFormWithOutline, ITimestamperForm, IMeetingCancelInterop

#Region "Private Variables"

#End Region

  ''' <summary>
  ''' Stores a full and a public agenda file, picked in frmAgendaImport, in one AgendaRow for the
  ''' meeting; any exception, including mismatched formats, ends in a single message box and skips
  ''' the steps after it.
  ''' </summary>
  Private Sub ImportAgenda()
    Try
      Using frmImport As frmAgendaImport = New frmAgendaImport(True)
      frmImport.cboVersionToParse.SelectedValue = "Public"
      If frmImport.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

      ' Agenda data is loaded into its own dataset ds rather than dsMain, and AgendaUpdate later
      ' saves from that copy.
      Dim ds As DB = Data.AgendaGet(0, moRecord.MeetingID, #12/29/9999#, #12/29/9999#, #12/29/9999#, #12/29/9999#)
      Dim oAgenda As AgendaRow = FindRowT(Of AgendaRow)(ds.Agenda, "MeetingID = " & moRecord.MeetingID, Nothing, DataViewRowState.CurrentRows) '02-18-2009 exclude deleted rows in find
      Dim strFilePath As String, strFilePathPublic As String
      If Not oAgenda Is Nothing Then
        Dim ans As MsgBoxResult = MsgBox("There is already an Agenda created for this meeting." & vbCrLf & _
                           "Importing the Agenda will overwrite the existing document and data." & vbCrLf & _
                           "Would you like to OVERWRITE the existing Agenda?", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, "Overwrite Existing Agenda?")
        ' Cancel leaves the existing agenda as it was; on OK its current items are deleted and the
        ' same AgendaRow is reused, so the meeting keeps one agenda row.
        If ans <> MsgBoxResult.Ok Then Exit Sub
        'Delete Existing Items
        DeleteAllRows(ds.AgendaItem, "AgendaID=" & oAgenda.AgendaID, False, DataViewRowState.CurrentRows)
      Else
        'Add A New AgendaRow.
        oAgenda = ds.Agenda.NewAgendaRow
        oAgenda.MeetingID = moRecord.MeetingID
        ds.Agenda.AddAgendaRow(oAgenda)
      End If
      strFilePath = Data.CreateWorkFile(DataFileType.Agenda, oAgenda.AgendaID, frmImport.txtPathFull.Text)
      strFilePathPublic = Data.CreateWorkFile(DataFileType.AgendaPublic, oAgenda.AgendaID, frmImport.txtPathPublic.Text)
      If frmImport.chkConvertToPDF.Checked Then
        Dim batchProgress As List(Of MinuteTraq.PDFPrinting.BatchTask) = New List(Of MinuteTraq.PDFPrinting.BatchTask)
        ' Only non-PDF files are queued, so a Word full version with a PDF public version converts
        ' just the full one.
        If GetFileFormat(strFilePath) <> "pdf" Then
          batchProgress.Add(New MinuteTraq.PDFPrinting.BatchTask(strFilePath))
        End If
        If GetFileFormat(strFilePathPublic) <> "pdf" Then
          batchProgress.Add(New MinuteTraq.PDFPrinting.BatchTask(strFilePathPublic))
        End If
        If batchProgress.Count > 0 Then
          App.PDFPrintManager.BatchConvert(batchProgress, True)
          ' Once anything was converted both paths move to .pdf; a path already ending in .pdf
          ' stays the same.
          strFilePath = Path.ChangeExtension(strFilePath, ".pdf")
          strFilePathPublic = Path.ChangeExtension(strFilePathPublic, ".pdf")
        End If
      End If
      'Update The Minutes And Save.
      oAgenda.FileFormat = GetFileFormat(strFilePath)
      oAgenda.FileUpdated = IO.File.GetLastWriteTime(strFilePath)
      oAgenda.FileData = MinuteTraqData.BigFileDataFromPath(strFilePath)
      ' The format check runs after the full file is loaded into the row but before AgendaUpdate,
      ' so a mismatch throws and nothing is saved.
      If Not (oAgenda.FileFormat = GetFileFormat(strFilePathPublic)) Then
        Throw New Exception("The Full and Public versions of the Agenda must be in the same file format.")
      End If
      oAgenda.FileUpdatedPublic = IO.File.GetLastWriteTime(strFilePathPublic)
      oAgenda.FileDataPublic = MinuteTraqData.BigFileDataFromPath(strFilePathPublic)
      oAgenda.Generated = Now
      oAgenda.Finalized = Now
      oAgenda.WebUpload = Today
      oAgenda.WebUploadVersions = 30
      Data.AgendaUpdate(ds, False)
      StandardUtil.PlaySound(ApplicationSound.ImportAgenda)

      If frmImport.Parse Then
        Dim dsImport As DB = New DB()
        ' The parse file's raw bytes go to MinutesImport with the hints cast to the service type,
        ' and the result lands in a fresh dataset so it can be adjusted before it reaches dsMain.
        dsImport.Merge(Data.MinutesImport(System.IO.File.ReadAllBytes(frmImport.ParsePath), moRecord.MeetingID, False, frmImport.ImportingHints.Select(Function(x) Cast(Of MinuteTraqService.ImportingHint)(x)).ToArray))
        ' Imported items are pointed at the current MinutesID first, so after the merge they
        ' belong to these minutes.
        UpdateField(dsImport.MinutesItem, "MinutesID", moRecord.MinutesID, Nothing)
        Dim oMinutes As MinutesRow = dsImport.Minutes.Item(0)
        If Not oMinutes Is Nothing Then
          ' The outline format is copied as is, including a null, so the record follows the
          ' imported numbering.
          If oMinutes.IsOutlineFormatIDNull Then
            moRecord.SetOutlineFormatIDNull()
          Else
            moRecord.OutlineFormatID = oMinutes.OutlineFormatID
          End If
        End If

        ' After the items are merged, a roll call item is added, attendance is refilled and the
        ' whole tree is rebuilt to show the new items.
        dsMain.Merge(dsImport.MinutesItem)
        AddRollCall("Roll Call", Nothing, 0)
        AttendanceFill()
        RefreshEntireTree()
      End If
      End Using

    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Importing Agenda")
    End Try
  End Sub

  ''' <summary>
  ''' Changes only the single selected item; the open editor is reloaded so it shows the new type.
  ''' </summary>
  Private Sub ChangeItemType(ByVal NewType As MinuteTraqMisc.Enums.MinutesItemType)
    Dim oItem As MinutesItemRow = AgendaItemWrapperUtil.AsMinutesItem(GetSelectedItem())
    If Not oItem Is Nothing Then
      oItem.MinutesItemTypeID = Cast(Of Byte)(NewType)
      OpenEditor(oItem)  'Update the Editor if it is open instead of RefreshControls()
      RefreshMainForm()
    End If
  End Sub

  Private Sub ChangeMotionToStatement()
    If Not mCurrentItem Is Nothing Then
      Try
        ' Pending editor edits are saved first so the type change works on current row values.
        SaveEditorAll(True)

        'Make sure the item doesn't have a vote
        If Not CurrentItemAsMinutesItem.IsVoteResultIDNull Then
          ' The vote is cleared only after the user confirms; Cancel leaves the motion unchanged.
          If MsgBox("This will clear the vote result and delete any vote record." & vbCrLf &
                    "Are you sure you want to change the Motion to a Statement?", _
                    MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Clear Vote Result?") = MsgBoxResult.Cancel Then Exit Sub
          VoteClear(Me.CurrentItemAsMinutesItem, True)
        End If

        'Do the conversion.
        AgendaItemWrapperUtil.AsMinutesItem(mCurrentItem).MinutesItemTypeID = Cast(Of Byte)(MinutesItemType.Statement)
        ' Only a title that is exactly "Motion" (in any case) is renamed, so custom titles survive
        ' the change.
        If mCurrentItem.OverrideTitle = "Motion" Then mCurrentItem.OverrideTitle = "Statement"
        Me.OpenEditor(mCurrentItem) 'Update the Editor if it is open instead of RefreshControls()
        RefreshMainForm()

      Catch ex As Exception
        MsgBox("There was an error changing the Motion to a Statement." & vbCrLf & vbCrLf & _
               ex.Message, MsgBoxStyle.Exclamation, "Error Making Statement")
      End Try
    End If
  End Sub

  Private Sub NewTask()
    Dim oItem As MinutesItemRow = AgendaItemWrapperUtil.AsMinutesItem(GetSelectedItem)
    ' The new task is linked to the selected item's resolution when there is one, otherwise opened
    ' unlinked with 0, 0.
    If (Not oItem Is Nothing) AndAlso Not oItem.IsResolutionIDNull Then
      App.OpenTask(0, oItem.ResolutionID)
    Else
      App.OpenTask(0, 0)
    End If
  End Sub


  ''' <summary>
  ''' Estimates the clock time at which the recording began, using an item timestamped with both a
  ''' Start and a MediaPosition.
  ''' </summary>
  Public Function MediaStart() As Date
    'Get the last TimeSet before this...
    Dim oLast As MinutesItemRow = FindRowT(Of MinutesItemRow)(dsMain.MinutesItem, _
                                                              "MinutesID = " & moRecord.MinutesID & " AND " & _
                                                              "Start Is Not Null AND MediaPosition Is Not Null", _
                                                              "Start", DataViewRowState.CurrentRows)
    ' With no timed item it falls back to the opened time, then to the meeting date.
    If oLast Is Nothing Then
      If txtOpened.IsEmpty Then
        Return moMeeting.MeetingDate
      Else
        Return txtOpened.ValueDateTime
      End If
    Else
      ' Example: Start 10:05:00 with MediaPosition 300 seconds gives a media start of 10:00:00.
      Return oLast.Start.AddSeconds(-oLast.MediaPosition)
    End If
  End Function

  Public Function MediaOffset(ByVal oItem As MinutesItemRow) As Double
    'Get the last TimeSet before the item...
    Dim stFilter As String = String.Empty
    Dim dTotal As Double
    stFilter = "MinutesID = " & moRecord.MinutesID & " AND " & _
               "MediaPosition Is Not Null AND Start Is Not Null" & stFilter
    ' The filter is narrowed only when the item has one of the two values; an item with both, or
    ' no item, keeps every timed row.
    If Not oItem Is Nothing Then
      If oItem.IsStartNull OrElse oItem.IsMediaPositionNull Then
        If Not oItem.IsStartNull Then
          ' Example: an item with Start 10:15 and no MediaPosition keeps only rows that started
          ' before 10:15.
          stFilter &= " AND Start < " & SQLDate(oItem.Start, False)
        ElseIf Not oItem.IsMediaPositionNull Then
          stFilter &= " AND MediaPosition < " & oItem.MediaPosition
        End If
      End If
    End If
    Dim oItems As MinutesItemRow() = dsMain.MinutesItem.Select(stFilter, "Start, MediaPosition").Cast(Of MinutesItemRow).ToArray
    Return dTotal
  End Function

  ''' <summary>
  ''' Overwrites every attendance row for the meeting, including ones already marked Absent.
  ''' </summary>
  Private Sub AllPresent()
    For Each dr As AttendanceRow In dsMain.Attendance.Select("MeetingID=" & moRecord.MeetingID)
      dr.AttendanceStatusID = Cast(Of Byte)(AttendanceStatus.Present)
    Next
    EBUserDataNeedsSync = True
  End Sub

  Private Sub MarkRemainingAbsent()
    For Each dr As AttendanceRow In dsMain.Attendance.Select("MeetingID=" & moRecord.MeetingID)
      ' Only rows with no status are set, so statuses already entered are kept.
      If dr.IsAttendanceStatusIDNull Then dr.AttendanceStatusID = Cast(Of Byte)(AttendanceStatus.Absent)
    Next
    EBUserDataNeedsSync = True
  End Sub

  ''' <summary>
  ''' FlagStatus.None clears the flag; any other value is written only when it differs from the
  ''' current one.
  ''' </summary>
  Public Sub SetFlag(ByVal Flag As FlagStatus)
    For Each oItem As MinutesItemRow In GetSelectedItems(False)
      If Flag = FlagStatus.None Then
        If Not oItem.IsFlagStatusIDNull Then oItem.SetFlagStatusIDNull()
      Else
        If oItem.IsFlagStatusIDNull OrElse Not oItem.FlagStatusID = Flag Then oItem.FlagStatusID = Flag
      End If
    Next
  End Sub

  Private Sub TagSelectedItems(ByVal TagID As Short)
    ' Walks every selected tree node; nodes that don't map to a minutes item are skipped, and a
    ' TagID of 0 clears the tag.
    Dim oEnum As Infragistics.Win.UltraWinTree.NodeEnumerator = treeMain.SelectedNodes.GetEnumerator
    While oEnum.MoveNext
      Dim oItem As MinutesItemRow = AgendaItemWrapperUtil.AsMinutesItem(GetMinutesItem(oEnum.Current))
      If Not oItem Is Nothing Then
        If TagID = 0 Then oItem.SetTagIDNull() Else oItem.TagID = TagID
      End If
    End While
  End Sub


  Public Function GetTreeOutlineItems() As OutlineCollection
    ' The collection is built once; its refresh callback reads dsMain and moRecord when it runs,
    ' so later refreshes use the current record and skip when either is Nothing.
    If mOutline Is Nothing Then
      mOutline = New OutlineCollection(mSpeakerSignupTreeHandler, Sub(o As OutlineCollection)
                                                                    If Not o Is Nothing AndAlso Not dsMain Is Nothing AndAlso Not moRecord Is Nothing Then
                                                                      ' Refresh gets current, non-deleted items for these
                                                                      ' minutes ordered by Sort.
                                                                      o.Refresh(DirectCast(dsMain.MinutesItem.Select("MinutesID=" & moRecord.MinutesID, "Sort", DataViewRowState.CurrentRows), MinutesItemRow()))
                                                                    End If
                                                                  End Sub)
    End If
    Return mOutline
  End Function

  ''' <summary>
  ''' Both interfaces return the same cached collection from GetTreeOutlineItems.
  ''' </summary>
  Private Function IFormWithOutline_GetTreeOutlineItems() As OutlineCollection Implements IFormWithOutline.GetTreeOutlineItems
    Return GetTreeOutlineItems()
  End Function

  Private Function ITimestamperForm_GetTreeOutlineItems() As OutlineCollection Implements ITimestamperForm.GetTreeOutlineItems
    Return GetTreeOutlineItems()
  End Function

  ''' <summary>
  ''' Gives an empty result when dsMain is Nothing or the meeting has no agenda row; otherwise wraps
  ''' the agenda items in Sort order.
  ''' </summary>
  Public ReadOnly Property AgendaOutlineItems As IEnumerable(Of IOutlineItem) Implements IFormWithOutline.AgendaOutlineItems
    Get
      Dim items As List(Of IOutlineItem) = New List(Of IOutlineItem)
      If Not dsMain Is Nothing Then
        Dim oAgenda As AgendaRow = DBExtensions.FindTableRow(Of AgendaRow)(dsMain.Agenda, "MeetingID=" & moMeeting.MeetingID, "", DataViewRowState.CurrentRows)
        If oAgenda Is Nothing Then
          Return New IOutlineItem() {}
        End If
        For Each dr As AgendaItemRow In dsMain.AgendaItem.Select("AgendaID=" & oAgenda.ID, "Sort")
          items.Add(AgendaItemWrapperUtil.Wrap(dr))
        Next
      End If
      Return items
    End Get
  End Property

  ''' <summary>
  ''' Only the first selected node counts as the dragged item; with nothing selected, a drop is
  ''' illegal exactly when the target is a Speaker item.
  ''' </summary>
  Private Function IsIllegalSpeakerDrag(ByVal tree As UltraTree, ByVal dropNode As UltraTreeNode) As Boolean
    Dim dragNode As UltraTreeNode = Nothing
    If Not InfragisticsUtil.IsNullOrEmpty(treeMain.SelectedNodes) Then
      dragNode = treeMain.SelectedNodes(0)
    End If
    Dim dropItem As IOutlineItem = GetMinutesItem(dropNode)
    If dragNode Is Nothing Then
      Return dropItem.ItemType = MinutesItemType.Speaker
    Else
      Dim dragItem As IOutlineItem = GetMinutesItem(dragNode)
      Return mSpeakerSignupTreeHandler.IsIllegalSpeakerDrop(dragItem, dropItem)
    End If
  End Function

  ''' <summary>
  ''' Changes how the selected or given item's attachment is included in the agenda, saves it, and
  ''' keeps the size totals in step.
  ''' </summary>
  Private Sub UpdateIncludeAgendaID(Optional ByVal includeOption As AttachmentIncludeOption = AttachmentIncludeOption.Private,
                                    Optional ByVal item As IOutlineItem = Nothing)
    If item Is Nothing Then
      item = GetSelectedItem()
    End If
    If Not item Is Nothing Then
      Dim oItem As MinutesItemRow = AgendaItemWrapperUtil.AsMinutesItem(item)
      Dim dr As AttachmentRow = oItem.AttachmentRow
      ' Nothing happens when the item has no attachment or already has this option.
      If dr IsNot Nothing AndAlso dr.IncludeAgendaID <> includeOption Then
        Dim oldIncludeAgendaID As Byte = dr.IncludeAgendaID
        ' The row is changed before the save so the Catch can restore the old value if
        ' AttachmentUpdate or the merge fails.
        dr.IncludeAgendaID = includeOption
        Try
          Dim ds As DB = Data.AttachmentUpdate(dr.DS)
          dsMain.Merge(ds)
          UpdateTreeItem(GetMinutesItem(dsMain.Attachment.FirstOrDefault(Function(x) x Is dr)), False)
          ' Example: a 2 MB file moving from Always to Private lowers mLargeTotalSize and
          ' mTotalSize by 2 MB and mLargeTotalCount by 1; Private to Never changes no totals.
          If (includeOption = AttachmentIncludeOption.Private OrElse includeOption = AttachmentIncludeOption.Never) AndAlso oldIncludeAgendaID = AttachmentIncludeOption.Always Then
            Dim oldSize As Long = dr.FileSize
            mLargeTotalSize -= oldSize
            mLargeTotalCount -= 1
            mTotalSize -= oldSize
          ElseIf includeOption = AttachmentIncludeOption.Always Then
            Dim size As Long = dr.FileSize
            mLargeTotalSize += size
            mLargeTotalCount += 1
            mTotalSize += size
          End If
          SetEstimateSize()
        Catch ex As Exception
          dr.IncludeAgendaID = oldIncludeAgendaID
          ExBox(ex, "There was an error in ToolClick" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error Performing Command")
        Finally
          ' The loading indicator is closed whether the save worked or failed.
          MinuteTraqApp.CloseLoading(Nothing)
        End Try
      End If
    End If
  End Sub

#Region " Windows Form Designer generated code "

#End Region

End Class
