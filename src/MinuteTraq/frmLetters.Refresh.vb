' Ties the letters navigation tree to the letter data rows, keeping their colours, deletions,
' detail pages, saves and new legal-notice letter items in step. Each tree key starts with one
' character for the row kind ("N" legal notice, "T" letter type, "L" letter, "I" letter item),
' followed by the row ID. Delete and ShowNode branch on that first character. The Show methods
' store the row they display in moCurrentLetter, moCurrentResolution or moCurrentLegalNotice, and
' SaveLetter writes the letter page back into moCurrentLetter. CreateLetter caches the user's
' answer per legal notice in moNewLegalNoticeLetterSelectedChoice, so one bulk add asks the
' question only once.
Option Compare Text

Imports MinuteTraq.GarnoDor.Controls
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil
Imports MinuteTraq.MTCUtil.String
Imports MinuteTraq.MTCUtil.Collections
Imports Infragistics.Win.UltraWinTree
Imports MinuteTraq.ClientObjectModel
Imports MinuteTraq.ClientObjectModel.ClientMinutesItem
Imports MinuteTraq.Tasks
Imports M2Common
Imports M2Common.Util
Imports MinuteTraq.ClientObjectModel.ClientSearchResults
Imports adoState = MinuteTraq.ClientObjectModel.ClientRecipient.adoState
Imports MinuteTraq.ClientObjectModel.ClientTextFile

Partial Public Class frmLetters
    Inherits MinuteTraq.GarnoDor.Controls.Form

#Region " Navigation Pane Functions "
    Private Function GetNode(oLegalNotice As LegalNoticeRow) As UltraTreeNode
        ' The key is the type prefix followed by the ID, so legal notice 12 is looked up as "N12".
        Return treeMain.GetNodeByKey("N" & oLegalNotice.LegalNoticeID)
    End Function
    Private Function GetNode(oLetterType As LetterTypeRow) As UltraTreeNode
        Return treeMain.GetNodeByKey("T" & oLetterType.LetterTypeID)
    End Function
    Private Function GetNode(oLetter As LetterRow) As UltraTreeNode
        Return treeMain.GetNodeByKey("L" & oLetter.LetterID)
    End Function
    Private Function GetNode(oLetterItem As LetterItemRow) As UltraTreeNode
        ' A letter item key joins LetterID and ItemNum with a dash, so item 2 of letter 7 is
        ' "I7-2". ShowResolution and ShowLegalNotice use the same format for their list view Tags.
        Return treeMain.GetNodeByKey("I" & oLetterItem.LetterID & "-" & oLetterItem.ItemNum)
    End Function

#Region " Set Node Colors "

    Private Sub SetNodeColor(oNode As UltraTreeNode, oLetter As LetterRow)
        ' No letter gives dark grey and an unsent letter gives dark green. Anything else assigns
        ' Nothing, which resets ForeColor to an empty colour so the inherited appearance applies.
        If oLetter Is Nothing Then
            oNode.Override.NodeAppearance.ForeColor = Color.DarkGray
        ElseIf IsLetterUnsent(oLetter) Then
            oNode.Override.NodeAppearance.ForeColor = Color.DarkGreen
        Else
            oNode.Override.NodeAppearance.ForeColor = Nothing
        End If
    End Sub

    Private Sub SetNodeColor(oNode As UltraTreeNode, oLetterItem As LetterItemRow)
        If oLetterItem Is Nothing Then Exit Sub
        ' When a resolution ID is set, it decides the colour even if a legal notice ID is also
        ' set. An item with neither ID leaves the node colour unchanged.
        If Not oLetterItem.IsResolutionIDNull Then
            SetNodeColor(oNode, oLetterItem.ResolutionRow)
        ElseIf Not oLetterItem.IsLegalNoticeIDNull Then
            SetNodeColor(oNode, oLetterItem.LegalNoticeRow)
        End If
    End Sub

    Private Sub SetNodeColor(oNode As UltraTreeNode, oResolution As ResolutionRow)
        ' Priority runs in order: red for a missing vote, then dark green when any linked letter
        ' is unsent, then dark grey when a recipient still needs a letter, otherwise the default
        ' colour.
        If IsMissingVote(oResolution) Then
            'No Vote Result, Display the Resolution in RED
            oNode.Override.NodeAppearance.ForeColor = Color.Red
        Else
            For Each oLetterItem As LetterItemRow In oResolution.GetLetterItemRows
                ' The first unsent letter found settles the colour, so the recipient check below
                ' is skipped.
                If IsLetterUnsent(oLetterItem.LetterRow) Then
                    oNode.Override.NodeAppearance.ForeColor = Color.DarkGreen
                    Exit Sub
                End If
            Next

            For Each oReso As ResolutionRecipientRow In oResolution.GetResolutionRecipientRows
                ' A recipient flagged SendLetter with no matching letter item means a letter is
                ' still expected for this resolution.
                If oReso.SendLetter AndAlso FindLetterItem(oReso) Is Nothing Then
                    oNode.Override.NodeAppearance.ForeColor = Color.DarkGray
                    Exit Sub
                End If
            Next
            oNode.Override.NodeAppearance.ForeColor = Nothing
        End If
    End Sub

    Private Sub SetNodeColor(oNode As UltraTreeNode, oLegalNotice As LegalNoticeRow)
        ' Legal notices only ever get dark green or the default colour; they have no vote or
        ' missing-recipient check.
        For Each oLetterItem As LetterItemRow In oLegalNotice.GetLetterItemRows
            If IsLetterUnsent(oLetterItem.LetterRow) Then
                oNode.Override.NodeAppearance.ForeColor = Color.DarkGreen
                Exit Sub
            End If
        Next
        oNode.Override.NodeAppearance.ForeColor = Nothing
    End Sub

#End Region

    Private Function Delete(oNode As UltraTreeNode) As Boolean
        ' "F" and "R" reach the end without a Return, so the function yields False, the Boolean
        ' default. Any other prefix, including "T" and "N", throws.
        Select Case (oNode.Key.Substring(0, 1))
            Case "F"
                'Do Nothing

            Case "L"
                Return Delete(GetLetter(oNode))

            Case "I"
                Return Delete(GetLetterItem(oNode))

            Case "R"
                'Do Nothing

            Case Else
                Throw New Exception("Unhandled Node type in Delete.")

        End Select
    End Function

    Private Function Delete(oLetterItem As LetterItemRow) As Boolean
        If oLetterItem Is Nothing Then Return False

        ' When this item is the only one on its letter, removing it removes the whole letter
        ' through Delete(LetterRow) and that method's own prompt.
        Dim oLetter As LetterRow = oLetterItem.LetterRow
        Dim boSkipUser As Boolean = oLetter.GetLetterItemRows.Length = 1
        ' The node is found before the row is deleted, because the columns of a deleted DataRow
        ' can no longer be read to build the key.
        Dim oNode As UltraTreeNode = GetNode(oLetterItem)

        If boSkipUser Then
            If Delete(oLetter) = False Then Return False

        Else
            ' Clearing both timestamps makes the letter count as unsent again, so its node turns
            ' dark green.
            If oLetter.IsSentEMailNull = False OrElse oLetter.IsSentMailNull = False Then
                If MsgBox("WARNING: This Letter was already sent." & vbCrLf &
                    "If this Resolution is removed from their Letter the Time-Stamp fields will be cleared." & vbCrLf &
                    "Do you want to continue and clear the Timestamps?",
                    MsgBoxStyle.Question Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical _
                    Or MsgBoxStyle.DefaultButton2, "Letter Already Sent") = MsgBoxResult.Cancel Then

                    ' Cancel leaves both the letter item and its letter untouched.
                    Return False
                Else
                    oLetter.SetSentEMailNull()
                    oLetter.SetSentMailNull()
                End If
            End If
        End If

        'Mark the Letter Item as Deleted
        If oLetterItem.RowState <> DataRowState.Deleted Then
            ' This skips a row that is already in the Deleted state, which can happen when the
            ' letter delete above has already removed it.
            oLetterItem.Delete()
        End If

        'Reload UI
        oNode.Remove()

        Return True
    End Function

    ''' <summary>
    ''' An unsent letter that was only Added in this session is deleted without a prompt. An unsent
    ''' stored letter gets an OK/Cancel prompt, and a sent letter gets a critical prompt that
    ''' defaults to Cancel.
    ''' </summary>
    Private Function Delete(oLetter As LetterRow) As Boolean
        If oLetter Is Nothing Then Return False

        Dim oReso As RecipientRow = oLetter.RecipientRow
        Dim RetVal As MsgBoxResult

        If oLetter.IsSentMailNull AndAlso oLetter.IsSentEMailNull Then
            'Make sure that it's OK to delete the letter
            If oLetter.RowState <> DataRowState.Added Then
                'Safety check - always check if the row has just been added as it cannot be undone..

                RetVal = MsgBox("The Letter for " & oLetter.RecipientRow.RecipientName & " is being permanently deleted." & vbCrLf & _
                    "Do you want to continue and Delete this Letter from the database?", _
                    MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, "Delete Letter?")
            Else
                ' An Added row has never been saved, so deleting it needs no confirmation.
                RetVal = MsgBoxResult.Ok
            End If
        Else
            'The Letter has already been sent... Do you really want to delete it??
            RetVal = MsgBox("The Letter for " & oLetter.RecipientRow.RecipientName & " is being permanently deleted but has already been sent." & vbCrLf & _
                    "Do you want to continue and Delete this Letter from the database?", _
                    MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton2, _
                    "Delete Letter?")
        End If
        ' Only Cancel stops the delete; OK, or the automatic OK for Added rows, continues.
        If RetVal = MsgBoxResult.Cancel Then
            Return False
        End If

        ' The node is looked up before Delete, while LetterID can still be read from the row.
        Dim oNode As UltraTreeNode = GetNode(oLetter)

        'Mark the Letter as Deleted
        If oLetter.RowState <> DataRowState.Deleted Then
            oLetter.Delete()
        End If

        'Re-Load the UI
        oNode.Remove()

        Return True
    End Function

#End Region

#Region " Refresh Functions "

    Private Sub RefreshDetailError()
    End Sub

    ''' <summary>
    ''' Both grids' Recipient value lists are rebuilt from the cached Recipient table, using
    ''' RecipientName as the display text.
    ''' </summary>
    Private Sub RefreshValueLists()
        'Refresh the Value Lists so they don't contain deleted items
        TableToValueList(gridLetters.DisplayLayout.ValueLists("Recipient"), Data.Cache.Recipient,
            "RecipientName", Nothing, Nothing)
        TableToValueList(gridMissing.DisplayLayout.ValueLists("Recipient"), Data.Cache.Recipient,
            "RecipientName", Nothing, Nothing)
    End Sub

    Private Sub RefreshMainForm()
        'Refresh the Details & Tasks panes
        App.RefreshTaskPaneDetails()
        App.RefreshTaskPaneTasks()
    End Sub

    Private Sub RefreshCurrentItem()
        ' With nothing selected, the form shows the start page when there are no letters and the
        ' factory page otherwise. If anything is selected, only the first selected node is shown.
        If treeMain.SelectedNodes.Count = 0 Then
            If dsMain.Letter.Count = 0 Then
                NavigateStart()
            Else
                NavigateFactory()
            End If
        Else
            ShowNode(treeMain.SelectedNodes(0))
        End If
    End Sub

    ''' <summary>
    ''' Chooses which detail page ShowNode opens for node kinds that can lead to more than one page.
    ''' </summary>
    Private Enum NodeDetail
        [Default]
        Letter
        Resolution
        LegalNotice
    End Enum

    ''' <summary>
    ''' A Nothing node does nothing and skips the main form refresh. An unknown prefix or NodeDetail
    ''' throws before RefreshMainForm runs.
    ''' </summary>
    Private Sub ShowNode(oNode As UltraTreeNode, Optional iDetail As NodeDetail = NodeDetail.Default)
        If oNode Is Nothing Then
            Exit Sub
        End If

        Select Case oNode.Key.Substring(0, 1)
            Case "L" '    Letter
                ShowLetter(GetLetter(oNode))

            Case "T" '    Letter Type
                NavigateFactory()

            Case "N" '   Legal Notice
                ShowLegalNotice(GetLegalNotice(oNode))

            Case "F"    'Resolution
                ShowResolution(GetResolution(oNode))

            Case "R" '    Recipient
                Select Case iDetail
                    Case NodeDetail.Default
                        ShowMissing()
                    Case NodeDetail.Resolution
                        'Show the Resolution Page
                        ShowResolution(GetResolutionRecipient(oNode).ResolutionRow)
                    Case Else
                        Throw New Exception("Unahandled NodeDetail in ShowNode.")
                End Select

            Case "I" '   Letter Item
                Select Case iDetail
                    Case NodeDetail.Default
                        ' The default page for a letter item is its parent letter, because
                        ' ShowLetterItem passes straight through to ShowLetter.
                        ShowLetterItem(GetLetterItem(oNode))
                    Case NodeDetail.Letter
                        ShowLetter(GetLetter(oNode))
                    Case NodeDetail.Resolution
                        ShowResolution(GetLetterItem(oNode).ResolutionRow)
                    Case NodeDetail.LegalNotice
                        ShowLegalNotice(GetLetterItem(oNode).LegalNoticeRow)
                    Case Else
                        Throw New Exception("Unahandled NodeDetail in ShowNode.")
                End Select

            Case Else
                Throw New Exception("Invalid Node Type in RefreshCurrentItem.")

        End Select
        ' The Details and Tasks panes are refreshed after every node that is shown successfully.
        RefreshMainForm()
    End Sub

    Private Sub ShowResolution(oResolution As ResolutionRow)
        If oResolution Is Nothing Then Exit Sub
        ' Sets the current resolution before the page is filled, so the current-row state matches
        ' the visible page.
        moCurrentResolution = oResolution
        msCurrentLegiFileTypeName = Data.Cache.Util.GetLegiFileTypeName(oResolution.LegiFileTypeID, "Legislative File")

        SetupTab("Resolution", "Resolution.png", msCurrentLegiFileTypeName & " " & Data.Cache.Util.GetResolutionNum(oResolution, False), oResolution.ShortTitle)

        txtResolutionCategory.Text = oResolution.ResolutionCategoryRow.ResolutionCategoryName
        txtResolutionDepartment.Text = oResolution.DepartmentRowByDepartmentResolution.DepartmentName
        txtResolutionInitiator.Text = Data.Cache.Util.GetUserFullName(oResolution.InitiatorUserID, "Unknown")
        txtResolutionStatus.Text = oResolution.ResolutionStatusRow.ResolutionStatusName

        Dim moi As MinutesItemRow = FindMinutesItem(oResolution)
        ' The vote shows "Not Found" both when no minutes item exists and when the minutes item
        ' has no vote result.
        If moi Is Nothing OrElse moi.IsVoteResultIDNull Then
            txtResolutionVoteResult.Text = "Not Found"
        Else
            txtResolutionVoteResult.Text = moi.VoteResultRow.VoteResultName
        End If

        'Load the resolution's recipients
        lstResolutionRecipients.Clear()
        Dim aoRows() As DataRow
        ' DataTable.Select only matches current rows, so letter items already marked Deleted are
        ' left out of the recipient list.
        aoRows = dsMain.LetterItem.Select("ResolutionID=" & oResolution.ResolutionID)
        For Each oLetterItem As LetterItemRow In aoRows
            Dim oItem As ListViewItem = lstResolutionRecipients.Items.Add(oLetterItem.LetterRow.RecipientRow.RecipientName)
            oItem.ImageIndex = 4
            ' The Tag holds the tree key of the letter item, so a list entry can be mapped back to
            ' its node.
            oItem.Tag = "I" & oLetterItem.LetterID & "-" & oLetterItem.ItemNum
        Next

    End Sub

    Private Sub ShowLegalNotice(oLegalNotice As LegalNoticeRow)
        If oLegalNotice Is Nothing Then Exit Sub
        moCurrentLegalNotice = oLegalNotice

        SetupTab("LegalNotice", "Legal Notice.png", oLegalNotice.LegalNoticeTypeRow.LegalNoticeTypeName, oLegalNotice.ShortTitle)

        ' Without an origin resolution the field is blank rather than showing a lookup result.
        If oLegalNotice.IsOriginResolutionIDNull Then
            txtLegalNoticeOriginResolution.Text = String.Empty
        Else
            txtLegalNoticeOriginResolution.Text = Data.Cache.Util.GetResolutionNumShortTitle(oLegalNotice.ResolutionRow, True)
        End If

        ' The publish date is shown as month/day/year without leading zeros.
        txtLegalNoticePublish.Text = oLegalNotice.Publish.ToString("M/d/yyyy")
        txtLegalNoticeStatus.Text = oLegalNotice.LegalNoticeStatusRow.LegalNoticeStatusName

        'Load the legal notice's recipients
        lstLegalNoticeRecipients.Clear()
        Dim aoRows() As DataRow
        aoRows = dsMain.LetterItem.Select("LegalNoticeID=" & oLegalNotice.LegalNoticeID)
        For Each oLetterItem As LetterItemRow In aoRows
            Dim oItem As ListViewItem = lstLegalNoticeRecipients.Items.Add(oLetterItem.LetterRow.RecipientRow.RecipientName)
            oItem.ImageIndex = 4
            oItem.Tag = "I" & oLetterItem.LetterID & "-" & oLetterItem.ItemNum
        Next
    End Sub

    Private Sub ShowLetter(oLetter As LetterRow)
        ' With no letter, the form falls back to the factory page and the current letter is left
        ' unchanged.
        If oLetter Is Nothing Then
            NavigateFactory()
            Exit Sub
        End If
        moCurrentLetter = oLetter

        ' Passing Nothing as the image makes SetupTab use the picture box's default image.
        SetupTab("Letter", Nothing, oLetter.RecipientRow.RecipientName, Data.Cache.Util.GetRecipientAddressSentence(oLetter.RecipientRow, "Not Available", " · "))

        txtAddressee.Text = oLetter.Addressee
        ' Each nullable column is shown as empty text when it is null. SaveLetter reverses this by
        ' writing null for empty boxes.
        If oLetter.IsCompanyNull Then
            txtCompany.Text = String.Empty
        Else
            txtCompany.Text = oLetter.Company
        End If
        chkSignOff.Checked = oLetter.SignOff


        chkSendEmail.Checked = oLetter.SendEmail
        If oLetter.IsEmailNull Then
            txtEmail.Text = String.Empty
        Else
            txtEmail.Text = oLetter.Email
        End If


        chkSendMail.Checked = oLetter.SendMail
        If oLetter.IsAddress1Null Then
            txtAddress1.Text = String.Empty
        Else
            txtAddress1.Text = oLetter.Address1
        End If

        If oLetter.IsAddress2Null Then
            txtAddress2.Text = String.Empty
        Else
            txtAddress2.Text = oLetter.Address2
        End If

        If oLetter.IsCityNull Then
            txtCity.Text = String.Empty
        Else
            txtCity.Text = oLetter.City
        End If

        If oLetter.IsStateNull Then
            txtState.Text = String.Empty
        Else
            txtState.Text = oLetter.State
        End If

        If oLetter.IsZipNull Then
            txtZip.Text = String.Empty
        Else
            txtZip.Text = oLetter.Zip
        End If


        'Apply filter to the Letter Items
        gridLetterItem.DisplayLayout.Bands(0).ColumnFilters.Item("LetterID").FilterConditions(0).CompareValue = oLetter.LetterID

        ' When both were sent the label reads "Mailed on … at …, E-mailed on … at …". When neither
        ' was sent it is blank.
        Dim sSent As String = ""

        'Build the String that displays the Sent Details of the Letter.
        If oLetter.IsSentMailNull = False Then
            sSent = "Mailed on " & oLetter.SentMail.ToShortDateString & " at " & oLetter.SentMail.ToShortTimeString
        End If
        If oLetter.IsSentEMailNull = False Then
            ' The comma separator is added only when the mailed part is already present.
            If Empty(sSent) = False Then sSent &= ", "
            sSent &= "E-mailed on " & oLetter.SentEMail.ToShortDateString & " at " & oLetter.SentEMail.ToShortTimeString
        End If
        lblSentDetails.Text = sSent

    End Sub

    Private Sub ShowLetterItem(oLetterItem As LetterItemRow)
        If oLetterItem Is Nothing Then Exit Sub
        ShowLetter(oLetterItem.LetterRow)
    End Sub

    Private Sub ShowMissing()
        SetupTab("Missing", "Missing Letter.png", "Missing Letter Items", "Selectively choose Recipients that appear to be missing from a Letter.")
        ' The tab header is set before RefreshMissing fills the page.
        RefreshMissing()
    End Sub

    Private Sub SetupTab(TabKey As String, ImageName As String, Title As String, Subject As String)
        'This method sets up the TAB and shows hides the Detail Page Controls.
        'Set the active TAB
        tabDetails.Tabs.Item(TabKey).Selected = True

        'Reload the Page Header
        If (tabDetails.SelectedTab Is Nothing) Then
        ElseIf tabDetails.SelectedTab.Key = TabKey Then
            If ImageName Is Nothing Then
                pbDetailsTile.Image = pbDetailsTile.DefaultImage
            Else
                pbDetailsTile.Image = GetEmbeddedImage(ImageName)
            End If
            lblDetailsTitle.Text = Title
            lblDetailsSubject.Text = Subject

            'Make sure the detail error is valid for the new form
            RefreshDetailError()
        End If
    End Sub

#End Region

#Region " Data Validation "

    Private Function SaveCurrentPage() As Boolean
        ' With no tab selected there is nothing to save, so the save succeeds.
        If tabDetails.SelectedTab Is Nothing Then Return True
        ' Only the letter page holds editable data, and every other listed page saves trivially. A
        ' tab key not listed falls out of the Select and returns False.
        Select Case tabDetails.SelectedTab.Key
            Case pgeFactory.Tab.Key
                Return True
            Case pgeLegalNotice.Tab.Key
                Return True
            Case pgeLetter.Tab.Key
                Return SaveLetter()
            Case pgeResolution.Tab.Key
                Return True
            Case pgeStart.Tab.Key
                Return True
            Case pgeMissing.Tab.Key
                Return True
        End Select
    End Function

    Private Function SaveLetter() As Boolean
        ' With no current letter, or one already deleted, the method reports success without
        ' writing anything.
        If moCurrentLetter Is Nothing Then Return True
        If moCurrentLetter.RowState = DataRowState.Deleted Then Return True
        Dim boRSU As Boolean = False    'Are There Serious Validation Errors?

        ' Or does not short-circuit, so every field is revalidated and all invalid fields are
        ' flagged, not just the first.
        boRSU = boRSU Or Not txtEmail.ReValidate(FormValidationStage.FormValidating)
        boRSU = boRSU Or Not txtAddress1.ReValidate(FormValidationStage.FormValidating)
        boRSU = boRSU Or Not txtAddress2.ReValidate(FormValidationStage.FormValidating)
        boRSU = boRSU Or Not txtCity.ReValidate(FormValidationStage.FormValidating)
        boRSU = boRSU Or Not txtState.ReValidate(FormValidationStage.FormValidating)
        boRSU = boRSU Or Not txtZip.ReValidate(FormValidationStage.FormValidating)

        ' Any failed validation aborts before any column is written, so the row is never partly
        ' updated.
        If boRSU Then Return False

        With moCurrentLetter
            .Addressee = txtAddressee.Text
            ' An empty box stores DBNull, matching ShowLetter's mapping of null to empty.
            ' Addressee is always written as plain text.
            If txtCompany.IsEmpty Then .SetCompanyNull() Else .Company = txtCompany.Text
            .SignOff = chkSignOff.Checked
            .SendMail = chkSendMail.Checked
            If txtAddress1.IsEmpty Then .SetAddress1Null() Else .Address1 = txtAddress1.Text
            If txtAddress2.IsEmpty Then .SetAddress2Null() Else .Address2 = txtAddress2.Text
            If txtCity.IsEmpty Then .SetCityNull() Else .City = txtCity.Text
            If txtState.IsEmpty Then .SetStateNull() Else .State = txtState.Text
            If txtZip.IsEmpty Then .SetZipNull() Else .Zip = txtZip.Text
            .SendEmail = chkSendEmail.Checked
            If txtEmail.IsEmpty Then .SetEmailNull() Else .Email = txtEmail.Text
        End With

        Return True
    End Function

#End Region

#Region " DataRow Creation "

    ''' <summary>
    ''' Creates a new Letter Item (and Letter if necessary) for the specified Recipient and LegalNotice
    ''' </summary>
    ''' <param name="oLegalNotice"></param>
    ''' <param name="oRecipient"></param>
    ''' <returns></returns>
    ''' <remarks>The LetterItemRow returned is a reference to the row in the Database and should be used for configuration by the caller.</remarks>
    Private Function CreateLetter(oLegalNotice As LegalNoticeRow, oRecipient As RecipientRow) As LetterItemRow
        ' Only a missing legal notice is checked; oRecipient is used without a check on the next
        ' line.
        If oLegalNotice Is Nothing Then Return Nothing

        'See if this legal notice has already been assigned to this recipient
        Dim oLetterItem As LetterItemRow = FindLetterItem(oLegalNotice.LegalNoticeID, oRecipient.RecipientID)
        Dim oLetter As LetterRow

        'If the letter is already set up, return it.
        If oLetterItem IsNot Nothing Then
            ' An existing item for this notice and recipient is returned as it is, without adding
            ' a duplicate row or node.
            Return oLetterItem
        End If

        'If the Letter Already exists, add letteritem to it
        oLetter = FindLetter(oRecipient.RecipientID, LetterType.LegalNoticeLetter)

        ' Three outcomes follow: no letter yet creates one, an unsent existing letter is appended
        ' to, and a sent letter asks Yes/No/Cancel.
        If oLetter Is Nothing Then
            'If the Letter doesn't exist yet then create it.
            oLetter = CreateLetter(oRecipient, LetterType.LegalNoticeLetter)

        ElseIf Not oLetter.IsSentEMailNull OrElse Not oLetter.IsSentMailNull Then
            'If the Letter HAS been sent then okay generating a new letter

            Dim iSelectedChoice As MsgBoxResult
            ' The answer is cached by legal notice ID, so adding one notice to many recipients
            ' asks only once. Every later recipient with a sent letter reuses that answer.
            If moNewLegalNoticeLetterSelectedChoice.ContainsKey(oLegalNotice.LegalNoticeID) Then
                iSelectedChoice = moNewLegalNoticeLetterSelectedChoice(oLegalNotice.LegalNoticeID)
            Else
                iSelectedChoice = MsgBox("WARNING: A Letter was already sent to this Recipient." & vbCrLf &
                                         "Would you like to create a NEW Letter?" & vbCrLf &
                                         "YES - Create a new letter for each recipient" & vbCrLf &
                                         "NO - Append to the existing letter of each recipient and clear the timestamps",
                                         MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "Letter Already Sent")

                ' This confirmation is asked once, only when No was just chosen, and is cached with
                ' that choice. Cancel here is cached as Cancel.
                If iSelectedChoice = MsgBoxResult.No AndAlso MsgBox("WARNING: A Letter was already sent to this Recipient." & vbCrLf &
                      "If this Legal Notice is added to their Letter the Time-Stamp fields will be cleared." & vbCrLf &
                      "Do you want to continue and clear the Timestamps?",
                      MsgBoxStyle.Question Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or
                      MsgBoxStyle.DefaultButton2, "Letter Already Sent") = MsgBoxResult.Cancel Then

                    iSelectedChoice = MsgBoxResult.Cancel
                End If
                moNewLegalNoticeLetterSelectedChoice(oLegalNotice.LegalNoticeID) = iSelectedChoice
            End If


            Select Case iSelectedChoice
                Case MsgBoxResult.Yes
                    ' Yes starts a fresh letter and leaves the sent letter and its timestamps
                    ' intact.
                    oLetter = CreateLetter(oRecipient, LetterType.LegalNoticeLetter)
                Case MsgBoxResult.No
                    ' No appends to the sent letter and clears its timestamps, so it counts as
                    ' unsent again.
                    oLetter.SetSentEMailNull()
                    oLetter.SetSentMailNull()
                Case MsgBoxResult.Cancel
                    ' Cancel creates nothing, and the caller receives Nothing.
                    Return Nothing
            End Select


        End If

        'Create the letter item
        oLetterItem = dsMain.LetterItem.NewLetterItemRow
        oLetterItem.LetterID = oLetter.LetterID
        ' The item number comes from this letter's existing items, so the pair LetterID and
        ' ItemNum forms the "I7-2" style key.
        oLetterItem.ItemNum = GetNextLetterItemNum(oLetter)
        oLetterItem.LegalNoticeID = oLegalNotice.LegalNoticeID
        ' The row is added to the table before AddNode creates its tree node.
        dsMain.LetterItem.AddLetterItemRow(oLetterItem)

        AddNode(oLetterItem)
        ' The new row is returned so the caller can configure it further.
        Return oLetterItem
    End Function

#End Region

End Class
