' Fills letter documents in Word and handles the recipient buttons of the letters form. The merge
' fills in meeting, agency, letter and recipient fields, builds a summary of the letter's
' legislative items, appends legal notice pages and puts a sign-off sheet at the front in its own
' section. A weighted progress counter is reset by calling ProgressUpdate with a negative
' increment and is then advanced by each merge step, so the reset must come before any positive
' step or the percentage divides by a zero total. Resolutions, legal notices and the template set
' are fetched once and remembered, so repeated merges skip the fetch. The recipient handlers
' create letters for the current resolution or legal notice and then redraw that view.
Option Compare Text

Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor
Imports M2Common
Imports M2Common.Util

Partial Public Class frmLetters
    Inherits GarnoDor.Controls.Form

    ''' <summary>
    ''' Resolution shown on the resolution tab; new letters from the add and select buttons are
    ''' created against it.
    ''' </summary>
    Private moCurrentResolution As ResolutionRow
    ''' <summary>
    ''' Legal notice shown on the legal notice tab; the legal notice recipient buttons create
    ''' letters against it.
    ''' </summary>
    Private moCurrentLegalNotice As LegalNoticeRow
    ''' <summary>
    ''' Keys are resolution IDs already merged into dsMain by RetrieveResolution, so each resolution
    ''' is fetched at most once per form instance.
    ''' </summary>
    Private moRetrieved As New Hashtable
    Private moRetrievedNotices As New Hashtable
    ''' <summary>
    ''' Set by RetrieveTemplates and read by GetTemplatePath, so RetrieveTemplates must run before
    ''' any template lookup.
    ''' </summary>
    Private miTemplateSetID As Integer
    ''' <summary>
    ''' Weight completed so far. It is kept at or below mdProgressTotal so the shown percentage
    ''' stays at 100 or less.
    ''' </summary>
    Private mdProgress As Decimal
    Private mdProgressTotal As Decimal

    ''' <summary>
    ''' Appends one legal notice to the end of oDoc. It loads the notice and its origin resolution,
    ''' if any, and inserts the Legal template after the last paragraph. It fills that template's
    ''' fields, then places the cached notice file at the first {LegalBody} in the document, or at
    ''' the end if there is none. It throws if the notice cannot be found after loading, and returns
    ''' without changes if no Legal template is configured.
    ''' </summary>
    Private Sub GenerateLetterLegalNotice(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oLetItem As LetterItemRow)
        ProgressUpdate("Inserting Legal Notice " & oLetItem.LegalNoticeID, 10)
        Main.Data.LegalNoticeGet(oLetItem.LegalNoticeID)
        Dim oLeg As LegalNoticeRow = DirectCast(Main.Data.Cache, DB_1_0).LegalNotice.FindByLegalNoticeID(oLetItem.LegalNoticeID)
        Dim oRes As ResolutionRow = Nothing
        If oLeg Is Nothing Then
            Throw New System.Exception("Unable to retrieve Legal Notice " & oLetItem.LegalNoticeID)
        End If
        If Not oLeg.IsOriginResolutionIDNull Then
            oRes = DirectCast(Main.Data.Cache, DB_1_0).Resolution.FindByResolutionID(oLeg.OriginResolutionID)
        End If
        ' Collapsing the last paragraph's range to its end makes the template land after all
        ' existing content.
        Dim rg As Microsoft.Office.Interop.Word.Range = oDoc.Paragraphs.Last.Range
        rg.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
        Dim sTemplatePath As String
        sTemplatePath = GetTemplatePath(oLetItem.LetterRow, M2Common.TemplateType.Legal, 0)
        If sTemplatePath Is Nothing Then Exit Sub
        ' The page break is added only when the document already has more than one paragraph.
        If oDoc.Paragraphs.Count > 1 Then
            rg.InsertBreak(Microsoft.Office.Interop.Word.WdBreakType.wdPageBreak)
        End If
        rg.InsertFile(sTemplatePath)
        Word_ReplaceField(rg, "LegalPublish", oLeg.Publish)
        Word_ReplaceField(rg, "LegalType", If(oLeg.LegalNoticeTypeRow Is Nothing, String.Empty, oLeg.LegalNoticeTypeRow.LegalNoticeTypeName))
        ' oRes stays Nothing when the notice has no origin resolution, and it is passed on as is.
        Dim oMinItem As MinutesItemRow = FindMinutesItem(oRes)
        Word_MergeResolution(rg, oRes, moRecord.MeetingRowByMeetingMinutes, oMinItem)
        ' The search covers the whole document, not just the inserted template. When Find fails,
        ' rg still spans the whole content, so collapsing it puts the notice body at the very end.
        rg = oDoc.Content
        If Not rg.Find.Execute(FindText:="{LegalBody}", _
          MatchCase:=True, MatchWholeWord:=True) Then
            rg.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
        End If
        Word_CleanAndInsertDocument(rg, Main.Data.GetCachedLegalNoticePath(oLeg.LegalNoticeID), oLeg.FileFormat, False, Nothing)
    End Sub

    ''' <summary>
    ''' Three modes. A negative increment resets the counter and sets the total to 60 plus 10 per
    ''' letter item of moGenLetter. Zero only changes the status text. A positive increment adds
    ''' weight and shows the percentage. Example: 3 items give a total of 90; four merge steps of 8
    ''' and the summary's 15 give 47, and 47 / 90 * 100 = 52.2, so "52 %" is shown.
    ''' </summary>
    Private Sub ProgressUpdate(ByVal Status As String, ByVal ProgressWeightIncrement As Decimal)
        If ProgressWeightIncrement < 0 Then
            Me.mdProgress = 0
            Me.mdProgressTotal = 0
            Me.mdProgressTotal += 60
            Me.mdProgressTotal += 10 * moGenLetter.GetLetterItemRows.Length
            Main.App.MainForm.ProgressJobUpdate(Status, 0)
            Me.moProgressCell.Value = "0 %"
            Exit Sub
        ElseIf ProgressWeightIncrement = 0 Then
            Main.App.MainForm.ProgressJobUpdate(Status)
            Exit Sub
        Else
            Me.mdProgress += ProgressWeightIncrement
            ' The steps can add up to more than the budget, for example with several legal
            ' notices, so the value is capped here.
            If Me.mdProgress > Me.mdProgressTotal Then Me.mdProgress = Me.mdProgressTotal
            Main.App.MainForm.ProgressJobUpdate(Status, CInt((Me.mdProgress / Me.mdProgressTotal) * 100))
            Me.moProgressCell.Value = CInt((Me.mdProgress / Me.mdProgressTotal) * 100) & " %"
        End If
    End Sub

    ''' <summary>
    ''' Status-only overload; same effect as passing an increment of 0.
    ''' </summary>
    Private Sub ProgressUpdate(ByVal Status As String)
        Main.App.MainForm.ProgressJobUpdate(Status)
    End Sub

    ''' <summary>
    ''' Merges meeting, agency, meeting group, letter and recipient data into oDoc, then adds the
    ''' letter summary. Each null column is replaced with an empty string so its placeholder is
    ''' removed rather than left in the text. Together the steps add 4 × 8 progress weight here plus
    ''' 15 in GenerateLetterSummary.
    ''' </summary>
    Private Sub MergeLetterFields( _
      ByVal oDoc As Microsoft.Office.Interop.Word.Document, _
      ByVal oLetter As LetterRow, _
      ByVal oMeeting As MeetingRow, _
      ByVal oLocation As MeetingLocationRow)

        ProgressUpdate("Merging Meeting Information", 8)
        Word_MergeMeeting(oDoc, oMeeting)

        ProgressUpdate("Merging Agency Info", 8)
        Word_MergeAgencyInfo(oDoc)
        Word_MergeMeetingGroupInfo(oDoc, oMeeting.DepartmentID)

        ProgressUpdate("Merging Letter Info", 8)
        Word_ReplaceField(oDoc, "LetterAddressee", oLetter.Addressee)
        If oLetter.IsCompanyNull Then
            Word_ReplaceField(oDoc, "LetterCompany", String.Empty)
        Else
            Word_ReplaceField(oDoc, "LetterCompany", oLetter.Company)
        End If
        If oLetter.IsAddress1Null Then
            Word_ReplaceField(oDoc, "LetterAddress1", String.Empty)
        Else
            Word_ReplaceField(oDoc, "LetterAddress1", oLetter.Address1)
        End If
        If oLetter.IsAddress2Null Then
            Word_ReplaceField(oDoc, "LetterAddress2", String.Empty)
        Else
            Word_ReplaceField(oDoc, "LetterAddress2", oLetter.Address2)
        End If
        If oLetter.IsCityNull Then
            Word_ReplaceField(oDoc, "LetterCity", String.Empty)
        Else
            Word_ReplaceField(oDoc, "LetterCity", oLetter.City)
        End If
        If oLetter.IsStateNull Then
            Word_ReplaceField(oDoc, "LetterState", String.Empty)
        Else
            Word_ReplaceField(oDoc, "LetterState", oLetter.State)
        End If
        If oLetter.IsZipNull Then
            Word_ReplaceField(oDoc, "LetterZip", String.Empty)
        Else
            Word_ReplaceField(oDoc, "LetterZip", oLetter.Zip)
        End If
        If oLetter.IsEmailNull Then
            Word_ReplaceField(oDoc, "LetterEmail", String.Empty)
        Else
            Word_ReplaceField(oDoc, "LetterEmail", oLetter.Email)
        End If
        ' The address block separates lines with vbCr (Word paragraph marks) and the sentence form
        ' joins them with ", ". Each has its own fallback text when there is no address.
        Word_ReplaceField(oDoc, "LetterAddressBlock", Main.Data.Cache.Util.GetLetterAddressBlock(oLetter, "Address Not On File", vbCr))
        Word_ReplaceField(oDoc, "LetterAddressSentence", Main.Data.Cache.Util.GetLetterAddressSentence(oLetter, "(Address Not Available)", ", "))

        Word_ReplaceField(oDoc, "LetterType", oLetter.LetterTypeRow.LetterTypeName)

        Dim oField As Microsoft.Office.Interop.Word.Field
        ' Runs backward because deleting a field shrinks the Fields collection; going forward
        ' would skip the field after each deletion.
        For iField As Integer = oDoc.Fields.Count To 1 Step -1
            oField = oDoc.Fields.Item(iField)
            ' Only barcode fields whose code contains "00000" after its first character are
            ' changed. Without a letter zip the barcode is deleted; otherwise the placeholder is
            ' replaced by the zip and the field is updated so it draws the new code.
            If oField.Type = Microsoft.Office.Interop.Word.WdFieldType.wdFieldBarCode AndAlso _
            oField.Code.Text.IndexOf("00000") > 0 Then
                If oLetter.IsZipNull Then
                    Call oField.Delete()
                Else
                    oField.Code.Text = oField.Code.Text.Replace("00000", oLetter.Zip)
                    Call oField.Update()
                End If
            End If
        Next

        ProgressUpdate("Merging Recipient Info", 8)
        Dim oRec As RecipientRow = oLetter.RecipientRow
        Word_ReplaceField(oDoc, "RecipName", oRec.RecipientName)
        If oRec.IsSalutationNull Then
            Word_ReplaceField(oDoc, "RecipSalutation", String.Empty)
        Else
            Word_ReplaceField(oDoc, "RecipSalutation", oRec.Salutation)
        End If
        If oRec.IsFirstNameNull Then
            Word_ReplaceField(oDoc, "RecipFirstName", String.Empty)
        Else
            Word_ReplaceField(oDoc, "RecipFirstName", oRec.FirstName)
        End If
        If oRec.IsLastNameNull Then
            Word_ReplaceField(oDoc, "RecipLastName", String.Empty)
        Else
            Word_ReplaceField(oDoc, "RecipLastName", oRec.LastName)
        End If
        If oRec.IsTitleNull Then
            Word_ReplaceField(oDoc, "RecipTitle", String.Empty)
        Else
            Word_ReplaceField(oDoc, "RecipTitle", oRec.Title)
        End If
        Word_ReplaceField(oDoc, "RecipFullName", Main.Data.Cache.Util.GetRecipientFullName(oRec))
        Word_ReplaceField(oDoc, "RecipNameTitle", Main.Data.Cache.Util.GetRecipientNameTitle(oRec))
        Word_ReplaceField(oDoc, "RecipTitleName", Main.Data.Cache.Util.GetRecipientTitleName(oRec))
        Word_ReplaceField(oDoc, "RecipGreeting", Main.Data.Cache.Util.GetRecipientGreeting(oRec, "Sir or Madam"))
        Word_ReplaceField(oDoc, "RecipGreetingFull", Main.Data.Cache.Util.GetRecipientGreetingFull(oRec, "Sir or Madam"))
        If oRec.IsCompanyNull Then
            Word_ReplaceField(oDoc, "RecipCompany", String.Empty)
        Else
            Word_ReplaceField(oDoc, "RecipCompany", oRec.Company)
        End If
        If oRec.IsAddress1Null Then
            Word_ReplaceField(oDoc, "RecipAddress1", String.Empty)
        Else
            Word_ReplaceField(oDoc, "RecipAddress1", oRec.Address1)
        End If
        If oRec.IsAddress2Null Then
            Word_ReplaceField(oDoc, "RecipAddress2", String.Empty)
        Else
            Word_ReplaceField(oDoc, "RecipAddress2", oRec.Address2)
        End If
        If oRec.IsCityNull Then
            Word_ReplaceField(oDoc, "RecipCity", String.Empty)
        Else
            Word_ReplaceField(oDoc, "RecipCity", oRec.City)
        End If
        If oRec.IsStateNull Then
            Word_ReplaceField(oDoc, "RecipState", String.Empty)
        Else
            Word_ReplaceField(oDoc, "RecipState", oRec.State)
        End If
        If oRec.IsZipNull Then
            ' The recipient zip fills the placeholder named RecipPostal, not RecipZip.
            Word_ReplaceField(oDoc, "RecipPostal", String.Empty)
        Else
            Word_ReplaceField(oDoc, "RecipPostal", oRec.Zip)
        End If
        Word_ReplaceField(oDoc, "RecipAddressBlock", Main.Data.Cache.Util.GetRecipientAddressBlock(oRec, "Address Not On File", vbCr))
        Word_ReplaceField(oDoc, "RecipAddressSentence", Main.Data.Cache.Util.GetRecipientAddressSentence(oRec, "(Address Not Available)", ", "))
        GenerateLetterSummary(oDoc, oLetter)
    End Sub

    ''' <summary>
    ''' Puts the sign-off template at the start of the document and then starts the letter itself on
    ''' a new section. Word shifts rgAfter when text is inserted before it, so after insertion and
    ''' the one-character move back it sits where the letter content begins. The new section copies
    ''' the first section's different-first-page setting and restarts page numbering in all three
    ''' footers, so the letter pages are numbered independently of the sign-off sheet.
    ''' </summary>
    Private Sub GenerateSignOffSheet(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oLetter As LetterRow)

        ProgressUpdate("Inserting Sign-Off Sheet")
        Dim rg As Microsoft.Office.Interop.Word.Range = oDoc.Range(0, 0)
        Dim rgAfter As Microsoft.Office.Interop.Word.Range = oDoc.Range(1, 1)
        Dim sTemplatePath As String
        sTemplatePath = GetTemplatePath(oLetter, M2Common.TemplateType.Form_SignOff, 0)
        If sTemplatePath Is Nothing Then Exit Sub
        Word_CleanAndInsertDocument(rg, sTemplatePath, "doc", False, Nothing)
        'DO NOT add the extra section until after the cover page is inserted,
        'or else the different footer on first page doesn't work for the
        'cover page.
        rgAfter.Move(Microsoft.Office.Interop.Word.WdUnits.wdCharacter, -1)
        With rgAfter.Sections.Add(rgAfter, Microsoft.Office.Interop.Word.WdSectionStart.wdSectionNewPage)
            .PageSetup.DifferentFirstPageHeaderFooter = oDoc.Sections.First.PageSetup.DifferentFirstPageHeaderFooter
            .Footers.Item(Microsoft.Office.Interop.Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.RestartNumberingAtSection = True
            .Footers.Item(Microsoft.Office.Interop.Word.WdHeaderFooterIndex.wdHeaderFooterFirstPage).PageNumbers.RestartNumberingAtSection = True
            .Footers.Item(Microsoft.Office.Interop.Word.WdHeaderFooterIndex.wdHeaderFooterEvenPages).PageNumbers.RestartNumberingAtSection = True
        End With
    End Sub

    ''' <summary>
    ''' Replaces each LetterSummary placeholder for as long as Word_FindField reports one, deleting
    ''' the range it leaves in rg. For resolution letters it writes, per sorted item, a bold heading
    ''' (file type name, resolution number, a right tab at 6 inches, and the vote sentence), then
    ''' the italic title and, unless the field's display value is "NoCC", a CC list. For other
    ''' letter types the placeholder is just deleted.
    ''' </summary>
    Private Sub GenerateLetterSummary(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oLetter As LetterRow)
        Dim rg As Microsoft.Office.Interop.Word.Range
        rg = oDoc.Content
        Dim sDisplay As String = Nothing
        ProgressUpdate("Merging Letter Summary", 15)
        While Word_FindField(rg, "LetterSummary", sDisplay)
            rg.Delete()
            If oLetter.LetterTypeID = LetterType.ResolutionLetter Then
                Dim aoItems() As LetterItemRow = oLetter.GetLetterItemRows
                System.Array.Sort(aoItems, Main.Data.Cache.LetterItemComparer)
                For Each oLetItem As LetterItemRow In aoItems
                    rg.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
                    rg.InsertParagraphAfter()
                    rg.InsertAfter(Main.Data.Cache.Util.GetLegiFileTypeName(oLetItem.ResolutionRow, "Legislative File") & " " & Main.Data.Cache.Util.GetResolutionNum(oLetItem.ResolutionRow, True) & vbTab & Main.Data.Cache.Util.GetVoteResultSentence(FindMinutesItem(oLetItem.ResolutionRow), M2Common.Main.Master.AgencySettings.MinutesUnanimousVote, True, True, True))
                    rg.Bold = True
                    ' Paragraph 2 of rg is the heading line just inserted after the preceding
                    ' paragraph break, so the right tab stop goes only on that line.
                    rg.Paragraphs.Item(2).TabStops.Add(M2Common.Util.InchesToPoints(6), Microsoft.Office.Interop.Word.WdTabAlignment.wdAlignTabRight)
                    rg.InsertParagraphAfter()
                    rg.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
                    ' Tab stops are cleared so the title paragraph does not inherit the heading's
                    ' right tab.
                    rg.Paragraphs.Item(1).TabStops.ClearAll()
                    rg.InsertAfter(oLetItem.ResolutionRow.Title)
                    rg.Italic = True
                    rg.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
                    rg.InsertParagraphAfter()
                    If sDisplay <> "NoCC" Then
                        Dim oSub As LetterItemRow() = oLetItem.ResolutionRow.GetLetterItemRows
                        ' The resolution's own item list includes this letter's item, so a CC list
                        ' is written only when at least one other letter exists.
                        If oSub.Length > 1 Then
                            rg.InsertParagraphAfter()
                            rg.InsertAfter("CC:")
                            For Each oLetItemSub As LetterItemRow In oSub
                                ' Skips this letter's own recipient so it is not copied to itself.
                                If oLetItemSub.LetterID <> oLetter.LetterID Then
                                    rg.InsertAfter(vbTab & Main.Data.Cache.Util.GetRecipientNameTitle(oLetItemSub.LetterRow.RecipientRow))
                                    rg.InsertParagraphAfter()
                                End If
                            Next
                            ' InsertAfter widened rg over the CC text, so this sets only that
                            ' block to 8 points.
                            rg.Font.Size = 8
                        End If
                    End If
                Next 'LetterItem
            End If
            ' Search starts over on the whole document for the next placeholder.
            rg = oDoc.Content
        End While
    End Sub

    Private Sub RetrieveTemplates()
        ' Static keeps the last fetched set ID across calls; it starts at 0, so a set ID of 0 is
        ' treated as already fetched.
        Static iLastTemplateSetID As Integer
        miTemplateSetID = Main.Data.Cache.Util.GetTemplateSetID(moRecord.MeetingRowByMeetingMinutes, DefaultTemplateSets.tsCommitteeResLetter)
        If miTemplateSetID <> iLastTemplateSetID Then
            ' Loads the template set only when the meeting's set differs from the last one loaded.
            Call Main.Data.TemplateSetGet(miTemplateSetID, True)
            iLastTemplateSetID = miTemplateSetID
        End If
    End Sub

    Private Sub RetrieveResolution(ByVal ResolutionID As Long)
        If Not moRetrieved.ContainsKey(ResolutionID) Then
            dsMain.Merge(Main.Data.ResolutionGet(ResolutionID, False))
            moRetrieved.Add(ResolutionID, ResolutionID)
        End If
    End Sub

    ''' <summary>
    ''' Same once-per-ID caching as RetrieveResolution, using a separate table for notice IDs.
    ''' </summary>
    Private Sub RetrieveLegalNotice(ByVal LegalNoticeID As Long)
        If Not moRetrievedNotices.ContainsKey(LegalNoticeID) Then
            dsMain.Merge(Main.Data.LegalNoticeGet(LegalNoticeID))
            moRetrievedNotices.Add(LegalNoticeID, LegalNoticeID)
        End If
    End Sub

    Private Function GetTemplatePath(ByVal oLetter As LetterRow, ByVal TemplateType As M2Common.TemplateType, Optional ByVal LegiFileType As Integer = 0) As String
        ' Legal notice letters use the Law template documents; every other letter type uses the
        ' Committee ones.
        Dim iSetItemDocType As M2Common.TemplateSetDocType = IIf(oLetter.LetterTypeID = LetterType.LegalNoticeLetter, M2Common.TemplateSetDocType.Law, M2Common.TemplateSetDocType.Committee)
        Return Main.Data.GetTemplateSetItemTemplatePath(miTemplateSetID, iSetItemDocType, TemplateType, LegiFileType)
    End Function

    ''' <summary>
    ''' Add is enabled only while text is typed. It is also made the AcceptButton then, so Enter
    ''' runs the search, and Enter does nothing when the box is empty.
    ''' </summary>
    Private Sub txtLegalNoticeAddRecipient_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLegalNoticeAddRecipient.ValueChanged
        Me.cmdLegalNoticeAddRecipient.Enabled = txtLegalNoticeAddRecipient.TextLength > 0
        Me.AcceptButton = IIf(Me.txtLegalNoticeAddRecipient.TextLength > 0, Me.cmdLegalNoticeAddRecipient, Nothing)
    End Sub

    Private Sub lstLegalNoticeRecipients_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstLegalNoticeRecipients.SelectedIndexChanged
        Me.cmdLegalNoticeDeleteRecipients.Enabled = Me.lstLegalNoticeRecipients.SelectedItems.Count > 0
    End Sub

    ''' <summary>
    ''' Every recipient the search returns gets a letter for the current legal notice, however many
    ''' match. The text is cleared only when the search returns a result.
    ''' </summary>
    Private Sub cmdLegalNoticeAddRecipient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLegalNoticeAddRecipient.Click
        Dim ds As DB = Main.Data.RecipientFind(Me.txtLegalNoticeAddRecipient.Text, Nothing, False, Nothing)
        If ds IsNot Nothing Then
            dsMain.Merge(ds)
            For Each oRow As RecipientRow In ds.Recipient
                Me.CreateLetter(moCurrentLegalNotice, oRow)
            Next
            Me.txtLegalNoticeAddRecipient.Text = String.Empty
            Me.ShowLegalNotice(moCurrentLegalNotice)
        End If
    End Sub

    Private Sub cmdLegalNoticeSelectRecipients_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLegalNoticeSelectRecipients.Click
        Dim aoRecipients() As RecipientRow = Main.App.OpenSelectRecipients(Me.txtLegalNoticeAddRecipient.Text, Nothing)
        If aoRecipients IsNot Nothing Then
            Me.dsMain.Merge(aoRecipients)
            For Each oRow As RecipientRow In aoRecipients
                Me.CreateLetter(moCurrentLegalNotice, oRow)
            Next
            Me.ShowLegalNotice(moCurrentLegalNotice)
        End If
    End Sub

    ''' <summary>
    ''' A list entry is removed only when Delete reports that its letter item was removed.
    ''' </summary>
    Private Sub cmdLegalNoticeDeleteRecipients_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLegalNoticeDeleteRecipients.Click
        For Each oListItem As System.Windows.Forms.ListViewItem In Me.lstLegalNoticeRecipients.SelectedItems
            If Me.Delete(Me.GetLetterItem(oListItem)) Then oListItem.Remove()
        Next
    End Sub

    Private Sub txtResolutionAddRecipient_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtResolutionAddRecipient.ValueChanged
        Me.cmdResolutionAddRecipient.Enabled = txtResolutionAddRecipient.TextLength > 0
        Me.AcceptButton = IIf(Me.txtResolutionAddRecipient.TextLength > 0, Me.cmdResolutionAddRecipient, Nothing)
    End Sub

    Private Sub lstResolutionRecipients_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstResolutionRecipients.SelectedIndexChanged
        Me.cmdResolutionDeleteRecipients.Enabled = Me.lstResolutionRecipients.SelectedItems.Count > 0
    End Sub

    Private Sub cmdResolutionAddRecipient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResolutionAddRecipient.Click
        Dim ds As DB = Main.Data.RecipientFind(Me.txtResolutionAddRecipient.Text, Nothing, False, Nothing)
        If ds IsNot Nothing Then
            ' Unlike the legal notice tab, a letter is created directly only for exactly one
            ' match. Zero or several matches open the selection dialog with the same text.
            If ds.Recipient.Count = 1 Then
                dsMain.Merge(ds)
                For Each oRow As RecipientRow In ds.Recipient
                    Me.CreateLetter(moCurrentResolution, oRow)
                Next
            Else
                cmdResolutionSelectRecipients_Click(sender, e)
            End If
            Me.txtResolutionAddRecipient.Text = String.Empty
            Me.ShowResolution(moCurrentResolution)
        End If
    End Sub

    Private Sub cmdResolutionSelectRecipients_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResolutionSelectRecipients.Click
        Dim aoRecipients() As RecipientRow = Main.App.OpenSelectRecipients(Me.txtResolutionAddRecipient.Text, Nothing)
        If aoRecipients IsNot Nothing Then
            Me.dsMain.Merge(aoRecipients)
            For Each oRow As RecipientRow In aoRecipients
                Me.CreateLetter(moCurrentResolution, oRow)
            Next
            Me.ShowResolution(moCurrentResolution)
        End If
    End Sub

    Private Sub cmdResolutionDeleteRecipients_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResolutionDeleteRecipients.Click
        For Each oListItem As System.Windows.Forms.ListViewItem In Me.lstResolutionRecipients.SelectedItems
            If Me.Delete(Me.GetLetterItem(oListItem)) Then oListItem.Remove()
        Next
    End Sub

    ''' <summary>
    ''' Creates letters for all records that lack one, then refreshes the form's navigation.
    ''' </summary>
    Private Sub cmdCreateAllLetters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreateAllLetters.Click
        CreateAllMissingLetters()
        NavigateFactory()
    End Sub
End Class
