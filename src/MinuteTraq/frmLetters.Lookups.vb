' Supports the minutes letters form: it finds or creates letters and letter items in dsMain, turns
' tree node keys back into data rows, fills the computed cells of both grids, and moves between
' meetings and tree nodes. Node keys start with a type letter (R, L, I, F or N) followed by IDs;
' the Get* functions branch on that letter and SplitKey reads the two dash-separated IDs.
' CreateLetter reuses an existing item for a resolution and recipient, or else attaches a new item
' to that recipient's official letter for these minutes, asking once per resolution what to do
' when that letter was already sent. moRecord must be set before FindLetter, FindMinutesItem,
' NavigateMinutes or GetDetailInfo run, because each reads its MinutesID or MeetingID. Option
' Compare Text makes the key-letter Select Case tests case-insensitive.
Option Compare Text
Option Explicit On
Option Strict Off

Imports M2Common
Imports M2Common.DB_1_0
Imports M2Common.Util
Imports System.IO
Imports System.Reflection
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid

Imports MinuteTraq.MTCUtil

Partial Public Class frmLetters
    Inherits GarnoDor.Controls.Form

#Region "Data Record"

    ''' <summary>
    ''' The minutes being edited; its MinutesID scopes the FindLetter and FindMinutesItem queries,
    ''' and its MeetingID is the starting point for NavigateMinutes.
    ''' </summary>
    Private moRecord As MinutesRow

#End Region

#Region "Controls"

   ''' <summary>
   ''' Holds the user's answer to the "letter already sent" prompt, keyed by resolution ID, so one
   ''' prompt covers every recipient of that resolution. Entries are not cleared here, so a later
   ''' call for the same resolution reuses the earlier answer, Cancel included.
   ''' </summary>
   Private moNewResoLetterSelectedChoice As New Dictionary(Of Long, MsgBoxResult)

   ''' <summary>
   ''' Returns the letter item that ties the resolution to the recipient's official letter, creating
   ''' the letter and the item when needed. Returns Nothing when oResolution is Nothing or the user
   ''' cancels. oRecipient is read unchecked, so it must not be Nothing.
   ''' </summary>
   Private Function CreateLetter(ByVal oResolution As ResolutionRow, ByVal oRecipient As RecipientRow) As LetterItemRow

      If oResolution Is Nothing Then Return Nothing

      Dim oLetterItem As LetterItemRow
      Dim oLetter As LetterRow

      ' An existing item ends the call at once, with no prompt and no new row.
      oLetterItem = FindLetterItem(oResolution.ResolutionID, oRecipient.RecipientID)
      If Not oLetterItem Is Nothing Then

         'This resolution is already attached to a letter for this recipient
         Return oLetterItem

      Else

         ' FindLetter returns an unsaved (Added) letter if there is one, otherwise the one with
         ' the highest LetterID.
         oLetter = FindLetter(oRecipient.RecipientID, LetterType.Official)

         If oLetter Is Nothing Then

            'No Letter Exists record for this recipient, create a new one
            oLetter = CreateLetter(oRecipient, LetterType.Official)

         Else

             'Are there any sent values?
             If Not oLetter.IsSentEMailNull OrElse Not oLetter.IsSentMailNull Then

                ' The prompt is reached only when the letter has a mail or email timestamp; a
                ' letter with neither is reused silently.
                Dim iLetterChoice As MsgBoxResult
                'Found an existing letter, prompt user for their action
                If moNewResoLetterSelectedChoice.ContainsKey(oResolution.ResolutionID) Then
                   ' Example: the user answered Yes for the first recipient of resolution 100, so
                   ' a second recipient of resolution 100 also gets a new letter without being
                   ' asked.
                   iLetterChoice = moNewResoLetterSelectedChoice(oResolution.ResolutionID)
                Else
                   iLetterChoice = MsgBox("WARNING: A Letter was already sent to this Recipient." & ControlChars.NewLine & _
                          "Would you like to create a NEW Letter?" & ControlChars.NewLine & _
                          "YES - Create a new letter for each recipient" & ControlChars.NewLine & "NO - Append to the existing letter of each recipient and clear the timestamps", _
                          MsgBoxStyle.YesNoCancel, _
                          "Letter Already Sent")
                   moNewResoLetterSelectedChoice(oResolution.ResolutionID) = iLetterChoice
                End If
                Select Case iLetterChoice
                   Case MsgBoxResult.Yes
                      ' Yes: the new item goes on a fresh official letter and the sent letter is
                      ' left untouched.
                      oLetter = CreateLetter(oRecipient, LetterType.Official)
                   Case MsgBoxResult.No
                      ' No: both timestamps are cleared so the existing letter counts as unprinted
                      ' and unsent again and shows that way in gridLetters.
                      oLetter.SetSentEMailNull()
                      oLetter.SetSentMailNull()
                   Case MsgBoxResult.Cancel
                      Return Nothing
                End Select

             End If

         End If

         'Create a new Letter Item
         oLetterItem = dsMain.LetterItem.NewLetterItemRow
         oLetterItem.LetterID = oLetter.LetterID
         ' The new item is numbered one above the letter's current highest ItemNum, so the first
         ' item on a letter is 1.
         oLetterItem.ItemNum = GetNextLetterItemNum(oLetter)
         oLetterItem.ResolutionID = oResolution.ResolutionID
         ' The row is added to dsMain before AddNode so the new item is already in the table when
         ' its tree node is built.
         dsMain.LetterItem.AddLetterItemRow(oLetterItem)
         AddNode(oLetterItem)
         Return oLetterItem

      End If

   End Function

   ''' <summary>
   ''' Overload for a ResolutionRecipient link row. The two-argument overload performs the same
   ''' lookup again, so the check here only saves that call.
   ''' </summary>
   Private Function CreateLetter(ByVal oResRecip As ResolutionRecipientRow) As LetterItemRow

      Dim oLetterItem As LetterItemRow = FindLetterItem(oResRecip)
      If Not oLetterItem Is Nothing Then
         Return oLetterItem
      Else
         oLetterItem = CreateLetter(oResRecip.ResolutionRow, oResRecip.RecipientRow)
         Return oLetterItem
      End If

   End Function

   Private Sub cmdStartCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStartCreate.Click
      ShowMissing()
   End Sub

   Private Sub cmdStartFactory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStartFactory.Click
      NavigateFactory()
   End Sub

   ''' <summary>
   ''' Ticks Selected on every row gridLetters enumerates.
   ''' </summary>
   Private Sub lnkSelectAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSelectAll.LinkClicked

      Dim orows As RowEnumerator = gridLetters.Rows.GetEnumerator
      Do While orows.MoveNext
         orows.Current.Cells("Selected").Value = True
      Loop

   End Sub

   ''' <summary>
   ''' Sets Selected to true only for letters that ask for mail and have no SentMail time, and
   ''' clears it on all the others. Column 0 is read as the LetterID.
   ''' </summary>
   Private Sub lnkSelectToBePrinted_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSelectToBePrinted.LinkClicked

      Dim orows As RowEnumerator = gridLetters.Rows.GetEnumerator
      Do While orows.MoveNext
         Dim oRow As UltraGridRow = orows.Current
         Dim oLetter As LetterRow = dsMain.Letter.FindByLetterID(Nz(oRow.Cells(0).Value, 0))
         oRow.Cells("Selected").Value = IsLetterUnMailed(oLetter)
      Loop

   End Sub

   ''' <summary>
   ''' Same as the mail selection, but for letters that ask for email and have no SentEMail time.
   ''' </summary>
   Private Sub lnkSelectToBeEmailed_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSelectToBeEmailed.LinkClicked

      Dim orows As RowEnumerator = gridLetters.Rows.GetEnumerator
      Do While orows.MoveNext
         Dim oRow As UltraGridRow = orows.Current
         Dim oLetter As LetterRow = dsMain.Letter.FindByLetterID(Nz(oRow.Cells(0).Value, 0))
         oRow.Cells("Selected").Value = IsLetterUnEmailed(oLetter)
      Loop

   End Sub

   Private Sub lnkSelectNone_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSelectNone.LinkClicked

      Dim orows As RowEnumerator = gridLetters.Rows.GetEnumerator
      Do While orows.MoveNext
         orows.Current.Cells("Selected").Value = False
      Loop

   End Sub

   ''' <summary>
   ''' Fills the computed Document, MailStatus and EmailStatus cells and the row colour of one
   ''' letter. For each channel the precedence is: sent timestamp, then missing-address error, then
   ''' pending, then not requested.
   ''' </summary>
   Private Sub gridLetters_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridLetters.InitializeRow

      Dim oLetter As LetterRow
      Dim bMail As Boolean
      Dim bEmail As Boolean

      oLetter = GetLetter(e.Row)

      ' A letter is shown as Available only when its saved .doc file exists on disk.
      If GetLetterSavePath(oLetter) Is Nothing Then
         e.Row.Cells("Document").Value = "Not Available"
      Else
         e.Row.Cells("Document").Value = "Available"
      End If

      ' Example: with SentMail set, the cell shows the date, the tooltip shows the date and time,
      ' and the text is grey.
      If Not oLetter.IsSentMailNull Then

         e.Row.Cells("MailStatus").Value = oLetter.SentMail.ToShortDateString
         e.Row.Cells("MailStatus").ToolTipText = oLetter.SentMail.ToShortDateString & " " & oLetter.SentMail.ToShortTimeString
         e.Row.Cells("MailStatus").Appearance.ForeColor = Color.Gray

      Else

         If oLetter.SendMail AndAlso (oLetter.IsAddress1Null OrElse oLetter.IsCityNull OrElse oLetter.IsStateNull OrElse oLetter.IsZipNull) Then
            e.Row.Cells("MailStatus").Value = "Address Error"
            e.Row.Cells("MailStatus").Appearance.ForeColor = Color.Red
            bMail = True
         ElseIf oLetter.SendMail Then
            e.Row.Cells("MailStatus").Value = "Unprinted"
            e.Row.Cells("MailStatus").Appearance.ForeColor = System.Drawing.Color.Empty
            bMail = True
         Else
            e.Row.Cells("MailStatus").Value = "Not Requested"
            e.Row.Cells("MailStatus").Appearance.ForeColor = Color.Gray
         End If

      End If

      '***************************
      'EMAIL
      '***************************

      If Not oLetter.IsSentEMailNull Then

         e.Row.Cells("EmailStatus").Value = oLetter.SentEMail.ToShortDateString
         e.Row.Cells("EmailStatus").ToolTipText = oLetter.SentEMail.ToShortDateString & " " & oLetter.SentEMail.ToShortTimeString
         e.Row.Cells("EmailStatus").Appearance.ForeColor = Color.Gray

      Else

         ' Only a null email address is checked; its format is not.
         If oLetter.SendEmail AndAlso oLetter.IsEmailNull Then
            e.Row.Cells("EmailStatus").Value = "Email Address Missing"
            e.Row.Cells("EmailStatus").Appearance.ForeColor = Color.Red
            bEmail = True
         ElseIf oLetter.SendEmail Then
            e.Row.Cells("EmailStatus").Value = "Unsent"
            e.Row.Cells("EmailStatus").Appearance.ForeColor = System.Drawing.Color.Empty
            bEmail = True
         Else
            e.Row.Cells("EmailStatus").Value = "Not Requested"
            e.Row.Cells("EmailStatus").Appearance.ForeColor = Color.Gray
         End If

      End If

      ' A missing vote on any resolution item turns the row red. Otherwise the row is dark green
      ' while mail or email is still outstanding, and grey when everything is sent or not
      ' requested. Example: SendMail true, no SentMail and all votes present gives dark green.
      If IsMissingVote(oLetter) Then
         e.Row.Appearance.ForeColor = Color.Red
      Else
         e.Row.Appearance.ForeColor = _
            IIf(bMail OrElse bEmail, Color.DarkGreen, Color.Gray)
      End If

   End Sub

   Private Sub cmdFactoryGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFactoryGenerate.Click
      ' Generate, Print and Send all go through ProcessBatch with only the command changed and
      ' Nothing as the second argument.
      ProcessBatch(ProcessBatchCommand.Generate, Nothing)
   End Sub

   Private Sub cmdFactoryView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFactoryView.Click
      ' Works on the grid's active row. GetLetter returns Nothing when no row is active.
      OpenLetterDocument(GetLetter(gridLetters.ActiveRow))
   End Sub

   Private Sub cmdFactoryPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFactoryPrint.Click
      ProcessBatch(ProcessBatchCommand.Print, Nothing)
   End Sub

   Private Sub cmdFactorySend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFactorySend.Click
      ProcessBatch(ProcessBatchCommand.Send, Nothing)
   End Sub

   ''' <summary>
   ''' Fills Title, Resolution and Status for one item, using its resolution if it has one, else its
   ''' legal notice, else placeholder text.
   ''' </summary>
   Private Sub gridLetterItem_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridLetterItem.InitializeRow

      Dim oItem As LetterItemRow
      oItem = GetLetterItem(e.Row)

      If Not oItem.IsResolutionIDNull Then
         Dim oMinutesItem As MinutesItemRow = FindMinutesItem(oItem.ResolutionRow)
         e.Row.Cells("Title").Value = oItem.ResolutionRow.ShortTitle
         e.Row.Cells("Resolution").Value = Main.Data.Cache.Util.GetResolutionNum(oItem.ResolutionRow, False)
         e.Row.Cells("Status").Value = oItem.ResolutionRow.ResolutionStatusRow.ResolutionStatusName
         ' For resolutions, the vote result from these minutes replaces the resolution's status
         ' name once a vote has been recorded.
         If Not oMinutesItem Is Nothing AndAlso Not oMinutesItem.IsVoteResultIDNull Then
            e.Row.Cells("Status").Value = oMinutesItem.VoteResultRow.VoteResultName
         End If
      ElseIf Not oItem.IsLegalNoticeIDNull Then
         e.Row.Cells("Title").Value = oItem.LegalNoticeRow.ShortTitle

         If oItem.LegalNoticeRow.IsOriginResolutionIDNull Then
            e.Row.Cells("Resolution").Value = String.Empty
         Else
            ' A legal notice that came from a resolution shows that resolution's number; any other
            ' legal notice leaves the cell empty.
            e.Row.Cells("Resolution").Value = Main.Data.Cache.Util.GetResolutionNum(oItem.LegalNoticeRow.ResolutionRow, False)
         End If
         e.Row.Cells("Status").Value = oItem.LegalNoticeRow.LegalNoticeStatusRow.LegalNoticeStatusName

      Else
         e.Row.Cells("Title").Value = "Unknown Item"
         e.Row.Cells("Resolution").Value = "???"
         e.Row.Cells("Status").Value = "???"
      End If

   End Sub

   ''' <summary>
   ''' Reads keys made of a type letter, a first ID, a dash and a second ID. Example: for "U100-1",
   ''' IndexOf finds the dash at 4, so Key1 = Substring(1, 3) = "100" and Key2 = "1". The search
   ''' starts at index 2, so the first ID must have at least one character. The strings become Long
   ''' through implicit conversion under Option Strict Off, so non-numeric parts throw.
   ''' </summary>
   Private Sub SplitKey(ByVal Key As String, ByRef Key1 As Long, ByRef Key2 As Long)

      Dim iSepPos As Integer

      'Expects a keys like: U100-1
      iSepPos = Key.IndexOf("-", 2)
      ' IndexOf returns -1 when there is no dash, which this check turns into an exception.
      If iSepPos <= 0 Then Throw New Exception("No separator found or invalid Key in SplitKey.")

      Key1 = Key.Substring(1, iSepPos - 1)
      Key2 = Key.Substring(iSepPos + 1)

   End Sub

   Private Sub SplitKey(ByVal oNode As UltraTreeNode, ByRef Key1 As Long, ByRef Key2 As Long)
      SplitKey(oNode.Key, Key1, Key2)
   End Sub

   ''' <summary>
   ''' Finds the resolution's item within the current minutes only. DataViewRowState.CurrentRows
   ''' leaves out deleted rows.
   ''' </summary>
   Public Function FindMinutesItem(ByVal oResolution As ResolutionRow) As MinutesItemRow

      If oResolution Is Nothing Then Return Nothing

      Return FindRow(dsMain.MinutesItem, "MinutesID=" & moRecord.MinutesID & _
          " AND ResolutionID=" & oResolution.ResolutionID, Nothing, DataViewRowState.CurrentRows)

   End Function

   ''' <summary>
   ''' Gathers the attachments of the child items directly under oItem, in ItemNum order. Children
   ''' without an AttachmentID are skipped, and the list is returned as a typed AttachmentRow array.
   ''' </summary>
   Private Function GetAttachments(ByVal oItem As MinutesItemRow) As AttachmentRow()

      Dim oAttachments As New ArrayList
      Dim oRows() As MinutesItemRow = dsMain.MinutesItem.Select("ParentItemID=" & oItem.MinutesItemID, "ItemNum")
      Dim iRow As Integer
      Dim oRow As MinutesItemRow
      For iRow = 0 To oRows.Length - 1
         oRow = oRows(iRow)
         If Not oRow.IsAttachmentIDNull Then
            oAttachments.Add(dsMain.Attachment.FindByAttachmentID(oRow.AttachmentID))
         End If
      Next
      Return oAttachments.ToArray(GetType(AttachmentRow))

   End Function

   ''' <summary>
   ''' Scans the items for this legal notice and returns the first one whose letter belongs to the
   ''' recipient. The letter's type and minutes are not checked.
   ''' </summary>
   Public Function FindLetterItem(ByVal iLegalNoticeID As Integer, ByVal iRecipientID As Integer) As LetterItemRow
      For Each oBill As LetterItemRow In dsMain.LetterItem.Select("LegalNoticeID=" & iLegalNoticeID)
         If oBill.LetterRow.RecipientID = iRecipientID Then Return oBill
      Next
      Return Nothing
   End Function

   ''' <summary>
   ''' Resolution version of the scan above. The two overloads differ only in the type of the first
   ''' parameter (Long here, Integer above).
   ''' </summary>
   Public Function FindLetterItem(ByVal iResolutionID As Long, ByVal iRecipientID As Integer) As LetterItemRow
      For Each oBill As LetterItemRow In dsMain.LetterItem.Select("ResolutionID=" & iResolutionID)
         If oBill.LetterRow.RecipientID = iRecipientID Then Return oBill
      Next
      Return Nothing
   End Function

   Public Function FindLetterItem(ByVal oResRecip As ResolutionRecipientRow) As LetterItemRow
      Return FindLetterItem(oResRecip.ResolutionID, oResRecip.RecipientID)
   End Function

   ''' <summary>
   ''' Returns the recipient's letter of the given type within these minutes. Example: saved letters
   ''' 12 and 15 give 15, but an Added row is returned as soon as one is found. Returns Nothing when
   ''' there is no match.
   ''' </summary>
   Public Function FindLetter(ByVal iRecipientID As Long, ByVal iLetterTypeID As LetterType) As LetterRow

      Dim oBill As LetterRow
      Dim oFound As LetterRow = Nothing

      For Each oBill In dsMain.Letter.Select("MinutesID=" & moRecord.MinutesID & _
          " AND RecipientID=" & iRecipientID & " AND LetterTypeID=" & iLetterTypeID)
         If oBill.RowState = DataRowState.Added Then
            Return oBill
         ElseIf oFound Is Nothing OrElse oBill.LetterID > oFound.LetterID Then
            oFound = oBill
         End If
      Next
      Return oFound

   End Function

   ''' <summary>
   ''' "Generated" means the saved .doc exists on disk, not that a database flag is set.
   ''' </summary>
   Private Function IsLetterGenerated(ByVal oLetter As LetterRow) As Boolean
      Return Not GetLetterSavePath(oLetter) Is Nothing
   End Function

   ''' <summary>
   ''' A letter is unsent while either channel is still outstanding.
   ''' </summary>
   Private Function IsLetterUnsent(ByVal oLetter As LetterRow) As Boolean
      Return IsLetterUnEmailed(oLetter) OrElse IsLetterUnMailed(oLetter)
   End Function

   Private Function IsLetterUnEmailed(ByVal oLetter As LetterRow) As Boolean
      Return oLetter.SendEmail AndAlso oLetter.IsSentEMailNull
   End Function

   Private Function IsLetterUnMailed(ByVal oLetter As LetterRow) As Boolean
      Return oLetter.SendMail AndAlso oLetter.IsSentMailNull
   End Function

   ''' <summary>
   ''' Counts as missing when the resolution has no item in these minutes or the item has no vote
   ''' result.
   ''' </summary>
   Private Function IsMissingVote(ByVal oResolution As ResolutionRow) As Boolean
      Dim oItem As MinutesItemRow = FindMinutesItem(oResolution)
      Return (oItem Is Nothing OrElse oItem.IsVoteResultIDNull)
   End Function

   ''' <summary>
   ''' True when any resolution item on the letter lacks a vote. Legal-notice items are ignored, and
   ''' a letter with no items returns False.
   ''' </summary>
   Private Function IsMissingVote(ByVal oLetter As LetterRow) As Boolean

      Dim oLetterItems() As LetterItemRow = oLetter.GetLetterItemRows()
      Dim iLetterItem As Integer
      Dim oLetterItem As LetterItemRow

      For iLetterItem = 0 To oLetterItems.Length - 1
         oLetterItem = oLetterItems(iLetterItem)
         If Not oLetterItem.IsResolutionIDNull AndAlso _
            IsMissingVote(oLetterItem.ResolutionRow) Then
            Return True
         End If
      Next

      Return False

   End Function

   Private Function GetRecipient(ByVal oNode As UltraTreeNode) As RecipientRow

      Dim strType As String

      strType = oNode.Key.Substring(0, 1)

      Select Case strType
         Case "R" : Return GetResolutionRecipient(oNode).RecipientRow
         Case "L" : Return GetLetter(oNode).RecipientRow
         Case "I" : Return GetLetterItem(oNode).LetterRow.RecipientRow
         Case "F"
            Throw New Exception("You can not get a single Recipient from a Legislative File node.")
         Case Else
            Throw New Exception("Unhandled Node Type in Get Recipient.")
      End Select

   End Function

   Private Function GetResolution(ByVal oNode As UltraTreeNode) As ResolutionRow

      Dim strType As String

      strType = oNode.Key.Substring(0, 1)

      Select Case strType
         ' An F key holds only the resolution ID after the letter, e.g. "F100" gives 100.
         Case "F" : Return dsMain.Resolution.FindByResolutionID(oNode.Key.Substring(1))
         Case "R" : Return GetResolutionRecipient(oNode).ResolutionRow
         Case "I" : Return GetLetterItem(oNode).ResolutionRow
         Case Else
            Throw New Exception("Unhandled Node Type in Get Resolution.")
      End Select

   End Function

   Private Function GetLegalNotice(ByVal oNode As UltraTreeNode) As LegalNoticeRow

      Dim strType As String

      strType = oNode.Key.Substring(0, 1)

      Select Case strType
         ' An N key holds only the legal notice ID after the letter.
         Case "N" : Return dsMain.LegalNotice.FindByLegalNoticeID(oNode.Key.Substring(1))
         Case "I" : Return GetLetterItem(oNode).LegalNoticeRow
         Case Else
            Throw New Exception("Unhandled Node Type in Get LegalNotice.")
      End Select

   End Function

   ''' <summary>
   ''' An R key holds the resolution ID and the recipient ID, e.g. "R100-7".
   ''' </summary>
   Private Function GetResolutionRecipient(ByVal oNode As UltraTreeNode) As ResolutionRecipientRow

      Dim lResolutionID As Long
      Dim lRecipientID As Long

      SplitKey(oNode, lResolutionID, lRecipientID)
      Return dsMain.ResolutionRecipient.FindByResolutionIDRecipientID(lResolutionID, lRecipientID)

   End Function

   Private Function GetLetterItem(ByVal oNode As UltraTreeNode) As LetterItemRow

      Dim lLetterID As Long
      Dim lItemID As Long

      SplitKey(oNode, lLetterID, lItemID)
      Return dsMain.LetterItem.FindByLetterIDItemNum(lLetterID, lItemID)

   End Function

   ''' <summary>
   ''' List view items keep the same key format in Tag instead of in a node key.
   ''' </summary>
   Private Function GetLetterItem(ByVal oItem As ListViewItem) As LetterItemRow

      Dim lLetterID As Long
      Dim lItemID As Long

      SplitKey(CStr(oItem.Tag), lLetterID, lItemID)
      Return dsMain.LetterItem.FindByLetterIDItemNum(lLetterID, lItemID)

   End Function

   ''' <summary>
   ''' Grid rows carry the key in the LetterID and ItemNum cells; null cells are turned into 0
   ''' before the lookup.
   ''' </summary>
   Private Function GetLetterItem(ByVal oRow As UltraGridRow) As LetterItemRow
      If oRow Is Nothing Then Return Nothing
      Return dsMain.LetterItem.FindByLetterIDItemNum( _
         Nz(oRow.Cells("LetterID").Value, 0), _
         Nz(oRow.Cells("ItemNum").Value, 0))
   End Function

   Private Function GetLetter(ByVal oNode As UltraTreeNode) As LetterRow

      Dim strType As String

      strType = oNode.Key.Substring(0, 1)

      Select Case strType
         ' An L key holds only the LetterID after the letter.
         Case "L" : Return dsMain.Letter.FindByLetterID(oNode.Key.Substring(1))
         Case "I" : Return GetLetterItem(oNode).LetterRow
         Case Else
            Throw New Exception("Unhandled Node Type in Get Resolution.")
      End Select

   End Function

   Private Function GetLetter(ByVal oRow As UltraGridRow) As LetterRow
      If oRow Is Nothing Then Return Nothing
      Return dsMain.Letter.FindByLetterID(Nz(oRow.Cells("LetterID").Value, 0))
   End Function

   ''' <summary>
   ''' Returns the letter's saved .doc path only when the file exists, otherwise Nothing. The
   ''' Document column and IsLetterGenerated rely on this null test.
   ''' </summary>
   Private Function GetLetterSavePath(ByVal oLetter As LetterRow) As String

      Dim strTest As String

      If oLetter Is Nothing Then Return Nothing
      strTest = Main.Data.GetSaveFilePath(DataFileType.Letter, oLetter.LetterID, "doc")
      If File.Exists(strTest) Then Return strTest
      Return Nothing

   End Function

   ''' <summary>
   ''' Same as GetLetterSavePath, but for the working copy's path.
   ''' </summary>
   Private Function GetLetterWorkPath(ByVal oLetter As LetterRow) As String

      Dim strTest As String

      If oLetter Is Nothing Then Return Nothing
      strTest = Main.Data.GetWorkFilePath(DataFileType.Letter, oLetter.LetterID, "doc")
      If File.Exists(strTest) Then Return strTest
      Return Nothing

   End Function

   Private Function GetNextLetterItemNum(ByVal oLetter As LetterRow) As Integer
      ' MAX over no rows returns DBNull, which Nz turns into 0, so an empty letter gets 1. Items
      ' 1, 2 and 3 give 4.
      Return 1 + Nz(dsMain.LetterItem.Compute("MAX(ItemNum)", "LetterID=" & oLetter.LetterID), 0)
   End Function

   ''' <summary>
   ''' Opens the meeting nearest by date in the cache: earlier ones for a negative direction (newest
   ''' first via DESC), later ones otherwise (oldest first via ASC). If there is no such meeting, or
   ''' the current meeting is not cached, only the asterisk sound plays.
   ''' </summary>
   Public Sub NavigateMinutes(iDirection As Integer)

      Dim oCurrent As MeetingRow = Main.Data.Cache.Meeting.FindByMeetingID(moRecord.MeetingID)
      Dim oRows() As MeetingRow

      If Not oCurrent Is Nothing Then
         If iDirection < 0 Then
            oRows = Main.Data.Cache.Meeting.Select("MeetingDate < " & SQLDateTime(oCurrent.MeetingDate), "MeetingDate DESC")
         Else
            oRows = Main.Data.Cache.Meeting.Select("MeetingDate > " & SQLDateTime(oCurrent.MeetingDate), "MeetingDate ASC")
         End If
         If Not (oRows Is Nothing Or oRows.Length = 0) Then
            OpenRecord(0, oRows(0).MeetingID)
            Exit Sub
         End If
      End If

      'There are not any more records
      StandardUtil.PlaySound(ApplicationSound.Asterisk)

   End Sub

   Public Sub NavigateStart()
      SetupTab("Start", Nothing, "Getting Started", "Easy steps to get your Letters started.")
   End Sub

   ''' <summary>
   ''' Re-initializing the grid fires InitializeRow again, so statuses and colours reflect the
   ''' latest letter data.
   ''' </summary>
   Public Sub NavigateFactory()
      SetupTab("Factory", "Factory.png", "Letter Factory", "Generate, View, Mail and Email Letters.")
      InfragisticsUtil.Grid_ReInitializeAll(gridLetters)
   End Sub

   ''' <summary>
   ''' Moves the tree selection one node up or down. Going back, the previous sibling is expanded
   ''' first so PrevNode can land inside its children; going forward, the active node is expanded so
   ''' NextNode steps into its first child. The sound plays when the active node does not change,
   ''' such as at either end of the tree.
   ''' </summary>
   Public Sub NavigateItem(iDirection As Integer)

      Dim oCurrent As UltraTreeNode
      Dim oSibling As UltraTreeNode

      With treeMain

         If .Nodes.Count <> 0 AndAlso Not .ActiveNode Is Nothing Then
            oCurrent = .ActiveNode
            If iDirection < 0 Then
               If Not .ActiveNode Is Nothing Then
                  oSibling = .ActiveNode.GetSibling(NodePosition.Previous)
                  If Not oSibling Is Nothing Then oSibling.Expanded = True
               End If
               .PerformAction(UltraTreeAction.PrevNode, False, False)
            Else
               .ActiveNode.Expanded = True
               .PerformAction(UltraTreeAction.NextNode, False, False)
            End If
            If Not .ActiveNode Is oCurrent Then Exit Sub
         End If

      End With

      StandardUtil.PlaySound(ApplicationSound.Asterisk)
   End Sub

   ''' <summary>
   ''' Title defaults to the form caption and Info to empty; SummarizeMinutes then gets both by
   ''' reference to fill in.
   ''' </summary>
   Public Sub GetDetailInfo(ByRef Title As String, ByRef Info As String)
      Title = Text
      Info = String.Empty
      Main.App.SummarizeMinutes(moRecord, Title, Info)
   End Sub

#End Region

End Class
