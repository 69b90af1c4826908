Option Compare Text

Imports MinuteTraq.GarnoDor.Controls
Imports System.Windows.Forms.Control
Imports M2Common
Imports MinuteTraq.MinuteTraqUtil
Imports MinuteTraq.MTCUtil.InfragisticsUtil
Imports TalraLix
Imports Infragistics.Win

Partial Public Class frmLetters
    Inherits GarnoDor.Controls.Form

#Region " Members "
    Private miMeetingGroupID As Integer
    Private miCurrentView As LettersView

    Private mfDocumentOpen As Boolean ' True if a Word Letter is currently open (only used to abort generation in some cases)
    Private moProgressCell As UltraWinGrid.UltraGridCell
    ' This item is used to make generation code more reusable.
    '   The issue is that old Letters (and agendas) are generated as they were looked up.
    '       they referenced Resolutions and Legal Notices by Case and ListOrder.
    '       Newer Letters/Agendas now have a DB table called LetterItem/AgendaItem.
    '       These items are pure links to the original Resolutions and/or Legal Notices
    '       So they are not locked to a Case Type or ListOrder.
    ' To solve this issue, the generator is assuming that if moGenLetter is filled in
    '     That it is a newer Letter using a LetterItem list to look up the items to generate
    '     If it is Nothing then you should pass an Array of LetterItems with a single item of vbNullString to generate the resolutions/legal notices in the Case and ListOrder
    '           (This duplicates how the older code resolved Resolutions and Legal Notices for the Letter)
    Private moGenLetter As DB.LetterRow

#End Region

#Region " Grid Tasks and Menu "

    Public Sub SetupTask(ByVal Item As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem)
        Dim sType As String
        Dim sKey As String
        Dim oNode As UltraWinTree.UltraTreeNode = Nothing

        ' No selection or several selected nodes hide every task.
        If treeMain.SelectedNodes.Count = 1 Then
            oNode = treeMain.SelectedNodes(0)
            sType = oNode.Key.Substring(0, 1)
            ' The "L0" node is treated like no selection.
            If oNode.Key = "L0" Then sType = vbNullString
        Else
            sType = vbNullString
        End If

        sKey = Item.Key
        If sKey = "LetterShowResolution" Then
            ' Because of AndAlso, GetLetterItem is evaluated only for item nodes ("I"). For any
            ' other selection oNode may be Nothing.
            Item.Visible = (sType = "R" OrElse (sType = "I" AndAlso Not GetLetterItem(oNode).IsResolutionIDNull))
            ' Disabled while the matching tab is already showing.
            Item.Settings.Enabled = CDefBool(tabDetails.SelectedTab.Key <> "Resolution")
        ElseIf sKey = "LetterResolutionHistory" Then
            Item.Visible = (sType = "R" OrElse sType = "F" OrElse (sType = "I" AndAlso Not GetLetterItem(oNode).IsResolutionIDNull))
        ElseIf sKey = "LetterShowLegalNotice" Then
            Item.Visible = (sType = "I" AndAlso Not GetLetterItem(oNode).IsLegalNoticeIDNull)
            Item.Settings.Enabled = CDefBool(tabDetails.SelectedTab.Key <> "LegalNotice")
        ElseIf sKey = "LetterShowLetter" Then
            Item.Visible = (sType = "R" OrElse sType = "I")
            Item.Settings.Enabled = CDefBool(tabDetails.SelectedTab.Key <> "Letter")
        ElseIf sKey = "LetterViewDocument" Then
            Item.Visible = (sType = "L" OrElse sType = "I")
            ' IsLetterGenerated is called only when the item is visible.
            Item.Settings.Enabled = CDefBool(Item.Visible AndAlso IsLetterGenerated(GetLetter(oNode)))
        ElseIf sKey = "LetterEditRecipient" Then
            Item.Visible = (sType = "R" OrElse sType = "I" OrElse sType = "L")
        Else
            Item.Visible = False
        End If
    End Sub

    Public Sub DoTask(ByVal Key As String)
        ' The show and open tasks act on the first selected node. SetupTask makes them visible
        ' only when exactly one node is selected.
        Select Case Key
            Case "LetterShowLegalNotice"
                ShowNode(treeMain.SelectedNodes(0), NodeDetail.LegalNotice)
            Case "LetterShowResolution"
                ShowNode(treeMain.SelectedNodes(0), NodeDetail.Resolution)
            Case "LetterShowLetter"
                ShowNode(treeMain.SelectedNodes(0), NodeDetail.Letter)

            Case "LetterViewDocument"
                OpenLetterDocument(GetLetter(treeMain.SelectedNodes(0)))
            Case "LetterResolutionHistory"
                Main.App.OpenResolutionHistory(GetResolution(treeMain.SelectedNodes(0)).ResolutionID)
            Case "LetterEditRecipient"
                Main.App.OpenRecipient(GetRecipient(treeMain.SelectedNodes(0)).RecipientID)
            Case "ItemDelete"
                If MsgBox("Are you sure you want to delete the current item?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Confirm Deletion") = MsgBoxResult.Ok Then
                    DeleteSelectedNodes()
                End If
            Case Else
                MsgBox("Unhandled Task in frmLetters: " & Key, MsgBoxStyle.Critical, "Unhandled Task")
        End Select
    End Sub

    Public Sub DeleteSelectedNodes()
        ' The selection is copied to an array first so that nodes can be removed from the tree
        ' without disturbing the loop.
        Dim aoNodes(treeMain.SelectedNodes.Count - 1) As UltraWinTree.UltraTreeNode

        treeMain.SelectedNodes.CopyTo(aoNodes, 0)
        For Each oNode As UltraWinTree.UltraTreeNode In aoNodes
            Select Case oNode.Key.Substring(0, 1)
                Case "R"

            End Select
        Next
    End Sub

#End Region

    Public Property CurrentView() As LettersView
        Get
            Return miCurrentView
        End Get
        Set(ByVal Value As LettersView)
            ' Setting the same view again does not reload the tree.
            If miCurrentView <> Value Then
                miCurrentView = Value
                LoadTree()
            End If
        End Set
    End Property


#Region " Generation "
    Private Sub ProcessBatch(ByVal Command As ProcessBatchCommand, Optional ByVal oSpecificLetter As DB.LetterRow = Nothing)
        Dim iMyPrompt As MsgBoxResult
        Dim sMyCommand As String
        Dim sMyDoing As String
        Dim dtStart As DateTime
        Dim sPath As String

        'Don't select bad line item, or else we will end up unselecteing the item the user is currently viewing
        Dim oLetter As DB.LetterRow
        Dim bItemSelected As Boolean

        Dim fOpenedDoc As Boolean

        Select Case Command
            Case ProcessBatchCommand.Generate : sMyCommand = "Generate" : sMyDoing = "Generating"
            Case ProcessBatchCommand.Print : sMyCommand = "Print" : sMyDoing = "Printing"
            Case ProcessBatchCommand.Send : sMyCommand = "Send" : sMyDoing = "Sending"
            Case Else
                Throw New Exception("Unhandled ProcessBatchCommand in ProcessBatch")
        End Select

        ' Changes must be saved commited first - we can't report/print items that don't have key fields.
        If Util.HasChanges(dsMain.Letter.Columns("LetterID")) Then
            MsgBox("You must save any changes before you " & sMyCommand & " the documents.", MsgBoxStyle.Information, "Save Changes First")
            Exit Sub
        End If

        Call NavigateFactory()

        iMyPrompt = MsgBox("Are you sure you want to " & sMyCommand & " the selected Letters?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, sMyCommand & " Letters?")
        If iMyPrompt = MsgBoxResult.Cancel Then Exit Sub

        ' Taken before templates are retrieved, so the reported duration includes that step.
        dtStart = Now()
        Call RetrieveTemplates()

        Try
            pnlFactoryCommands.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            Main.App.MainForm.ProgressJobStart()

            For Each oRow As UltraWinGrid.UltraGridRow In gridLetters.Rows

                oLetter = GetLetter(oRow)

                'Don't select bad line item, or else we will end up unselecteing the item the user is viewing
                bItemSelected = False
                ' A specific letter overrides the Selected checkboxes. It is matched by row
                ' reference, so only that exact row is processed.
                If oSpecificLetter IsNot Nothing Then
                    If oLetter Is oSpecificLetter Then bItemSelected = True
                Else
                    bItemSelected = CBool(oRow.Cells("Selected").Value)
                End If

                If bItemSelected Then
                    gridLetters.ActiveRowScrollRegion.ScrollRowIntoView(oRow)

                    'Add a check to see if the Email is blank on the Letter.
                    'The DB now defaults this from the Recipient
                    If Command = ProcessBatchCommand.Send AndAlso oLetter.IsEmailNull Then
                        ' Only this letter is skipped, and the rest of the batch continues.
                        MsgBox("The letter for " & oLetter.RecipientRow.RecipientName & " can not be Emailed because the Email address is blank on the Letter.", MsgBoxStyle.Exclamation, "Letter Email Address Missing")
                        Continue For
                    End If

                    If IsMissingVote(oLetter) Then

                        iMyPrompt = MsgBox("The Letter for '" & oLetter.Addressee & "' has one or more Resolutions that are missing Vote information." & vbCrLf & _
                                           "Would you like to continue with this Letter?" & vbCrLf & _
                                           "Push Yes to continue, No to Skip this Letter or Cancel to stop processing.", _
                                           MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, "Letter is Missing Vote")

                        ' Cancel stops the whole batch, and letters already processed keep their
                        ' changes.
                        If iMyPrompt = MsgBoxResult.Cancel Then
                            Exit Sub

                        ElseIf iMyPrompt = MsgBoxResult.No Then
                            Continue For

                        ElseIf iMyPrompt = MsgBoxResult.Yes Then
                            'don't do anything, allow this code to proceed
                        End If

                    End If

                    ' If we are just printing/sending existing ones don't worry if they are already generated
                    ' Otherwise, don't generate a letter that is already generated (the user needs to delete it manually before it will be rebuilt).

                    If Command <> ProcessBatchCommand.Print AndAlso Not IsLetterGenerated(oLetter) Then
Retry:
                        ' Try to open the letter doc just in case we are resuming from a previous error
                        '   during generation. The tricky part is pulling the Word file out of the output area
                        '   and cleaning up AFTER ourself. Even if this code fails to get the Letter doc the first
                        '   time (code bug) we don't want to leave the letter open and potentially corrupted from the
                        '   previous run.
                        mfDocumentOpen = False
                        Try
                            Call GenerateWordLetter(oLetter)
                        Catch Ex As Exception
                            ' mfDocumentOpen is set by the two-argument GenerateWordLetter right
                            ' after Word opens the document, and it is cleared only after the
                            ' document is closed. A failure in between leaves it True, so
                            ' fOpenedDoc makes the batch bring Word forward at the end and the
                            ' half-built document can be seen.
                            If mfDocumentOpen Then fOpenedDoc = True
                            Select Case MsgBox("An error occurred Generating the letter for " & oLetter.RecipientRow.RecipientName & vbCrLf & vbCrLf & _
                                                Ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.AbortRetryIgnore, "Error Generating Letter")
                                Case MsgBoxResult.Abort : Exit Sub
                                Case MsgBoxResult.Retry : GoTo Retry
                            End Select
                        Finally
                            ' Refreshing in Finally keeps the grid row current even after a
                            ' failure. DoEvents lets the grid repaint between letters.
                            oRow.Refresh(UltraWinGrid.RefreshRow.FireInitializeRow)
                            Application.DoEvents()
                        End Try
                    End If

                    sPath = GetLetterSavePath(oLetter)
Retry2:
                    Try
                        ' For Generate no case matches, so only the row refresh in Finally runs.
                        Select Case Command
                            Case ProcessBatchCommand.Print
                                Call Main.App.WordPrintDocument(sPath)
                                ' Set only after the print call returns, so a failed print leaves
                                ' the letter unmarked.
                                oLetter.SentMail = Now ' Set the printed flag so the user won't print them again
                            ' The subject is the first board name, " - ", the meeting date as
                            ' abbreviated month, day, year and 12-hour time, then " Meeting". The
                            ' attachment is always named Letter.doc whatever the letter. The
                            ' sender is blank when no organizer email is found.
                            Case ProcessBatchCommand.Send

                                ' Merge the email body
                                Dim sBody As String = WordUtil.Word_MergeLetter(M2Common.Main.Master.AgencySettings.LetterEmailBody, oLetter)

                                ' Send the email
                                Call Main.Data.EmailSend(GetOrganizerEmail(moRecord), oLetter.Email, Nothing, Nothing, Main.Data.AgencySettings.BoardName(0) & " - " & Main.Data.Cache.Util.GetMeetingDate(moRecord.MeetingID, "Unknown", "MMM d, yyyy h:mm tt") & " Meeting", sBody, "Letter.doc", Util.ReadBinaryFile(sPath), CBool(M2Common.Main.Master.AgencySettings.LetterReadReceipt))
                                ' As with printing, this is set only after EmailSend returns
                                ' without an error.
                                oLetter.SentEMail = Now ' Set the Sent Email flag so the user won't send them again
                        End Select
                        Exit Try
                    Catch Ex As Exception
                        Select Case MsgBox("An error occurred " & sMyDoing & " the letter for " & oLetter.RecipientRow.RecipientName & vbCrLf & vbCrLf & Ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.AbortRetryIgnore, "Error " & sMyDoing & " Letter")
                            Case MsgBoxResult.Abort : Exit Sub
                            Case MsgBoxResult.Retry : GoTo Retry2
                        End Select
                    Finally
                        oRow.Refresh(UltraWinGrid.RefreshRow.FireInitializeRow)
                        Application.DoEvents()
                    End Try
                End If
            Next
        Finally
            ' Runs on every exit, including Exit Sub from Abort or Cancel. The panel goes back to
            ' CanSave rather than to its state before the batch.
            pnlFactoryCommands.Enabled = CanSave
            Me.Cursor = Cursors.Default
            Main.App.MainForm.ProgressJobStop()
        End Try

        ' Reached only when the loop finishes. Abort or Cancel skip this message and the Word
        ' maximize below.
        Call MsgBox("Completed " & sMyDoing & " Letters within " & Util.Duration(dtStart, Now, False), MsgBoxStyle.Information, "Batch Completed")

        ' If we had any documents open, make sure they are visible
        If fOpenedDoc Then Call Main.App.WordMaximize()

    End Sub

    ''' <summary>
    ''' Follows minutes to meeting to department to organizer user. A missing link, a null organizer
    ''' or an empty email gives "". Otherwise it returns "Full Name &lt;email&gt;", with "Unknown"
    ''' as the name fallback.
    ''' </summary>
    Private Function GetOrganizerEmail(ByVal oMinutes As DB.MinutesRow) As String
        Dim oMeeting As DB.MeetingRow = Nothing
        Dim oDept As DB.DepartmentRow = Nothing
        Dim oUser As DB.UserAccountRow = Nothing

        If oMinutes IsNot Nothing Then
            oMeeting = dsMain.Meeting.FindByMeetingID(oMinutes.MeetingID)
        End If
        If oMeeting IsNot Nothing Then
            oDept = dsMain.Department.FindByDepartmentID(oMeeting.DepartmentID)
        End If
        If oDept IsNot Nothing AndAlso Not oDept.IsOrganizerUserIDNull Then
            oUser = dsMain.UserAccount.FindByUserID(oDept.OrganizerUserID)
        End If

        If oUser IsNot Nothing AndAlso Not Util.Empty(oUser.Email) Then
            Return dsMain.Util.GetUserFullName(oUser, "Unknown") & " <" & oUser.Email & ">"
        Else
            Return ""
        End If

    End Function

    Private Sub DeleteCachedFiles()
        Dim lResponse As MsgBoxResult

        Dim lCount As Integer

        Call pnlFactoryCommands.Focus()

        lResponse = MsgBox("WARNING: This will delete the generated documents of the selected letters." & vbCrLf & _
                            "Are you sure you want to continue?", _
                            MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, _
                            "Confirm Multiple File Deletion")

        If lResponse = MsgBoxResult.Cancel Then Exit Sub
        For Each oRow As UltraWinGrid.UltraGridRow In gridLetters.Rows
            Dim oLetter As DB.LetterRow = GetLetter(oRow)

            ' Only letters that are both selected and generated are deleted and counted. Sent
            ' flags are left as they are.
            If CBool(oRow.Cells("Selected").Value) AndAlso IsLetterGenerated(oLetter) Then

                System.IO.File.Delete(GetLetterSavePath(oLetter))

                lCount += 1
                oRow.Refresh(UltraWinGrid.RefreshRow.FireInitializeRow)
                Application.DoEvents()

            End If
        Next

        If lCount > 0 Then
            Call MsgBox("The generated documents of the " & lCount & " selected letters have been deleted.", _
                            MsgBoxStyle.Information, _
                            "Delete Cached Files Complete")
        End If
    End Sub

    Private Sub ResetLetters()
        Dim lResponse As MsgBoxResult
        Dim lCount As Integer

        Call pnlFactoryCommands.Focus()

        lResponse = MsgBox("WARNING: This will mark all of the selected letters as Unsent or Unprinted." & vbCrLf & _
                            "Are you sure you want to continue?", _
                            MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, _
                            "Confirm Reset Letters")

        If lResponse = MsgBoxResult.Cancel Then Exit Sub
        For Each oRow As UltraWinGrid.UltraGridRow In gridLetters.Rows
            Dim oLetter As DB.LetterRow = GetLetter(oRow)

            If CBool(oRow.Cells("Selected").Value) Then

                ' Clears both flags whether or not the letter was generated. The change stays in
                ' the dataset until it is saved.
                oLetter.SetSentEMailNull()
                oLetter.SetSentMailNull()

                lCount += 1
                oRow.Refresh(UltraWinGrid.RefreshRow.FireInitializeRow)
                Application.DoEvents()

            End If
        Next

        If lCount > 0 Then
            Call MsgBox("The " & lCount & " selected letters have been reset.", _
                            MsgBoxStyle.Information, _
                            "Reset Letters Complete")
        End If
    End Sub

    Private Sub OpenLetterDocument(oLetter As DB.LetterRow)
        If oLetter IsNot Nothing Then
            Dim sPath As String = GetLetterSavePath(oLetter)
            ' A Nothing path is treated as a letter that has not been generated.
            If sPath Is Nothing Then
                MsgBox("The selected letter has not been generated. Please generate the Letter first and then View.", MsgBoxStyle.Exclamation, "Letter Not Generated")
            Else
                Main.App.OpenEditDocument(sPath, Nothing, "Letter for " & oLetter.RecipientRow.RecipientName, False, False, CheckDocDefaultsEnum.NoCheck, Nothing)
            End If
        End If
    End Sub

    Private Sub GenerateWordLetter(ByVal oLetter As DB.LetterRow)
        If oLetter IsNot Nothing Then

            If oLetter.RowState = DataRowState.Added Then
                ' Unsaved items do not contain the necessary key fields (LetterID) to work with generation code (even if they all correspond to this Letter)
                Throw New Exception("You can not generate an unsaved Letter.")
            End If

            Dim sLetterPath As String

            Dim oGrid As UltraWinGrid.UltraGridRow

            ' The grid row is required because its Document cell shows progress, so a letter not
            ' in the grid cannot be generated.
            oGrid = Grid_FindRow(gridLetters, "LetterID", oLetter.LetterID)
            If oGrid Is Nothing Then Throw New Exception("Unable to locate Grid row for the Letter.")

            ' Get the progress cell from the genericly named Document field
            moProgressCell = oGrid.Cells("Document")

            ' Create the generated Doc buffer path in the Letter work folder.
            sLetterPath = Main.Data.CreateNewWorkFile(DataFileType.Letter, oLetter.LetterID, "doc")

            ' Set before generation and not cleared afterwards, so it keeps pointing at the last
            ' letter generated.
            moGenLetter = oLetter

            Call ProgressUpdate("Generating Letter for " & oLetter.RecipientRow.RecipientName, -1)

            ' If this throws, the move below is skipped and the permanent file is not touched.
            Call GenerateWordLetter(oLetter, sLetterPath)

            ' Move the local copy to the permanent storage spot
            Call Util.MoveFile(sLetterPath, Main.Data.GetSaveFilePath(DataFileType.Letter, oLetter.LetterID, "doc"), True)
        End If
    End Sub

    Private Sub GenerateWordLetter(oLetter As DB.LetterRow, sWorkPath As String)
        If M2Common.Main.Master.AgencySettings.EnableFastGeneration Then


            ' All linked resolutions and legal notices are retrieved into the cache before the
            ' generator runs.
            For Each oItem As DB.LetterItemRow In oLetter.GetLetterItemRows
                If Not oItem.IsResolutionIDNull Then RetrieveResolution(oItem.ResolutionID)
                If Not oItem.IsLegalNoticeIDNull Then RetrieveLegalNotice(oItem.LegalNoticeID)
            Next

            ' Letter type 20 uses the Ordinance template set, and every other type uses the Letter
            ' set.
            Dim generateType As TemplateSetDocType = IIf(oLetter.LetterTypeID = LetterType.LegalNoticeLetter, TemplateSetDocType.Ordinance, TemplateSetDocType.Letter)
            Dim generateParams As GenerateParams = New GenerateParams
            dsMain.Merge(Main.Data.LegiFileTypeGet(0))
            M2Generator.GenerateMinutesOrAgendaOrLetter(New AMClientGeneratorInterop(New MinuteTraqMisc.NewApiModelsForOldGenerator(dsMain)), sWorkPath, generateType, oLetter.LetterID, generateParams, dsMain)
            ' The Word path below is skipped, so mfDocumentOpen stays False on this path.
            Exit Sub
        End If

        Dim oMeeting As DB.MeetingRow = Main.Data.Cache.Meeting.FindByMeetingID(moRecord.MeetingID)
        ' Throws if the meeting is not in the cache, since oMeeting is used without a check.
        Dim oLocation As DB.MeetingLocationRow = Main.Data.Cache.MeetingLocation.FindByMeetingLocationID(oMeeting.MeetingLocationID)

        Dim oWordDoc As Microsoft.Office.Interop.Word.Document

        Call ProgressUpdate("Copying Letter Template")
        ' Overwrite is on so that a work file left by an earlier failed run is replaced by a fresh
        ' template.
        System.IO.File.Copy(GetTemplatePath(oLetter, TemplateType.Letter, 0), sWorkPath, True)

        Call ProgressUpdate("Opening Letter with Microsoft Word")
        oWordDoc = Main.App.WordOpenDocument(sWorkPath, "Letter " & oLetter.LetterID, True, False)
        mfDocumentOpen = True

        Call WordUtil.Word_FixSelectionBug(oWordDoc)
        Call WordUtil.Word_CheckDocumentDefaults(oWordDoc, "doc", True)

        If oLetter.SignOff Then
            Call GenerateSignOffSheet(oWordDoc, oLetter)
        End If

        Dim oItems() As DB.LetterItemRow = oLetter.GetLetterItemRows
        ' Items are written in the order given by LetterItemComparer, not in row order.
        Array.Sort(oItems, Main.Data.Cache.LetterItemComparer())
        For Each oItem As DB.LetterItemRow In oItems
            ' An item with both IDs is generated as a resolution only, and one with neither is
            ' skipped.
            If Not oItem.IsResolutionIDNull Then
                Call GenerateLetterResolution(oWordDoc, oItem)
            ElseIf Not oItem.IsLegalNoticeIDNull Then
                Call GenerateLetterLegalNotice(oWordDoc, oItem)
            End If
        Next

        Call ProgressUpdate("Fixing Headers and Footers", 10)
        ' The count passed is 2 when the sign-off sheet was inserted ahead of the items, otherwise
        ' 1.
        Call WordUtil.Word_FixHeaders(oWordDoc, CInt(IIf(oLetter.SignOff, 2, 1)))

        Call MergeLetterFields(oWordDoc, oLetter, oMeeting, oLocation)

        Call ProgressUpdate("Saving and Closing Document", 4)
        ' wdFormatDocument writes the binary .doc format, matching the "doc" extension of the work
        ' and save files.
        oWordDoc.SaveAs(sWorkPath, Microsoft.Office.Interop.Word.WdSaveFormat.wdFormatDocument, , , False)
        oWordDoc.Close()

        ' Reached only after a successful close, so any earlier exception leaves the flag True.
        mfDocumentOpen = False
        Call ProgressUpdate("Finished Generating Letters", 100)
        Exit Sub
    End Sub


    Private Sub GenerateLetterResolution(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oLetItem As DB.LetterItemRow)
        Dim oResolution As DB.ResolutionRow
        Dim oMinutesItem As DB.MinutesItemRow
        Call ProgressUpdate("Retrieving Resolution " & oLetItem.ResolutionID, 10)
        ' Retrieved first so that the cache lookup below can find it. A resolution still not
        ' cached throws.
        Call RetrieveResolution(oLetItem.ResolutionID)

        oResolution = Main.Data.Cache.Resolution.FindByResolutionID(oLetItem.ResolutionID)
        If oResolution Is Nothing Then Throw New Exception("Unable to retrieve Resolution " & oLetItem.ResolutionID)
        oMinutesItem = FindMinutesItem(oResolution)

        Call ProgressUpdate("Inserting Resolution " & Main.Data.Cache.Util.GetResolutionNum(oResolution, False))
        Dim oRngInsert As Microsoft.Office.Interop.Word.Range = WordUtil.Word_GetInsertRange(oDoc)
        Call WordUtil.Word_MergeMinutesItem(oDoc, oRngInsert, oMinutesItem, GetTemplatePath(oLetItem.LetterRow, TemplateType.Resolution, oResolution.LegiFileTypeID))
        Call WordUtil.Word_MergeResolution(oRngInsert, oResolution, moRecord.MeetingRowByMeetingMinutes, oMinutesItem)
        Call WordUtil.Word_MergeMotion(oRngInsert, "Resolution " & Main.Data.Cache.Util.GetResolutionNum(oResolution, True), MinuteTraqMisc.Enums.MinutesItemType.Business, Main.Data.Cache.Util.GetLegiFileType(oMinutesItem), miMeetingGroupID, False, oMinutesItem)

    End Sub
#End Region


End Class
