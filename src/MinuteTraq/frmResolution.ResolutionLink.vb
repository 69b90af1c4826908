' Option Compare Text makes every string comparison in this file case-insensitive, including the
' grid column-key checks. The file wires a resolution form's sub-sections to the tables in dsMain,
' and most rows are keyed by moRecord.ResolutionID. The Functions, Projects and Sponsors CSV boxes
' follow the same pattern: ValidateItem turns typed text into a cached row's ID, then UpdatedItem
' or DeletedItem adds or deletes the matching child row and calls SynchRoutingAuto(False). The
' link, recipient and attachment sections each pair a content panel with an "insert" placeholder
' panel and resize their grid whenever rows or visibility change. Budget lines are numbered on
' insert, checked against inactive or missing budget sources when a cell is edited, and can be
' turned into a sentence on the clipboard.
Option Compare Text

Imports Infragistics.Win.UltraWinGrid
Imports M2Common
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.My.Resources
Imports MinuteTraq.MTCUtil
Imports UserTypeID = M2Common.UserType

Partial Public Class frmResolution
   Inherits MinuteTraq.GarnoDor.Controls.Form

#Region "Budget Line grid handlers"

   ' Handles checking if the Budget Source ID combobox has a not-found Budget Source ID entered.
   Private Sub gridResolutionBudgetLine_BeforeExitEditMode(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeExitEditModeEventArgs) Handles gridResolutionBudgetLine.BeforeExitEditMode
      frmDiagnosticConsole.AddLine("gridResolutionBudgetLine_BeforeExitEditMode")
      ' A cancelled edit (for example, Escape) is discarded anyway, so nothing needs checking.
      If e.CancellingEditOperation Then Exit Sub
      Dim oCell As UltraGridCell = gridResolutionBudgetLine.ActiveCell
      If oCell Is Nothing Then Exit Sub
      ' Only the budget source column gets the not-found handling; every other column leaves edit
      ' mode without checks.
      If oCell.Column.Key <> "BudgetSourceID" Then Exit Sub
      ' The cast assumes this column's resolved editor is a combo editor; SelectedIndex and
      ' CurrentEditText below come from that editor.
      Dim cboBudgetSourceEditor As Infragistics.Win.EditorWithCombo = oCell.EditorResolved

      ' Return if nothing is entered
      If cboBudgetSourceEditor.TextLength = 0 Then Exit Sub

      ' Return now if a value is selected
      If cboBudgetSourceEditor.SelectedIndex >= 0 Then Exit Sub

      ' Reached only when text was typed but matches no item in the list, so the raw text is what
      ' gets looked up.
      Dim sTextEntered As String = cboBudgetSourceEditor.CurrentEditText

      ' Check if the item exists before bothering to ask to add it (this can happen when the database is older than the client).
      Dim odsFound As DB = Data.VerifyMissing("BudgetSource", sTextEntered)
      ' A Nothing result is handled as the item not existing at all. Otherwise the returned row is
      ' handled as an inactive item, which is why it was absent from the dropdown.
      If odsFound Is Nothing Then
         ' Any result other than Cancel or Setup falls through, and the edit ends with the
         ' unmatched text.
         Dim oResult As ListItemNotFoundResult = App.OpenListItemNotFound("Budget Source", sTextEntered)
         If oResult = ListItemNotFoundResult.Cancel Then
            ' Cancelling keeps the cell in edit mode so the user can correct the text.
            e.Cancel = True
            Exit Sub
         ElseIf oResult = ListItemNotFoundResult.Setup Then
            ' Allow the caller to open the Budget Source window to add the item.
            Dim oDlg As New frmBudgetSource(sTextEntered)
            ' The cell stays in edit mode only if the Budget Source dialog is cancelled. The cell
            ' value is not set here.
            e.Cancel = (App.OpenDialog(oDlg, True) = DialogResult.Cancel)
            Exit Sub
         End If
      Else

         ' Check if Item is Inactive
         Dim oResult As InactiveItemFoundResult = App.OpenInactiveItemFound("Budget Source", sTextEntered)
         ' Only the first BudgetSource row of the returned dataset is used.
         Dim oFound As DB_1_0.BudgetSourceRow = CType(odsFound, DB_1_0).BudgetSource(0)

         Dim oBudgetSourceID As Integer = oFound.BudgetSourceID
         ' This text is what the cell shows for the ID when the item is added to the value list in
         ' the UseOnce case.
         Dim oDisplayText As String = oFound.AccountNum & " · " & oFound.BudgetSourceName

         ' A result matching none of these cases leaves e.Cancel unchanged, so edit mode exits
         ' with the typed text.
         Select Case oResult
            Case InactiveItemFoundResult.Cancel
               e.Cancel = True
               Exit Sub
            Case InactiveItemFoundResult.MakeActive
               ' Mark object as Active for future use.
               Data.MakeActive("BudgetSource", oBudgetSourceID)

               ' Assigning the ID selects the item in the combo. Unlike UseOnce, no entry is added
               ' to the grid's value list here.
               cboBudgetSourceEditor.Value = oBudgetSourceID
               e.Cancel = False
               Exit Sub
            Case InactiveItemFoundResult.UseOnce
               ' This is where we add the item if InactiveItemFoundResult.UseOnce is selected.
               gridResolutionBudgetLine.DisplayLayout.ValueLists("BudgetSource").ValueListItems.Add(oBudgetSourceID, oDisplayText)
               cboBudgetSourceEditor.Value = oBudgetSourceID
               e.Cancel = False
         End Select
      End If
   End Sub

   Private Sub lnkResolutionBudgetLineAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkResolutionBudgetLineAdd.LinkClicked
      Dim oBudgetLine As DB_1_0.ResolutionBudgetLineRow = dsMain.ResolutionBudgetLine.NewResolutionBudgetLineRow
      oBudgetLine.LineNum = Nz(dsMain.ResolutionBudgetLine.Compute("MAX(LineNum)", "ResolutionID=" & moRecord.ResolutionID), 0) + 1
      dsMain.ResolutionBudgetLine.AddResolutionBudgetLineRow(oBudgetLine)
      ' The grid is resized so the new row is visible without scrolling.
      ResizeResolutionBudgetLineGrid()
   End Sub

   ' Handles creating the Budget Explanation text inserted into the Memo field.
   Private Sub lnkResolutionBudgetCopyDescription_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkResolutionBudgetCopyDescription.LinkClicked
      Dim sBudgetDescription As String = String.Empty
      Try
         ' The flag is True when the amounts of all lines with a budget source sum to zero. For
         ' example, +500 and -500 switch the wording to "Transfer to/from"; +500 and -200 keep
         ' "Increase/Decrease".
         Dim bAllRevenue As Boolean = Nz(dsMain.ResolutionBudgetLine.Compute("SUM(Amount)", "ResolutionID=" & moRecord.ResolutionID & " AND BudgetSourceID Is Not Null"), 0) = 0

         ' Lines with no budget source are skipped, and the rest are joined in LineNum order with
         ' "; and ".
         For Each oBudgetLine As DB_1_0.ResolutionBudgetLineRow In dsMain.ResolutionBudgetLine.Select("ResolutionID=" & moRecord.ResolutionID & " AND BudgetSourceID Is Not Null", "LineNum")
            ' A null amount counts as 0, and 0 is not positive, so such a line reads "Decrease" or
            ' "Transfer from".
            Dim decBudgetAmount As Decimal = Nz(oBudgetLine("Amount"), 0)
            If sBudgetDescription.Length > 0 Then sBudgetDescription &= "; and "
            If bAllRevenue Then
               sBudgetDescription &= IIf(decBudgetAmount > 0, "Transfer to ", "Transfer from ")
            Else
               sBudgetDescription &= IIf(decBudgetAmount > 0, "Increase ", "Decrease ")
            End If
            ' The account text comes from the cached budget source lookup for this line's ID.
            sBudgetDescription &= "account " & Data.Cache.Util.GetBudgetSource(oBudgetLine.BudgetSourceID, "Unknown", "(")
            ' The sign is already expressed by the verb, so only the absolute value is shown,
            ' formatted as currency under the current culture. For example, -250 becomes "$250.00"
            ' under en-US.
            sBudgetDescription &= " in the amount of " & Math.Abs(decBudgetAmount).ToString("c")
            If oBudgetLine.IsMemoNull = False Then sBudgetDescription &= " for " & oBudgetLine.Memo
         Next
         ' An empty string here means no line had a budget source; the clipboard is left
         ' untouched.
         If sBudgetDescription.Length = 0 Then
            MsgBox("There was no Budget Lines to copy. Please add lines to the table and try again.", MsgBoxStyle.Exclamation, "Copy Budget Table")
            Exit Sub
         End If

         ' Passing True keeps the text on the clipboard after the application exits.
         Clipboard.SetDataObject(sBudgetDescription, True)
         MsgBox("The following text has been Copied and can now be Pasted:" & vbNewLine & vbNewLine & sBudgetDescription, MsgBoxStyle.Information, "Budget Table Copied to Clipboard")
      Catch Ex As Exception
         ' Any failure while building or copying, such as a busy clipboard, is reported here and
         ' not thrown.
         MsgBox(Ex.Message, MsgBoxStyle.Exclamation, "Error Copying Table")
      End Try
   End Sub
#End Region

#Region "_Resolution Link"

   Private Sub lblResLinkInsert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblResLinkInsert.Click
      ' Turns on the ResLink toolbar check tool, then adds a blank link row by calling the Add
      ' handler directly. That handler ignores its sender and event arguments, so Nothing is safe
      ' to pass.
      GetCheckTool(tbForm, "ResLink", False).Checked = True
      lnkResLinkAdd_LinkClicked(Nothing, Nothing)
   End Sub

   Private Sub pnlResLinkInsert_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles pnlResLinkInsert.VisibleChanged
      ' The wording depends on whether any link rows exist yet.
      lblResLinkInsert.Text = IIf(dsMain.ResLink.Count <= 0, "Click here to insert the Link information.", "Click here to view the Link information.")
   End Sub

   Private Sub pnlResLink_VisibleChanged(sender As Object, e As EventArgs) Handles pnlResLink.VisibleChanged
      ' In simple mode the placeholder panel is not toggled; only the grid is resized.
      If Data.AgencySettings.ResolutionSimpleMode Then
         ResizeLinkGrid()
         Exit Sub
      End If
      ' The placeholder and the link panel are shown alternately, so exactly one of them is
      ' visible.
      pnlResLinkInsert.Visible = Not pnlResLink.Visible
      ResizeLinkGrid()
   End Sub

   Public Sub ResizeLinkGrid()
      ' The height is 19 per visible row plus 22. For example, 3 rows give a 79-pixel grid and a
      ' 126-pixel panel, and 0 rows give 22 and 69.
      Dim lgHeight As Integer = gridLink.Rows.VisibleRowCount * 19
      lgHeight += 22
      lgHeight = Math.Max(22, lgHeight)
      gridLink.Height = lgHeight
      pnlResLink.Height = lgHeight + 47
   End Sub

   Private Sub RemoveEmptyResLinkLines()
      ' Removes Link lines that are empty of data.
      Dim mroTodelete() As DB_1_0.ResLinkRow = CType(dsMain.ResLink.Select("ToResolutionID IS NULL AND ResLinkTypeID IS NULL AND Memo IS NULL"), DB_1_0.ResLinkRow())
      For Each oRow As DB_1_0.ResLinkRow In mroTodelete
         oRow.Delete()
      Next
      If mroTodelete.Length > 0 Then ResizeLinkGrid()
   End Sub

   Private Sub lnkResLinkAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkResLinkAdd.LinkClicked
      ' The row is added with its column defaults, and the bound grid shows it at once.
      Dim moLinkRow As DB_1_0.ResLinkRow = dsMain.ResLink.NewResLinkRow
      dsMain.ResLink.AddResLinkRow(moLinkRow)
      ResizeLinkGrid()
   End Sub

   Private Sub gridLink_AfterRowsDeleted(sender As Object, e As EventArgs) Handles gridLink.AfterRowsDeleted
      ResizeLinkGrid()
   End Sub

   Private Sub gridLink_AfterRowInsert(sender As Object, e As RowEventArgs) Handles gridLink.AfterRowInsert
      ResizeLinkGrid()
   End Sub

   Private Sub gridLink_Validate(ByVal sender As System.Object, ByVal e As MinuteTraq.GarnoDor.Controls.FormValidationEventArgs) Handles gridLink.Validate
      ' ValidateRequiredFields returning True means at least one of this resolution's link rows
      ' lacks a target or a link type. Inbound rows owned by other resolutions are not checked.
      If Util.ValidateRequiredFields(dsMain.ResLink.Select("ResolutionID=" & moRecord.ResolutionID), "ToResolutionID,ResLinkTypeID") Then
         e.SetError("Required Fields are Empty")
      End If
   End Sub

   Private Sub gridLink_AfterCellUpdate(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridLink.AfterCellUpdate
      ' GridID maps the grid row to its ResLinkID. If no matching table row is found, there is
      ' nothing to update.
      Dim oRow As DB_1_0.ResLinkRow = dsMain.ResLink.FindByResLinkID(GridID(e.Cell.Row, Nothing))
      If oRow Is Nothing Then Exit Sub

      ' True when the row is an outbound link owned by the current resolution.
      Dim bSelf As Boolean = (oRow.ResolutionID = moRecord.ResolutionID)

      Select Case e.Cell.Column.Key
         Case "ResLinkTypeID", "ToResolutionID"
            ' Editing one of the required fields clears the error that validation set on that
            ' column.
            oRow.SetColumnError(e.Cell.Column.Key, String.Empty)
            Exit Sub
         Case "DocID"
            If bSelf Then
               ' For outbound rows, picking a document in DocID also stores it as the link target.
               ' Inbound rows never change their target this way.
               e.Cell.Row.Cells("ToResolutionID").Value = e.Cell.Value
            End If
      End Select
   End Sub

   Private Sub gridLink_InitializeRow(sender As Object, e As InitializeRowEventArgs) Handles gridLink.InitializeRow
      ' After this branch, ResolutionID holds the other document's ID. With current resolution 10,
      ' an outbound row 10→25 gives 25, and an inbound row 7→10 keeps 7.
      Dim ResolutionID As Long = Nz(e.Row.Cells("ResolutionID").Value, 0)
      If ResolutionID = moRecord.ResolutionID Then
         ResolutionID = Nz(e.Row.Cells("ToResolutionID").Value, 0)
      Else
         ' Inbound links belong to another document, so they are made read-only and marked with an
         ' arrow and a tooltip.
         e.Row.Activation = Activation.NoEdit
         e.Row.RowSelectorAppearance.Image = My.Resources.arrow_right_blue_flat
         e.Row.ToolTipText = "Inbound Link: is from another document referencing the document currently being viewed."
      End If

      ' DocID and Title are not refreshed while the Title cell is active, so the user's typing is
      ' not overwritten.
      If gridLink.ActiveCell Is Nothing OrElse gridLink.ActiveCell.Column.Key <> AttachmentGridColumns.Title.ToString Then
         ' An ID of 0 means no linked document and is stored as DBNull.
         e.Row.Cells("DocID").Value = IIf(ResolutionID = 0, DBNull.Value, ResolutionID)
         ' Title lookup falls back in order: the cached number/short title, then the column's
         ' value list text, then a synchronous lookup through the autocomplete control.
         e.Row.Cells(AttachmentGridColumns.Title.ToString).Value = Data.Cache.Util.GetResolutionNumShortTitle(ResolutionID, False)
         If Util.Empty(e.Row.Cells(AttachmentGridColumns.Title.ToString).Text) Then
            ' Any failure of the value list lookup, including a missing list, is swallowed and
            ' leaves the title empty for the next fallback.
            Try
               Dim iIndex As Integer = 0
               e.Row.Cells(AttachmentGridColumns.Title.ToString).Value = e.Row.Cells(AttachmentGridColumns.Title.ToString).Column.ValueList.GetText(ResolutionID, iIndex)
            Catch
            End Try
         End If

         If ResolutionID > 0 Then
            If Util.Empty(e.Row.Cells(AttachmentGridColumns.Title.ToString).Text) Then
               e.Row.Cells(AttachmentGridColumns.Title.ToString).Value = ctlResolutionLinkAutocomplete.LookupTitleSync(ResolutionID)
            End If
         End If
      End If
   End Sub

#End Region

#Region "_Functional Categories"

   Private Sub txtFunctions_ValidateItem(ByVal sender As MinuteTraq.GarnoDor.Controls.CSVBox, ByVal e As MinuteTraq.GarnoDor.Controls.CSVBoxItem) Handles txtFunctions.ValidateItem
      Dim rowFunc() As DB_1_0.FunctionalCategoryRow

      ' Lookups run in order, and the first non-empty result wins. Exact name match comes first,
      ' whether or not the category is inactive. Next comes a partial name match among active
      ' categories visible to the selected department and category. Last, numeric text is tried as
      ' an ID.
      rowFunc = CType(Data.Cache.FunctionalCategory.Select("FunctionalCategoryName=" & Quote(e.DisplayText)), DB_1_0.FunctionalCategoryRow())
      If rowFunc Is Nothing OrElse rowFunc.Length <= 0 Then
         ' A category passes a visibility test if it is flagged visible to all departments (or
         ' categories), or if its ID is listed in FunctionVisibility rows for the currently
         ' selected department (or category).
         rowFunc = CType(Data.Cache.FunctionalCategory.Select("(Inactive = False)" & _
             " AND (VisibleAllDepartments = True OR " & SQLIn("FunctionalCategoryID", Data.Cache.FunctionVisibility.FunctionIDColumn, "DepartmentID=" & cboDepartmentID.SelectedValueLong) & ")" & _
             " AND (VisibleAllCategories = True OR " & SQLIn("FunctionalCategoryID", Data.Cache.FunctionVisibility.FunctionIDColumn, "CategoryID=" & cboResolutionCategoryID.SelectedValueLong) & ")" & _
             " AND " & SQLLike("FunctionalCategoryName", e.DisplayText, SQLWildcardMatching.PartialMatching)), _
         DB_1_0.FunctionalCategoryRow())
      End If
      If rowFunc Is Nothing OrElse rowFunc.Length <= 0 Then
         If IsNumeric(e.DisplayText) Then
            ' Numeric text is used directly as a FunctionalCategoryID.
            rowFunc = CType(Data.Cache.FunctionalCategory.Select("FunctionalCategoryID=" & e.DisplayText), DB_1_0.FunctionalCategoryRow())
         End If
      End If

      If rowFunc Is Nothing OrElse rowFunc.Length <= 0 Then
         ' New value entered.
         e.Valid = False
         Exit Sub
      End If

      ' Existing value entered, use its attributes.
      With rowFunc(0)
         ' The item is rewritten to the canonical name and ID, so a partial or numeric entry
         ' displays as the full category name.
         e.DisplayText = .FunctionalCategoryName
         e.Value = .FunctionalCategoryID
      End With
      e.Valid = True
   End Sub

   Private Sub txtFunctions_UpdatedItem(ByVal sender As MinuteTraq.GarnoDor.Controls.CSVBox, ByVal e As MinuteTraq.GarnoDor.Controls.CSVBoxItem) Handles txtFunctions.UpdatedItem
      ' e.Value is the functional category id
      Dim rowFunc() As DB_1_0.ResolutionFunctionRow
      Dim rowNew As DB_1_0.ResolutionFunctionRow

      Dim mbModified As Boolean = False

      ' The search covers every ResolutionFunction row in dsMain, and DataTable.Select skips rows
      ' already marked deleted. A category removed earlier in the session therefore gets a fresh
      ' row when re-added.
      rowFunc = CType(dsMain.ResolutionFunction.Select("FunctionID=" & e.Value), DB_1_0.ResolutionFunctionRow())
      If rowFunc Is Nothing OrElse rowFunc.Length <= 0 Then  ' if no resolution functions were found in the list
         rowNew = dsMain.ResolutionFunction.NewResolutionFunctionRow
         rowNew.ResolutionID = moRecord.ResolutionID
         rowNew.FunctionID = e.Value
         dsMain.ResolutionFunction.AddResolutionFunctionRow(rowNew)
         mbModified = True
      End If

      If mbModified Then
         ' Routing is resynchronised only when a row was actually added.
         SynchRoutingAuto(False)
      End If

   End Sub

   Private Sub txtFunctions_DeletedItem(ByVal sender As MinuteTraq.GarnoDor.Controls.CSVBox, ByVal e As MinuteTraq.GarnoDor.Controls.CSVBoxItem) Handles txtFunctions.DeletedItem
      Dim rowFunc() As DB_1_0.ResolutionFunctionRow
      rowFunc = CType(dsMain.ResolutionFunction.Select("FunctionID=" & e.Value), DB_1_0.ResolutionFunctionRow())
      If rowFunc Is Nothing Or rowFunc.Length <= 0 Then
         Exit Sub
      End If

      ' remove the row.
      rowFunc(0).Delete()
      SynchRoutingAuto(False)
   End Sub

#End Region

#Region "_Projects"

   Private Sub txtProjects_ValidateItem(ByVal sender As MinuteTraq.GarnoDor.Controls.CSVBox, ByVal e As MinuteTraq.GarnoDor.Controls.CSVBoxItem) Handles txtProjects.ValidateItem
      Dim rowProject() As DB_1_0.ProjectRow

      ' Same three-step lookup as functional categories, except the partial match filters only on
      ' Inactive, with no department or category visibility.
      rowProject = CType(Data.Cache.Project.Select("ProjectName=" & Quote(e.DisplayText)), DB_1_0.ProjectRow())
      If rowProject Is Nothing OrElse rowProject.Length <= 0 Then
         rowProject = CType(Data.Cache.Project.Select("(Inactive = False) AND " & SQLLike("ProjectName", e.DisplayText, SQLWildcardMatching.PartialMatching)), DB_1_0.ProjectRow())
      End If
      If rowProject Is Nothing OrElse rowProject.Length <= 0 Then
         If IsNumeric(e.DisplayText) Then
            ' Numeric text is used directly as a ProjectID.
            rowProject = CType(Data.Cache.Project.Select("ProjectID=" & e.DisplayText), DB_1_0.ProjectRow())
         End If
      End If

      If rowProject Is Nothing OrElse rowProject.Length <= 0 Then
         ' New value entered.
         e.Valid = False
         Exit Sub
      End If

      ' Existing value entered, use its attributes.
      With rowProject(0)
         ' The entry is replaced by the project's stored name and ID, so partial or numeric input
         ' is normalised.
         e.DisplayText = .ProjectName
         e.Value = .ProjectID
      End With
      e.Valid = True
   End Sub

   Private Sub txtProjects_UpdatedItem(ByVal sender As MinuteTraq.GarnoDor.Controls.CSVBox, ByVal e As MinuteTraq.GarnoDor.Controls.CSVBoxItem) Handles txtProjects.UpdatedItem
      Dim rowProject() As DB_1_0.ResolutionProjectRow
      Dim rowNew As DB_1_0.ResolutionProjectRow

      Dim mbModified As Boolean = False

      ' The search is by ProjectID across all non-deleted ResolutionProject rows. An existing row
      ' means nothing is added and routing is left alone.
      rowProject = CType(dsMain.ResolutionProject.Select("ProjectID=" & e.Value), DB_1_0.ResolutionProjectRow())
      If rowProject Is Nothing OrElse rowProject.Length <= 0 Then
         rowNew = dsMain.ResolutionProject.NewResolutionProjectRow
         rowNew.ResolutionID = moRecord.ResolutionID
         rowNew.ProjectID = e.Value
         dsMain.ResolutionProject.AddResolutionProjectRow(rowNew)
         mbModified = True
      End If

      If mbModified Then
         SynchRoutingAuto(False)
      End If
   End Sub

   Private Sub txtProjects_DeletedItem(ByVal sender As MinuteTraq.GarnoDor.Controls.CSVBox, ByVal e As MinuteTraq.GarnoDor.Controls.CSVBoxItem) Handles txtProjects.DeletedItem
      Dim rowProject() As DB_1_0.ResolutionProjectRow
      rowProject = CType(dsMain.ResolutionProject.Select("ProjectID=" & e.Value), DB_1_0.ResolutionProjectRow())
      If rowProject Is Nothing Or rowProject.Length <= 0 Then
         Exit Sub
      End If

      ' remove the row.
      rowProject(0).Delete()
      SynchRoutingAuto(False)
   End Sub

#End Region

#Region "Sponsor CSVBox Methods"

   Private Sub txtSponsors_ValidateItem(ByVal sender As MinuteTraq.GarnoDor.Controls.CSVBox, ByVal e As MinuteTraq.GarnoDor.Controls.CSVBoxItem) Handles txtSponsors.ValidateItem
      Dim rowBoards() As DB_1_0.UserAccountRow

      ' The first lookup is an exact UserName among Boards-type accounts, with no Sponsor or
      ' Inactive filter. If that fails, a partial UserName match among active sponsors is tried,
      ' then a beginning-of-first-name or beginning-of-last-name match.
      rowBoards = CType(Data.Cache.UserAccount.Select("UserTypeID=" & UserTypeID.Boards & " AND UserName=" & Quote(e.DisplayText)), DB_1_0.UserAccountRow())
      If rowBoards Is Nothing OrElse rowBoards.Length <= 0 Then
         rowBoards = CType(Data.Cache.UserAccount.Select("(Sponsor = True) AND (Inactive = False) AND " & SQLLike("UserName", e.DisplayText, SQLWildcardMatching.PartialMatching)), DB_1_0.UserAccountRow())
      End If
      If rowBoards Is Nothing OrElse rowBoards.Length <= 0 Then
         rowBoards = CType(Data.Cache.UserAccount.Select("(Sponsor = True) AND (Inactive = False) AND (" & SQLLike("FirstName", e.DisplayText, SQLWildcardMatching.BeginningMatching) & " OR " & SQLLike("LastName", e.DisplayText, SQLWildcardMatching.BeginningMatching) & ")"), DB_1_0.UserAccountRow())
      End If
      If rowBoards Is Nothing OrElse rowBoards.Length <= 0 Then
         ' New value entered.
         e.Valid = False
         Exit Sub
      End If

      ' Existing value entered, use its attributes.
      With rowBoards(0)
         ' The entry is normalised to the account's UserName, and its value becomes the UserID.
         e.DisplayText = .UserName
         e.Value = .UserID
      End With
      e.Valid = True
   End Sub

   Private Sub txtSponsors_UpdatedItem(ByVal sender As MinuteTraq.GarnoDor.Controls.CSVBox, ByVal e As MinuteTraq.GarnoDor.Controls.CSVBoxItem) Handles txtSponsors.UpdatedItem
      Dim rowBoards() As DB_1_0.ResolutionSponsorRow
      Dim rowNew As DB_1_0.ResolutionSponsorRow

      ' Sort stores the 1-based position of the item in the box (e.Index + 1), so reordering
      ' sponsors updates existing rows. Unlike functions and projects, routing is resynchronised
      ' on every update.
      rowBoards = CType(dsMain.ResolutionSponsor.Select("UserID=" & e.Value), DB_1_0.ResolutionSponsorRow())
      If rowBoards Is Nothing OrElse rowBoards.Length <= 0 Then
         rowNew = dsMain.ResolutionSponsor.NewResolutionSponsorRow
         rowNew.ResolutionID = moRecord.ResolutionID
         rowNew.UserID = e.Value
         rowNew.Sort = e.Index + 1
         dsMain.ResolutionSponsor.AddResolutionSponsorRow(rowNew)
      Else
         rowNew = rowBoards(0)
         ' Sort is written only when it differs, which avoids marking an unchanged row as
         ' modified.
         If (e.Index + 1) <> rowNew.Sort Then rowNew.Sort = e.Index + 1
      End If
      SynchRoutingAuto(False)
   End Sub

   Private Sub txtSponsors_DeletedItem(ByVal sender As MinuteTraq.GarnoDor.Controls.CSVBox, ByVal e As MinuteTraq.GarnoDor.Controls.CSVBoxItem) Handles txtSponsors.DeletedItem
      Dim rowBoards() As DB_1_0.ResolutionSponsorRow
      rowBoards = CType(dsMain.ResolutionSponsor.Select("UserID=" & e.Value), DB_1_0.ResolutionSponsorRow())
      If rowBoards Is Nothing Or rowBoards.Length <= 0 Then
         Exit Sub
      End If

      ' remove the row.
      rowBoards(0).Delete()
      SynchRoutingAuto(False)
   End Sub

#End Region

#Region "_Recipient Tracking"
   Private Sub lblRecipientTrackingInsert_Click(sender As Object, e As EventArgs) Handles lblRecipientTrackingInsert.Click
      ' Turning on the toolbar check tool is the only action here; the panels react through their
      ' VisibleChanged handlers.
      GetCheckTool(tbForm, "ResolutionRecipientTracking", False).Checked = True
   End Sub

   Private Sub pnlRecipientTrackingInsert_VisibleChanged(sender As Object, e As EventArgs) Handles pnlRecipientTrackingInsert.VisibleChanged
      ' The wording depends on whether any recipient rows exist yet.
      lblRecipientTrackingInsert.Text = IIf(dsMain.ResolutionRecipient.Count <= 0, "Click here to insert the Recipient Tracking information.", "Click here to view the Recipient Tracking information.")
   End Sub

   Private Sub pnlRecipientTracking_VisibleChanged(sender As Object, e As EventArgs) Handles pnlRecipientTracking.VisibleChanged
      ' In simple mode the placeholder panel is not toggled; only the grid is resized.
      If Data.AgencySettings.ResolutionSimpleMode Then
         ResizeResolutionRecipientGrid()
         Exit Sub
      End If
      pnlRecipientTrackingInsert.Visible = Not pnlRecipientTracking.Visible
      ResizeResolutionRecipientGrid()
   End Sub

   Private Sub lnkSelectRecipients_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSelectRecipients.LinkClicked
      Dim oLinks As DB_1_0.ResolutionRecipientRow() = CType(dsMain.ResolutionRecipient.Select(), DB_1_0.ResolutionRecipientRow())
      ' The array is sized to the current link rows: three links give New(2), a length of 3, and
      ' zero links give New(-1), an empty array.
      Dim oRecipientsDataSource As DB_1_0.RecipientRow() = New DB_1_0.RecipientRow(oLinks.Length - 1) {}
      For I As Integer = 0 To oRecipientsDataSource.Length - 1
         oRecipientsDataSource(I) = oLinks(I).RecipientRow
      Next
      ' The dialog starts from the recipients already linked and returns the chosen set, or
      ' Nothing on cancel, in which case nothing changes.
      oRecipientsDataSource = App.OpenSelectRecipients(String.Empty, oRecipientsDataSource)
      If oRecipientsDataSource IsNot Nothing Then
         ' The chosen recipient rows are merged into dsMain first, so they exist as parent rows
         ' before the links that reference them are added.
         dsMain.Merge(oRecipientsDataSource)
         RefreshRecipients(MTDataAction.Edited, Nothing)
         Dim oFound As DB_1_0.ResolutionRecipientRow
         ' Links are added for chosen recipients not yet linked. The next loop then deletes links
         ' whose recipient was not chosen, so the links end up matching the selection exactly.
         For Each oRecipient As DB_1_0.RecipientRow In oRecipientsDataSource
            oFound = dsMain.ResolutionRecipient.FindByResolutionIDRecipientID(moRecord.ResolutionID, oRecipient.RecipientID)
            If oFound Is Nothing Then dsMain.ResolutionRecipient.AddResolutionRecipientRow(moRecord, oRecipient, True) 'Append
         Next
         For Each oRecipient As DB_1_0.ResolutionRecipientRow In moRecord.GetResolutionRecipientRows
            If FindRecipient(oRecipientsDataSource, oRecipient.RecipientID) Is Nothing Then
               oRecipient.Delete()
            End If
         Next
         ResizeResolutionRecipientGrid()
      End If
   End Sub

   ''' <summary>
   ''' A linear search by RecipientID that returns Nothing when the ID is absent; the caller uses
   ''' Nothing to decide which links to delete.
   ''' </summary>
   Private Function FindRecipient(ByVal aRecipients As DB_1_0.RecipientRow(), ByVal iRecipientID As Integer) As DB_1_0.RecipientRow
      For Each oRecipient As DB_1_0.RecipientRow In aRecipients
         If oRecipient.RecipientID = iRecipientID Then Return oRecipient
      Next
      Return Nothing
   End Function

   Public Sub ResizeResolutionRecipientGrid()
      ' Same sizing rule as the link grid: 19 per visible row plus 22, and the panel is 47 taller
      ' than the grid.
      Dim lgHeight As Integer = gridResolutionRecipient.Rows.VisibleRowCount * 19
      lgHeight += 22
      lgHeight = Math.Max(22, lgHeight)
      gridResolutionRecipient.Height = lgHeight
      pnlRecipientTracking.Height = lgHeight + 47
   End Sub

   Private Sub gridResolutionRecipient_AfterRowsDeleted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridResolutionRecipient.AfterRowsDeleted
      ' Deleting or inserting rows changes the visible row count, so the grid is resized to fit.
      ResizeResolutionRecipientGrid()
   End Sub

   Private Sub gridResolutionRecipient_AfterRowInsert(sender As Object, e As RowEventArgs) Handles gridResolutionRecipient.AfterRowInsert
      ResizeResolutionRecipientGrid()
   End Sub
#End Region

#Region "_Attachment"

   Private Sub lblAttachmentInsert_Click(sender As Object, e As EventArgs) Handles lblAttachmentInsert.Click
      ' Turning on the toolbar check tool is the only action here; the panels react through their
      ' VisibleChanged handlers.
      GetCheckTool(tbForm, "ResolutionAttachments", False).Checked = True
   End Sub

   Private Sub pnlAttachmentInsert_VisibleChanged(sender As Object, e As EventArgs) Handles pnlAttachmentInsert.VisibleChanged
      ' The wording depends on whether any attachments exist yet.
      lblAttachmentInsert.Text = IIf(dsMain.Attachment.Count = 0, "Click here to insert Attachments.", "Click here to view the Attachments.")
   End Sub

   Private Sub pnlAttachment_VisibleChanged(sender As Object, e As EventArgs) Handles pnlAttachment.VisibleChanged
      ' In simple mode the placeholder panel is not toggled; only the grid is resized.
      If Data.AgencySettings.ResolutionSimpleMode Then
         ResizeAttachmentGrid()
         Exit Sub
      End If
      ' The placeholder and the attachment panel are shown alternately.
      pnlAttachmentInsert.Visible = Not pnlAttachment.Visible
      ResizeAttachmentGrid()
   End Sub
#End Region


End Class
