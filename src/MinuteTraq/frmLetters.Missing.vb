' Works out which letters should exist for the loaded resolutions and legal notices but do not,
' lists them in the dtMissing grid table, and can create them one at a time or all at once.
' Candidate recipients for a resolution come from its resolution recipient rows, the distribution
' list with ID 10, its category's letter distribution list and the department's letter
' distribution list; for a legal notice they come from its notice type's list and the department's
' list. RefreshMissing rebuilds the table through AddMissing, which uses FindMissing to avoid
' duplicate rows. Both creation paths call CreateLetter and then RefreshMissing, so the grid is
' rebuilt after every change.
Imports LegalNotice = M2Common.DB_1_0.LegalNoticeRow
Imports Department = M2Common.DB_1_0.DepartmentRow
Imports Recipient = M2Common.DB_1_0.RecipientRow
Imports Resolution = M2Common.DB_1_0.ResolutionRow
Imports ResolutionRecipient = M2Common.DB_1_0.ResolutionRecipientRow
Imports Letter = M2Common.DB_1_0.LetterRow
Imports DistroRecipient = M2Common.DB_1_0.DistributionListRecipientRow
Imports MTMISC = MinutetraqMisc35.Util_35

Partial Public Class frmLetters
    Inherits MinuteTraq.GarnoDor.Controls.Form

    Public Enum LettersView
        Resolution
        Recipient
    End Enum

    ' (NodeDetail is declared in frmLetters.Refresh.vb with the same members; this repeat is left as a comment)
    ' Private Enum NodeDetail
    '     [Default]
    '     Letter
    '     Resolution
    '     LegalNotice
    ' End Enum

    Private Enum ProcessBatchCommand
        Generate
        Print
        Send
    End Enum

#Region "Create All Missing"
    ''' <summary>
    ''' Walks the same sources in the same order as RefreshMissing but calls CreateLetter for each
    ''' active recipient rather than checking FindLetterItem first, and then rebuilds the missing
    ''' list.
    ''' </summary>
    Private Sub CreateAllMissingLetters()
        'Create Resolution Recipients
        For Each orow As M2Common.DB_1_0.ResolutionRecipientRow In dsMain.ResolutionRecipient
            'Skip if inactive
            If Not orow.RecipientRow.Inactive Then
                ' Uses the CreateLetter overload that takes the resolution recipient row itself
                ' rather than a resolution and recipient pair.
                CreateLetter(orow)
            End If
        Next orow

        'Create default members of any resolution letter
        For Each orowResolution As M2Common.DB_1_0.ResolutionRow In dsMain.Resolution
            'Create distro members
            For Each odr As DistroRecipient In dsMain.DistributionList.FindByDistributionListID(10).GetDistributionListRecipientRows
                'Skip if inactive
                If Not odr.RecipientRow.Inactive Then
                    ' The list with ID 10 is applied to every resolution, whatever its category or
                    ' department.
                    CreateLetter(orowResolution, odr.RecipientRow)
                End If
            Next odr

            'Create category members
            If Not orowResolution.ResolutionCategoryRow.IsLetterDistributionListIDNull Then
                ' Runs only when the resolution's category names a letter distribution list; the
                ' recipients are read through the category's related DistributionListRow.
                For Each odr As DistroRecipient In orowResolution.ResolutionCategoryRow.DistributionListRow.GetDistributionListRecipientRows
                    'Skip if inactive
                    If Not odr.RecipientRow.Inactive Then
                        CreateLetter(orowResolution, odr.RecipientRow)
                    End If
                Next odr
            End If

            'Create default letter distro
            Dim dep As Department = Main.Data.Cache.Department.FindByDepartmentID(miMeetingGroupID)
            ' The department is looked up in the cache by miMeetingGroupID, so every resolution
            ' gets the same department list; the list itself is then fetched from dsMain by that
            ' ID.
            If Not dep.IsLetterDistributionListIDNull Then
                For Each odr As DistroRecipient In dsMain.DistributionList.FindByDistributionListID(dep.LetterDistributionListID).GetDistributionListRecipientRows
                    'Skip if inactive
                    If Not odr.RecipientRow.Inactive Then
                        CreateLetter(orowResolution, odr.RecipientRow)
                    End If
                Next odr
            End If

        Next orowResolution

        'Create letters for legal notices
        For Each orowLegalNotice As M2Common.DB_1_0.LegalNoticeRow In dsMain.LegalNotice

            'Create notice type
            If Not orowLegalNotice.LegalNoticeTypeRow.IsDistributionListIDNull Then
                ' Legal notices have no list-10 or category step; only the notice type's list and
                ' the department's list apply.
                For Each odr As DistroRecipient In orowLegalNotice.LegalNoticeTypeRow.DistributionListRow.GetDistributionListRecipientRows
                    'Skip if inactive
                    If Not odr.RecipientRow.Inactive Then
                        CreateLetter(orowLegalNotice, odr.RecipientRow)
                    End If
                Next odr
            End If

            'Create default letter distro
            Dim dep As Department = Main.Data.Cache.Department.FindByDepartmentID(miMeetingGroupID)
            If Not dep.IsLetterDistributionListIDNull Then
                For Each odr As DistroRecipient In dsMain.DistributionList.FindByDistributionListID(dep.LetterDistributionListID).GetDistributionListRecipientRows
                    'Skip if inactive
                    If Not odr.RecipientRow.Inactive Then
                        CreateLetter(orowLegalNotice, odr.RecipientRow)
                    End If
                Next odr
            End If

        Next orowLegalNotice
        ' Rebuilds dtMissing so the grid reflects the letters just created.
        RefreshMissing()
    End Sub
#End Region

#Region "Missing"

    ''' <summary>
    ''' Creates the letter for one missing-grid row. Null ID cells become 0 through Nz, and a lookup
    ''' by 0 finds no row, so only the filled key is used. A resolution takes precedence over a
    ''' legal notice, and nothing is created without a recipient.
    ''' </summary>
    Private Sub gridMissing_ClickCellButton(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridMissing.ClickCellButton
        Dim orowRecipient As Recipient = dsMain.Recipient.FindByRecipientID(CInt(M2Common.Util.Nz(e.Cell.Row.Cells("RecipientID").Value, 0)))
        Dim row As Resolution = dsMain.Resolution.FindByResolutionID(CLng(M2Common.Util.Nz(e.Cell.Row.Cells("ResolutionID").Value, 0)))
        Dim orowLegalNotice As LegalNotice = dsMain.LegalNotice.FindByLegalNoticeID(CInt(M2Common.Util.Nz(e.Cell.Row.Cells("LegalNoticeID").Value, 0)))

        If orowRecipient IsNot Nothing Then
            If row IsNot Nothing Then
                CreateLetter(row, orowRecipient)
            ElseIf orowLegalNotice IsNot Nothing Then
                CreateLetter(orowLegalNotice, orowRecipient)
            End If
        End If

        ' Rebuilds the list so the row drops out once FindLetterItem finds the new letter.
        RefreshMissing()
    End Sub

    ''' <summary>
    ''' Clears dtMissing and refills it with every recipient and item pair for which FindLetterItem
    ''' finds no letter. A recipient found through several sources for the same item gets one row,
    ''' labelled with the first source reached. For example, a recipient in both list 10 and the
    ''' category list of resolution 5 shows once, with the list 10 name as Source.
    ''' </summary>
    Private Sub RefreshMissing()

        'Clear rows
        dtMissing.Rows.Clear()

        'Missing Resolution Recipients
        For Each orowResolutionRecipient As M2Common.DB_1_0.ResolutionRecipientRow In dsMain.ResolutionRecipient

            ' FindLetterItem is given the resolution recipient row here, and an item ID with a
            ' recipient ID in the loops below.
            If FindLetterItem(orowResolutionRecipient) Is Nothing Then
                AddMissing(orowResolutionRecipient.RecipientRow, orowResolutionRecipient.ResolutionRow, Nothing, "Resolution Recipient")
            End If

        Next orowResolutionRecipient

        'Missing default resolution letter members
        For Each orowResolution As M2Common.DB_1_0.ResolutionRow In dsMain.Resolution

            'Create distro members
            For Each odr As DistroRecipient In dsMain.DistributionList.FindByDistributionListID(10).GetDistributionListRecipientRows
                If FindLetterItem(orowResolution.ResolutionID, odr.RecipientID) Is Nothing Then
                    ' Source records which distribution list produced the row, using the name of
                    ' the list the recipient row belongs to.
                    AddMissing(odr.RecipientRow, orowResolution, Nothing, "Distro: " & odr.DistributionListRow.DistributionListName)
                End If
            Next odr

            'Create category members
            If Not orowResolution.ResolutionCategoryRow.IsLetterDistributionListIDNull Then
                For Each odr As DistroRecipient In orowResolution.ResolutionCategoryRow.DistributionListRow.GetDistributionListRecipientRows
                    If FindLetterItem(orowResolution.ResolutionID, odr.RecipientID) Is Nothing Then
                        AddMissing(odr.RecipientRow, orowResolution, Nothing, "Distro: " & odr.DistributionListRow.DistributionListName)
                    End If
                Next odr
            End If

            'Create default letter distro
            Dim dep As Department = Main.Data.Cache.Department.FindByDepartmentID(miMeetingGroupID)
            If Not dep.IsLetterDistributionListIDNull Then
                For Each odr As DistroRecipient In dsMain.DistributionList.FindByDistributionListID(dep.LetterDistributionListID).GetDistributionListRecipientRows
                    If FindLetterItem(orowResolution.ResolutionID, odr.RecipientID) Is Nothing Then
                        AddMissing(odr.RecipientRow, orowResolution, Nothing, "Distro: " & odr.DistributionListRow.DistributionListName)
                    End If
                Next odr
            End If

        Next orowResolution

        'Missing default legal notice letter members
        For Each orowLegalNotice As M2Common.DB_1_0.LegalNoticeRow In dsMain.LegalNotice

            'Create notice type
            If Not orowLegalNotice.LegalNoticeTypeRow.IsDistributionListIDNull Then
                For Each odr As DistroRecipient In orowLegalNotice.LegalNoticeTypeRow.DistributionListRow.GetDistributionListRecipientRows
                    If FindLetterItem(orowLegalNotice.LegalNoticeID, odr.RecipientID) Is Nothing Then
                        AddMissing(odr.RecipientRow, Nothing, orowLegalNotice, "Distro: " & odr.DistributionListRow.DistributionListName)
                    End If
                Next odr
            End If

            'Create default letter distro
            Dim dep As Department = Main.Data.Cache.Department.FindByDepartmentID(miMeetingGroupID)
            If Not dep.IsLetterDistributionListIDNull Then
                For Each odr As DistroRecipient In dsMain.DistributionList.FindByDistributionListID(dep.LetterDistributionListID).GetDistributionListRecipientRows
                    If FindLetterItem(orowLegalNotice.LegalNoticeID, odr.RecipientID) Is Nothing Then
                        AddMissing(odr.RecipientRow, Nothing, orowLegalNotice, "Distro: " & odr.DistributionListRow.DistributionListName)
                    End If
                Next odr
            End If

        Next orowLegalNotice
    End Sub

    ''' <summary>
    ''' Builds a row filter from the numeric IDs, such as "RecipientID=7 AND ResolutionID=12" for
    ''' recipient 7 and resolution 12. A resolution is checked before a legal notice; with neither,
    ''' it returns Nothing. CurrentRows leaves deleted rows out of the search.
    ''' </summary>
    Private Function FindMissing(ByVal oRecipient As Recipient, ByVal oResolution As Resolution, ByVal oLegalNotice As LegalNotice) As DataRow
        If oResolution IsNot Nothing Then
            Return M2Common.Util.FindRow(dtMissing, "RecipientID=" & oRecipient.RecipientID & " AND ResolutionID=" & oResolution.ResolutionID, Nothing, DataViewRowState.CurrentRows)
        ElseIf oLegalNotice IsNot Nothing Then
            Return M2Common.Util.FindRow(dtMissing, "RecipientID=" & oRecipient.RecipientID & " AND LegalNoticeID=" & oLegalNotice.LegalNoticeID, Nothing, DataViewRowState.CurrentRows)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns Nothing for a missing or inactive recipient, so inactive recipients never appear in
    ''' the grid even though RefreshMissing does not check them itself. An existing row for the same
    ''' pair is returned unchanged, which keeps its first Source.
    ''' </summary>
    Private Function AddMissing(ByVal oRecipient As Recipient, ByVal oResolution As Resolution, ByVal oLegalNotice As LegalNotice, ByVal Source As String) As DataRow
        If oRecipient Is Nothing OrElse oRecipient.Inactive Then
            Return Nothing
        End If

        Dim oDataRow As DataRow = FindMissing(oRecipient, oResolution, oLegalNotice)
        If oDataRow IsNot Nothing Then
            Return oDataRow
        End If

        ' ID columns that are not set keep their default value, which gridMissing_InitializeRow
        ' reads back as 0 through Nz.
        oDataRow = dtMissing.NewRow
        If oRecipient IsNot Nothing Then oDataRow("RecipientID") = oRecipient.RecipientID
        If oResolution IsNot Nothing Then oDataRow("ResolutionID") = oResolution.ResolutionID
        If oLegalNotice IsNot Nothing Then oDataRow("LegalNoticeID") = oLegalNotice.LegalNoticeID
        oDataRow("Source") = Source
        dtMissing.Rows.Add(oDataRow)
        Return oDataRow
    End Function

    ''' <summary>
    ''' Fills the Description cell of each grid row from the resolution or legal notice it refers
    ''' to. A nonzero ResolutionID wins; if both IDs are 0, Description is left as it is.
    ''' </summary>
    Private Sub gridMissing_InitializeRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridMissing.InitializeRow
        Dim lngResolutionID As Long = CLng(M2Common.Util.Nz(e.Row.Cells("ResolutionID").Value, 0))
        Dim lngLegalNoticeID As Long = CLng(M2Common.Util.Nz(e.Row.Cells("LegalNoticeID").Value, 0))

        If lngResolutionID <> 0 Then    'Resolution
            ' The resolution is looked up in dsMain and passed to the cache's formatting helper to
            ' build its number and short title.
            e.Row.Cells("Description").Value = Main.Data.Cache.Util.GetResolutionNumShortTitle(dsMain.Resolution.FindByResolutionID(lngResolutionID), True)
        ElseIf lngLegalNoticeID <> 0 Then       'Legal Notice
            ' The ID is converted back to Integer because the legal notice key lookup takes an
            ' Integer, as in gridMissing_ClickCellButton.
            e.Row.Cells("Description").Value = "Legal Notice " & dsMain.LegalNotice.FindByLegalNoticeID(CInt(lngLegalNoticeID)).ShortTitle
        End If

    End Sub

#End Region

End Class
