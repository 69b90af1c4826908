' Handles the agenda form's attachment and import commands, along with its close and tab events.
' Changing an attachment's include option takes three steps. UpdateAttackmentLink records the old
' option and passes the selected item and new option to a loading callback. UpdateIncludeAgendaID
' saves the change to the service and merges the result into dsMain. UpdateAttachmentAndEstimate
' then refreshes the tree node and the packet size totals. ImportAgenda replaces the agenda
' documents and can parse a file into new agenda items. Closing goes through OnClosing, which
' prompts to save unless Close(True) has set mfQuietClose first.
Option Compare Text
Option Strict Off
Option Explicit On

Imports MinuteTraq.GarnoDor
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.GarnoDor.Controls.FragmentEditor
Imports System.IO
Imports MinuteTraq.MTCUtil.StandardUtil
Imports MinuteTraq.PDFPrinting
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc
Imports M2Common.QuestionOptions
Imports Infragistics.Win.UltraWinTree
Imports M2Common
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors
Imports M2Common.DB_1_0
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Shared
Imports System.Collections.Generic
Imports DataFileType = M2Common.DataFileType
Imports MinutesItemType = M2Common.MinutesItemType

Partial Public Class frmAgenda
    Inherits MinuteTraq.GarnoDor.Controls.Form
    Implements IFormWithOutline

#Region "Member Variables"

#End Region

    ''' <summary>
    ''' Runs as the loading callback from UpdateAttackmentLink. args must be an object array holding
    ''' the outline item first and the include option second; a shorter array is ignored.
    ''' </summary>
    Private Sub UpdateIncludeAgendaID(ByVal args As Object)
        Dim array() As Object = DirectCast(args, Object())
        If (array IsNot Nothing) AndAlso (array.Length >= 2) Then
            Dim selectedItem As IOutlineItem = DirectCast(array(0), IOutlineItem)
            ' The option arrives boxed, so it is converted to Byte before being cast back to the
            ' enum.
            Dim attachOption As AttachmentIncludeOption = CType(CByte(array(1)), AttachmentIncludeOption)
            Dim oAttach As AttachmentRow = AgendaItemWrapperUtil.AsAgendaItem(selectedItem).AttachmentRow

            ' When the row already holds this option, no service call is made.
            If oAttach.IncludeAgendaID <> attachOption Then
                Dim originalIncludeAgendaId As Byte = oAttach.IncludeAgendaID
                oAttach.IncludeAgendaID = attachOption
                Try
                    ' Only the changed rows of the attachment's dataset are sent, and the returned
                    ' data is merged back so dsMain holds the saved values.
                    dsMain.Merge(Main.Data.AttachmentUpdate(oAttach.DS.GetChanges))
                Catch ex As Exception
                    ' On failure the old option is put back and this row's pending changes are rejected, so
                    ' the row is not left dirty with a value the database never accepted.
                    oAttach.IncludeAgendaID = originalIncludeAgendaId
                    oAttach.RejectChanges()
                    ExUtil.ExBox(ex, "There was an error in ToolClick" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Error Performing Command")
                Finally
                    ' The loading screen is closed whether the save succeeded or failed.
                    MinuteTraqApp.CloseLoading(Nothing)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' originalIncludeAgendaId is the option before the change, and together with includeOption it
    ''' decides which size totals move.
    ''' </summary>
    Private Sub UpdateAttachmentAndEstimate(ByVal attach As AttachmentRow, ByVal includeOption As AttachmentIncludeOption, originalIncludeAgendaId As Byte)
        Try
            ' The row is looked up again by AttachmentID in dsMain after the merge, and that row's
            ' agenda item is redrawn in the tree.
            Dim thisAttach As AttachmentRow = dsMain.Attachment.FirstOrDefault(Function(x) x.AttachmentID = attach.AttachmentID)
            UpdateTreeItem(GetAgendaItem(thisAttach), False)
            ' Large-file totals only shrink when an attachment leaves LargeFile for DeadLink or
            ' Unmapped, and only grow when it is changed to LargeFile. Example: setting a
            ' 5,000,000-byte attachment to LargeFile adds 5,000,000 to mLargeTotalSize and
            ' mTotalSize and 1 to mLargeTotalCount.
            If (includeOption = AttachmentIncludeOption.DeadLink OrElse includeOption = AttachmentIncludeOption.Unmapped) AndAlso originalIncludeAgendaId = AttachmentIncludeOption.LargeFile Then
                Dim size As Long = attach.FileSize
                mLargeTotalSize -= size
                mLargeTotalCount -= 1
                mTotalSize -= size
            ElseIf includeOption = AttachmentIncludeOption.LargeFile AndAlso originalIncludeAgendaId <> AttachmentIncludeOption.LargeFile Then
                Dim size As Long = attach.FileSize
                mLargeTotalSize += size
                mLargeTotalCount += 1
                mTotalSize += size
            End If
            ' The estimate is recomputed even when neither total changed.
            SetEstimateSize()
        Catch ex As Exception
            ExUtil.ExBox(ex, "An error occurred while updating the attachment and packet estimate." & ex.Message, MsgBoxStyle.Exclamation, "Error Updating Form")
        End Try
    End Sub

    ''' <summary>
    ''' Entry point for changing the selected attachment's include option. It does nothing when no
    ''' item is selected or the item has no attachment row.
    ''' </summary>
    Private Sub UpdateAttackmentLink(ByVal attachOption As AttachmentIncludeOption)
        Dim selectedItem As IOutlineItem = GetSelectedItem()
        If selectedItem IsNot Nothing Then
            Dim oAttach As AttachmentRow = AgendaItemWrapperUtil.AsAgendaItem(selectedItem).AttachmentRow
            If oAttach IsNot Nothing Then
                ' Captured before the save so UpdateAttachmentAndEstimate can tell whether the
                ' attachment is entering or leaving LargeFile.
                Dim originalIncludeAgendaId As Byte = oAttach.IncludeAgendaID
                ' Tree layout stays suspended across the save and the node refresh, and is resumed
                ' once both are done.
                treeMain.SuspendLayout()
                App.OpenLoading("Loading...", AddressOf UpdateIncludeAgendaID, New Object() {selectedItem, attachOption})
                ' After a failed save the old value has been restored, so this match means the
                ' change was kept. If the option was already set before, this also matches, and
                ' the node is refreshed with no change to the totals.
                If oAttach.IncludeAgendaID = attachOption Then
                    UpdateAttachmentAndEstimate(oAttach, attachOption, originalIncludeAgendaId)
                End If
                treeMain.ResumeLayout()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Returns the attachment's 1-based position among its resolution's non-Unmapped attachments in
    ''' Sort order. For example, with those attachments sorted as IDs 7, 3, 9, attachment 3 gets 2.
    ''' If the attachment is not in that list, the loop ends and the function returns 0.
    ''' </summary>
    Private Function AttachmentDetermineOutlineSort(ByVal oThisAttachment As M2Common.DB_1_0.AttachmentRow) As Short
        'Used to re-order the sort of attachments in Agendas after moving an attachment away and then back into an Agenda
        Dim iSortCount As Short
        Dim aryAttachments() As DataRow = dsMain.Attachment.Select("ResolutionID = " & oThisAttachment.ResolutionID & " AND IncludeAgendaID <> " & AttachmentIncludeOption.Unmapped, "Sort")
        For Each oAttachment As M2Common.DB_1_0.AttachmentRow In aryAttachments
            iSortCount += 1S
            If oAttachment.AttachmentID = oThisAttachment.AttachmentID Then
                Return iSortCount
            End If
        Next oAttachment
    End Function

    ''' <summary>
    ''' Replaces this agenda's full and public documents from the import dialog, saves the agenda,
    ''' and can parse a file into agenda items.
    ''' </summary>
    Private Sub ImportAgenda()
        Try
            Using oAgendImport As New frmAgendaImport(True)
            ' The dialog opens with the Public version selected for parsing.
            oAgendImport.cboVersionToParse.SelectedValue = "Public"
            If (oAgendImport.ShowDialog() <> Windows.Forms.DialogResult.OK) Then Return
            ' A newly added agenda row is overwritten without asking, while an existing agenda
            ' needs the user's OK.
            If (moRecord.RowState <> DataRowState.Added) AndAlso MsgBox("There is already an Agenda created for this meeting." + vbNewLine +
                                                                        "Importing the Agenda will overwrite the existing document and data." + vbNewLine +
                                                                        "Would you like to OVERWRITE the existing Agenda?", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel,
                                                                        "Overwrite Existing Agenda?") <> MsgBoxResult.Ok Then Return
            ' This agenda's existing items are removed from dsMain before dsMain is passed to
            ' AgendaUpdate below.
            Util.DeleteAllRows(dsMain.AgendaItem, "AgendaID=" & moRecord.AgendaID)
            Dim fullPath As String = Main.Data.CreateWorkFile(DataFileType.Agenda, moRecord.AgendaID, oAgendImport.txtPathFull.Text)
            Dim publicPath As String = Main.Data.CreateWorkFile(DataFileType.AgendaPublic, moRecord.AgendaID, oAgendImport.txtPathPublic.Text)
            Dim dsUpdate As M2Common.DB
            If oAgendImport.chkConvertToPDF.Checked Then
                Dim filesToConvert As List(Of BatchTask) = New List(Of BatchTask)
                If M2Common.Util.GetFileFormat(fullPath) <> "pdf" Then filesToConvert.Add(New BatchTask(fullPath))
                If M2Common.Util.GetFileFormat(publicPath) <> "pdf" Then filesToConvert.Add(New BatchTask(publicPath))
                ' Only non-PDF files are queued for conversion. Afterwards both paths are switched
                ' to the .pdf extension, so a path that was already PDF keeps pointing at its
                ' file.
                If filesToConvert.Count() > 0 Then
                    App.PDFPrintManager.BatchConvert(filesToConvert)
                    fullPath = Path.ChangeExtension(fullPath, ".pdf")
                    publicPath = Path.ChangeExtension(publicPath, ".pdf")
                End If
            End If
            moRecord.FileFormat = M2Common.Util.GetFileFormat(fullPath)
            moRecord.FileUpdated = File.GetLastWriteTime(fullPath)
            moRecord.FileData = MinuteTraqData.BigFileDataFromPath(fullPath)
            ' A format mismatch throws into the Catch below, which shows the message and ends the
            ' import before AgendaUpdate runs.
            If moRecord.FileFormat <> M2Common.Util.GetFileFormat(publicPath) Then Throw New Exception("The Full and Public versions of the Agenda must be in the same file format.")
            moRecord.FileUpdatedPublic = File.GetLastWriteTime(publicPath)
            moRecord.FileDataPublic = MinuteTraqData.BigFileDataFromPath(publicPath)
            ' The imported agenda is stamped as generated and finalized at the current time.
            moRecord.Generated = Now
            moRecord.Finalized = Now
            moRecord.WebUpload = Today
            moRecord.WebUploadVersions = 30
            ' The form reloads from the dataset that this save returns.
            dsUpdate = Main.Data.AgendaUpdate(dsMain, False)
            PlaySound(Main.Settings.SoundOnFinalizeAgenda)
            ReloadFormFromDataSet(dsUpdate)
            ' Parsed items come back tied to another agenda row, so their AgendaID is rewritten to
            ' this agenda before the merge. The parsed outline format, or its absence, is copied
            ' onto moRecord.
            If (oAgendImport.Parse) Then
                Dim oldData As M2Common.DB = New M2Common.DB()
                oldData.Merge(DirectCast(Main.Data, MinuteTraqService.Data_1_0).AgendaImport(System.IO.File.ReadAllBytes(oAgendImport.ParsePath), moRecord.MeetingID, False, oAgendImport.ImportingHints.Cast(Of MinuteTraq.MinuteTraqService.ImportingHint).ToArray()))
                Util.UpdateField(oldData.AgendaItem, "AgendaID", moRecord.AgendaID, Nothing)
                Dim newAgendaRow As M2Common.DB_1_0.AgendaRow = oldData.Agenda.Item(0)
                If newAgendaRow IsNot Nothing Then
                    If newAgendaRow.IsOutlineFormatIDNull Then
                        moRecord.SetOutlineFormatIDNull()
                    Else
                        moRecord.OutlineFormatID = newAgendaRow.OutlineFormatID
                    End If
                End If
                ' Only the agenda items of the parsed data are merged, and the whole tree is
                ' rebuilt to show them.
                dsMain.Merge((CType(oldData, M2Common.DB_1_0)).AgendaItem)
                RefreshEntireTree()
            End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Importing Agenda")
        End Try
    End Sub

    ''' <summary>
    ''' Changes only the selected item, and does nothing when no agenda item is selected.
    ''' </summary>
    Private Sub ChangeItemType(ByVal NewType As MinutesItemType)
        Dim oItem As AgendaItemRow = AgendaItemWrapperUtil.AsAgendaItem(GetSelectedItem())
        If oItem Is Nothing Then Return
        oItem.MinutesItemTypeID = NewType
    End Sub


    ''' <summary>
    ''' A TagID of 0 clears the tag to null rather than storing 0. Selected nodes that do not map to
    ''' an agenda item are skipped.
    ''' </summary>
    Private Sub TagSelectedItems(ByVal TagID As Short)
        'This handles Tagging multiple selected items at once:
        Dim oAgendaItem As AgendaItemRow

        Dim oNodeEnum As NodeEnumerator = treeMain.SelectedNodes.GetEnumerator
        While oNodeEnum.MoveNext
            oAgendaItem = AgendaItemWrapperUtil.AsAgendaItem(GetAgendaItem(oNodeEnum.Current))
            If oAgendaItem IsNot Nothing Then
                If TagID = 0 Then
                    oAgendaItem.SetTagIDNull()
                Else
                    oAgendaItem.TagID = TagID
                End If
            End If
        End While

    End Sub

    ''' <summary>
    ''' Comment format handling runs only while this form is active; it starts here and stops in
    ''' OnDeactivate.
    ''' </summary>
    Protected Overrides Sub OnActivated(ByVal e As System.EventArgs)
        MyBase.OnActivated(e)
        fragComments.StartFormatHandling()
    End Sub

    Protected Overrides Sub OnDeactivate(ByVal e As System.EventArgs)
        MyBase.OnDeactivate(e)
        fragComments.StopFormatHandling()
    End Sub

    ''' <summary>
    ''' Unless the close is quiet, SaveRecord(True) runs first, and a Cancel result there keeps the
    ''' form open.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        If Not mfQuietClose Then e.Cancel = (SaveRecord(True) = MsgBoxResult.Cancel)
        MyBase.OnClosing(e)
    End Sub

    ''' <summary>
    ''' The flag must be set before MyBase.Close, because OnClosing reads it during the close.
    ''' </summary>
    Public Overloads Sub Close(ByVal QuietClose As Boolean)
        mfQuietClose = QuietClose
        MyBase.Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' The Close button always takes the path that prompts to save.
        Close(False)
    End Sub

    Private Sub lblHeading_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHeading.DoubleClick
        App.OpenMeetingList()
    End Sub

    Private Sub tabMain_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles tabMain.SelectedTabChanged
        Main.App.MainForm.RefreshTaskPaneFilters()
    End Sub

    Private Sub tabOuter_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles tabOuter.SelectedTabChanged
        ' When the outer tab changes, the toolbar mode is refreshed before the task pane filters.
        RefreshToolbarMode()
        Main.App.MainForm.RefreshTaskPaneFilters()
    End Sub
End Class
