' Loads the resolution form's lookup lists, pick lists and status-dependent controls from the
' shared data cache and the form's dataset dsMain. Each refresh proc that takes Action and
' dsReturn merges the whole cached table when called as GetByPage with no dataset, or only the
' matching table of dsReturn when one is passed, and then rebuilds the controls that depend on it.
' The list builders show active or visible entries plus any entry the current record moRecord
' already references, so an existing selection stays listable even after it is retired. Calls
' chain: user accounts rebuild sponsors and initiators, initiators set the default initiator, and
' the file type refreshes the heading, custom fields and caption. Several methods read moRecord
' without a Nothing check, so they need a loaded record.
Option Compare Text
#Region "Compilation Options"
Option Explicit On
#End Region

#Region "Namespaces"
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinTree
Imports System.Drawing.Printing
Imports Aspose.Words
Imports ceTe.BelleTor.PageElements
Imports System.Linq
Imports Infragistics.Win.UltraWinToolbars
Imports M2Common
#End Region

Partial Public Class frmResolution
  Inherits MinuteTraq.GarnoDor.Controls.Form
  Implements IDiagnosticScriptHandler


#Region "Class Variables"
#End Region

#Region "Controls"
#End Region

#Region "DataCache Refresh Procs"
#Region "Lookup Lists"
  ''' <summary>
  ''' With any other Action and no dsReturn nothing is merged, but the value list is still rebuilt
  ''' from what dsMain already holds.
  ''' </summary>
  Private Sub RefreshFunctionalCategories(Optional ByVal Action As MTDataAction = MTDataAction.GetByPage, Optional ByVal dsReturn As DB = Nothing)
    If Action = MTDataAction.GetByPage AndAlso dsReturn Is Nothing Then
      dsMain.Merge(Main.Data.Cache.FunctionalCategory)
    ElseIf Not dsReturn Is Nothing Then
      dsMain.Merge(dsReturn.FunctionalCategory)
    End If

    If Not moRecord Is Nothing Then
      ' The first three conditions sit inside one outer pair of parentheses so the OR added below
      ' applies to the whole group: a category is listed if it is visible to the selected
      ' resolution category and department and not inactive, or if it is already linked to this
      ' resolution, which keeps an inactive linked category selectable.
      Dim sFilter As String = "((VisibleAllCategories = True OR " & M2Common.Util.SQLIn("FunctionalCategoryID", Main.Data.Cache.FunctionVisibility.FunctionIDColumn, "CategoryID=" & cboResolutionCategoryID.SelectedValueLong) & ")"
      sFilter &= " AND (VisibleAllDepartments = True OR " & M2Common.Util.SQLIn("FunctionalCategoryID", Main.Data.Cache.FunctionVisibility.FunctionIDColumn, "DepartmentID=" & cboDepartmentID.SelectedValueLong) & ")"
      sFilter &= " AND (Inactive = False))"
      sFilter &= " OR " & M2Common.Util.SQLIn("FunctionalCategoryID", dsMain.ResolutionFunction.FunctionIDColumn, "ResolutionID=" & moRecord.ResolutionID)

      ' The list is rebuilt only when a record is loaded, because the filter needs
      ' moRecord.ResolutionID.
      MTCUtil.InfragisticsUtil.TableToValueList(txtFunctions, dsMain.FunctionalCategory, "FunctionalCategoryName", sFilter)
    End If
  End Sub

  ''' <summary>
  ''' Same merge rule as the other lookup refreshes; rebuilding the pick list is left to
  ''' RefreshProjectList.
  ''' </summary>
  Private Sub RefreshProjects(Optional ByVal Action As MTDataAction = MTDataAction.GetByPage, Optional ByVal dsReturn As DB = Nothing)
    If Action = MTDataAction.GetByPage AndAlso dsReturn Is Nothing Then
      dsMain.Merge(Main.Data.Cache.Project)
    ElseIf Not dsReturn Is Nothing Then
      dsMain.Merge(dsReturn.Project)
    End If

    Call RefreshProjectList()
  End Sub

  ''' <summary>
  ''' The merged user table feeds the approval grid's UserAccount value list, the sponsor list and,
  ''' outside loading, the initiator combo.
  ''' </summary>
  Private Sub RefreshUserAccounts(Optional ByVal Action As MTDataAction = MTDataAction.GetByPage, Optional ByVal dsReturn As DB = Nothing)
    If Action = MTDataAction.GetByPage AndAlso dsReturn Is Nothing Then
      dsMain.Merge(Main.Data.Cache.UserAccount)
    ElseIf Not dsReturn Is Nothing Then
      dsMain.Merge(dsReturn.UserAccount)
    End If

    MTCUtil.InfragisticsUtil.TableToValueList(gridResolutionApproval.DisplayLayout.ValueLists("UserAccount"), dsMain.UserAccount, "UserName")
    Call RefreshSponsorList() ' Update sponsor list
    ' While mfLoading is set the initiator list is not rebuilt from here.
    If Not mfLoading Then
      Call RefreshInitiators()
    End If
  End Sub

  ''' <summary>
  ''' Only sponsor-type users are considered, in user name order; a user is shown if active and
  ''' flagged Sponsor, or if already a sponsor of the current record.
  ''' </summary>
  Private Sub RefreshSponsorList()
    Try
      ' BeginUpdate is paired with EndUpdate in Finally so the list box is released even if the
      ' select or lookup throws.
      txtSponsors.BeginUpdate()
      txtSponsors.ListBox.Items.Clear()

      Dim bSelected As Boolean
      For Each dr As DB_1_0.UserAccountRow In dsMain.UserAccount.Select("UserTypeID=" & CType(UserType.Sponsor, Integer), "UserName")
        bSelected = (Not moRecord Is Nothing AndAlso Not dsMain.ResolutionSponsor.FindByResolutionIDUserID(moRecord.ResolutionID, dr.UserID) Is Nothing)
        If (Not dr.Inactive AndAlso dr.Sponsor) OrElse bSelected Then
          txtSponsors.ListBox.Items.Add(dr.UserName)
        End If
      Next
    Finally
      txtSponsors.EndUpdate()
    End Try
  End Sub

  Private Sub RefreshProjectList()
    Try
      txtProjects.BeginUpdate()
      txtProjects.ListBox.Items.Clear()
      Dim bSelected As Boolean
      ' An empty filter selects every project, sorted by name.
      For Each dr As DB_1_0.ProjectRow In dsMain.Project.Select("", "ProjectName")
        bSelected = (Not moRecord Is Nothing AndAlso Not dsMain.ResolutionProject.FindByResolutionIDProjectID(moRecord.ResolutionID, dr.ProjectID) Is Nothing)
        ' A project is shown if it is active and either has no department or belongs to a
        ' department of the current user, or if it is already linked to this resolution.
        If (Not dr.Inactive AndAlso (dr.IsDepartmentIDNull OrElse Not M2Common.Main.Master.CurrentUserDepartment(dr.DepartmentID) Is Nothing)) OrElse bSelected Then
          txtProjects.ListBox.Items.Add(dr.ProjectName)
        End If
      Next
    Finally
      txtProjects.EndUpdate()
    End Try
  End Sub

  Private Sub RefreshInitiators()
    Dim Base As Long
    ' The original initiator is kept only while the department matches the saved one: with
    ' original DepartmentID 3 and InitiatorUserID 42, keeping department 3 gives Base 42 and user
    ' 42 is added to the list, while switching to department 4 leaves Base at 0.
    If Not moRecord Is Nothing AndAlso moRecord.HasVersion(DataRowVersion.Original) AndAlso CLng(M2Common.Util.Nz(moRecord("DepartmentID", DataRowVersion.Original), 0)) = cboDepartmentID.SelectedValueLong Then Base = CLng(M2Common.Util.Nz(moRecord("InitiatorUserID", DataRowVersion.Original), 0))
    Dim sFilter As String
    If cboDepartmentID.IsEmpty Then
      ' This condition matches no row, so without a department the list holds at most the original
      ' initiator.
      sFilter = "(True = False)"
    Else
      ' Active users flagged as initiators for the selected department in the UserDepartment
      ' cache.
      sFilter = "((Inactive = False) AND " & M2Common.Util.SQLIn("UserID", Main.Data.Cache.UserDepartment, "(Initiator = True) AND (DepartmentID = " & cboDepartmentID.SelectedValueLong & ")") & ")"
    End If

    If Base <> 0 Then
      sFilter &= " OR (UserID = " & Base & ")"
    End If
    ' The list is filled from the cache's UserAccount table, not from dsMain.
    MTCUtil.InfragisticsUtil.TableToValueList(cboInitiatorUserID, Main.Data.Cache.UserAccount, "UserName", sFilter, "UserName")

    Call RefreshDefaultInitiator()
  End Sub

  Private Sub RefreshDefaultInitiator()
    If cboInitiatorUserID.SelectedIndex < 0 Then 'Don't use cboInitiatorUserID.IsEmpty - only check for change if empty (wipe out change yet remains empty still preferred... user did want it cleared...)
      If cboInitiatorUserID.Items.Count > 0 Then
        ' When the department is unchanged from the saved row the saved initiator is restored;
        ' otherwise the first listed initiator becomes the default.
        If moRecord.HasVersion(DataRowVersion.Original) AndAlso cboDepartmentID.SelectedValueLong = M2Common.Util.Nz(moRecord("DepartmentID", DataRowVersion.Original), 0) Then
          cboInitiatorUserID.Value = M2Common.Util.Ne(moRecord("InitiatorUserID", DataRowVersion.Original), "")
        Else
          cboInitiatorUserID.SelectedIndex = 0
        End If
      ElseIf Not cboInitiatorUserID.IsEmpty Then
        ' No initiators are available but a value remains, so the value is cleared to match the
        ' empty list.
        cboInitiatorUserID.Value = String.Empty
      End If
    End If
  End Sub

  ''' <summary>
  ''' Only a returned dataset is merged; the combo is always refilled from the cache's Meeting
  ''' table.
  ''' </summary>
  Private Sub RefreshMeetings(Optional ByVal Action As MTDataAction = MTDataAction.GetByPage, Optional ByVal dsReturn As DB = Nothing)
    If Not dsReturn Is Nothing Then
      dsMain.Merge(dsReturn.Meeting)
    End If

    Dim lSelection As Long
    ' lSelection stays 0 when there is no record or the record has no meeting.
    If Not moRecord Is Nothing AndAlso Not moRecord.IsMeetingIDNull Then lSelection = moRecord.MeetingID

    Try
      cboMeetingID.BeginUpdate()
      cboMeetingID.Items.Clear()

      Dim dr As DB_1_0.MeetingRow
      Dim lMeetingGroupID As Integer = MeetingGroupID
      ' The opening parenthesis here is closed below, so the due-date test applies only to the
      ' needs-resolution meetings of the meeting group and never to the record's own meeting.
      Dim sFilter As String = "(MeetingStatusID = " & CByte(M2Common.MeetingStatus.NeedsResolution) & " AND DepartmentID = " & lMeetingGroupID
      ' When the agency enforces due dates, non-clerks see only meetings whose resolution due date
      ' is still in the future.
      If M2Common.Main.Master.AgencySettings.WorkflowEnforceDueDate AndAlso Not M2Common.Main.Master.CurrentUserIsClerk(lMeetingGroupID) Then
        sFilter &= " AND ResolutionDueDate > " & M2Common.Util.SQLDate(Now)
      End If
      sFilter &= ") OR (MeetingID = " & lSelection & ")"
      For Each drx As DB_1_0.MeetingRow In Main.Data.Cache.Meeting.Select(sFilter, "MeetingDate")
        dr = drx
        ' Each item shows month/day/year, 12-hour time and weekday abbreviation, followed by the
        ' meeting type name.
        cboMeetingID.Items.Add(dr.MeetingID, dr.MeetingDate.ToString("M/d/yyyy h:mm tt (ddd)") & " - " & dr.MeetingTypeRow.MeetingTypeName)
      Next

      ' After the refill, the record's meeting is selected again if the combo does not already
      ' hold it.
      If lSelection <> 0 Then
        If cboMeetingID.SelectedValueLong <> lSelection Then
          cboMeetingID.Value = lSelection
          cboMeetingID.DoAutoComplete()
        End If
      End If
    Finally
      cboMeetingID.EndUpdate()
    End Try

    ' From Approved status on, the meeting is locked, its drop-down button hidden and a warning
    ' tooltip explains why; earlier statuses restore the editable look and drop the tooltip.
    If ResolutionStatus >= M2Common.ResolutionStatus.Approved Then
      cboMeetingID.ReadOnly = True
      cboMeetingID.Appearance.BackColor = System.Drawing.Color.Transparent
      cboMeetingID.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Never
      MTCUtil.InfragisticsUtil.SetToolTip(tipMain, cboMeetingID, lblTargetMeetingID.Text, "The Meeting can no longer be changed.", Infragistics.Win.ToolTipImage.Warning)
    Else
      cboMeetingID.ReadOnly = False
      cboMeetingID.Appearance.BackColor = Nothing
      cboMeetingID.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
      tipMain.SetUltraToolTip(cboMeetingID, Nothing)
    End If
  End Sub

#End Region

  ''' <summary>
  ''' msFileType falls back to "Legislative File" when there is no record or its LegiFileTypeID is
  ''' not in the cache; it feeds the body label and heading before the dependent layout and caption
  ''' refreshes run.
  ''' </summary>
  Private Sub RefreshFileType()
    Dim dr As DB_1_0.LegiFileTypeRow = Nothing
    If Not moRecord Is Nothing Then dr = Main.Data.Cache.LegiFileType.FindByLegiFileTypeID(moRecord.LegiFileTypeID)

    If dr Is Nothing Then
      msFileType = "Legislative File"
    Else
      msFileType = dr.LegiFileTypeName
    End If

    lblResolutionBody.Text = msFileType & " Body"

    Call RefreshHeading()
    LayoutCustomFields()
    RefreshWindowCaption()

    Main.App.RefreshTaskPaneDetails()
  End Sub

  Private Sub RefreshHeading()
    ' A record without a resolution number shows only the file type name.
    If moRecord.IsResolutionNumNull Then
      lblHeading.Text = msFileType
    Else
      lblHeading.Text = msFileType & " " & Main.Data.Cache.Util.GetResolutionNum(moRecord, False)
    End If
  End Sub

  ''' <summary>
  ''' Meeting group text and tooltip appear only when the app shows meeting group options; otherwise
  ''' both are cleared.
  ''' </summary>
  Private Sub RefreshMeetingGroupInfo()
    If Main.App.ShowMeetingGroupOptions Then
      lblMeetingGroup.Text = Main.Data.Cache.Util.GetDepartmentName(MeetingGroupID, "Unknown")

      Dim sBodyType As String = "Controlling " & Main.Data.Cache.Util.GetDepartmentGroupTypeName(MeetingGroupID, "Meeting Group")
      Dim sInfo As String = String.Empty

      Dim bODNeedsApproval As Boolean = True
      Dim dr As DB_1_0.LegiFileTypeRow = Main.Data.Cache.Util.GetLegiFileType(moRecord)
      ' bODNeedsApproval starts True, so a missing file type is treated like one bound to a fixed
      ' meeting group; that message takes precedence over the submitted-status check.
      If Not dr Is Nothing Then bODNeedsApproval = Not dr.IsMeetingGroupIDNull

      sInfo &= "This document is being submitted to: " & lblMeetingGroup.Text.ToUpper & vbCrLf & vbCrLf
      If bODNeedsApproval Then
        sInfo &= "The " & sBodyType & " can NOT be changed for this type of document."
      ElseIf ResolutionStatus >= M2Common.ResolutionStatus.Submitted Then
        sInfo &= "The " & sBodyType & " can NOT be changed once it has been Submitted."
      Else
        sInfo &= "You can change the " & sBodyType & " before the document" & vbCrLf & "has been submitted by using the Meeting Group selector" & vbCrLf & "located on the status bar of the main MinuteTraq window."
      End If

      MTCUtil.InfragisticsUtil.SetToolTip(tipMain, lblMeetingGroup, sBodyType, sInfo)
    Else
      lblMeetingGroup.Text = String.Empty
      tipMain.SetUltraToolTip(lblMeetingGroup, Nothing)
    End If
  End Sub

  Private Sub RefreshConfidential()
    Dim bConfidential As Boolean = False
    If Not moRecord Is Nothing Then bConfidential = moRecord.Confidential
    picConfidential.Visible = bConfidential
    MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, "ResolutionConfidential").InitializeChecked(bConfidential)
  End Sub

  Private Sub RefreshWarnings()
    Dim liDisplay As Integer = 0
    Dim sDisplay As String = String.Empty
    ' Log entries are read newest first, and at most three are shown.
    For Each dr As DB_1_0.ResLogRow In dsMain.ResLog.Select(String.Empty, "Created DESC")
      If sDisplay.Length > 0 Then sDisplay &= vbCrLf
      With Main.Data.Cache.UserAccount.FindByUserID(dr.UserID)
        ' Each line reads "M/dd - initials: comment", with line breaks in the comment turned into
        ' ". " and a period already before a break dropped, so "Late.<CRLF>See file" becomes
        ' "Late. See file".
        sDisplay &= dr.Created.ToString("M/dd") & " - " & .FirstName.Substring(0, 1) & .LastName.Substring(0, 1) & ": " & dr.Comment.Replace("." & vbCrLf, vbCrLf).Replace(vbCrLf, ". ")
      End With
      liDisplay += 1
      If liDisplay >= 3 Then
        Exit For
      End If
    Next
    lblWarnings.Text = sDisplay
    ' The panel is sized to the label text plus the shading panel's top and bottom padding, and
    ' hidden when no entries exist.
    pnlWarnings.Height = lblWarnings.PreferredSize.Height + pnlWarningsShading.DockPadding.Top + pnlWarningsShading.DockPadding.Bottom
    pnlWarnings.Visible = lblWarnings.Text.Length > 0
  End Sub

#Region "CSVBox Data Refresh"
  ''' <summary>
  ''' Sponsors are joined in their Sort order using the box's own delimiter; deleted rows are
  ''' skipped.
  ''' </summary>
  Private Sub RefreshSponsorCSV()
    Dim sCSV As String = String.Empty
    For Each dr As DB_1_0.ResolutionSponsorRow In dsMain.ResolutionSponsor.Select("ResolutionID=" & moRecord.ResolutionID, "Sort")
      If dr.RowState <> DataRowState.Deleted Then
        If sCSV.Length > 0 Then sCSV &= txtSponsors.DefaultDelimiter
        sCSV &= Main.Data.Cache.UserAccount.FindByUserID(dr.UserID).UserName
      End If
    Next
    txtSponsors.Text = sCSV
  End Sub

  Private Sub RefreshProjectCSV()
    Dim sCSV As String = String.Empty
    ' Linked projects are looked up in the cache and joined in project name order, not link order.
    For Each dr As DB_1_0.ProjectRow In Main.Data.Cache.Project.Select(M2Common.Util.SQLIn("ProjectID", dsMain.ResolutionProject.Columns("ProjectID"), "ResolutionID=" & moRecord.ResolutionID), "ProjectName")
      If sCSV.Length > 0 Then sCSV &= txtProjects.DefaultDelimiter
      sCSV &= dr.ProjectName
    Next
    txtProjects.Text = sCSV
  End Sub

  Private Sub RefreshFunctionCSV()
    Dim sCSV As String = String.Empty
    ' The link table's FunctionID column is matched against FunctionalCategoryID, and names are
    ' joined alphabetically.
    For Each dr As DB_1_0.FunctionalCategoryRow In Main.Data.Cache.FunctionalCategory.Select(M2Common.Util.SQLIn("FunctionalCategoryID", dsMain.ResolutionFunction.Columns("FunctionID"), "ResolutionID=" & moRecord.ResolutionID), "FunctionalCategoryName")
      If sCSV.Length > 0 Then sCSV &= txtFunctions.DefaultDelimiter
      sCSV &= dr.FunctionalCategoryName
    Next
    txtFunctions.Text = sCSV
  End Sub
#End Region

  Private Sub RefreshRecipients(Optional ByVal Action As MTDataAction = MTDataAction.GetByPage, Optional ByVal dsReturn As DB = Nothing)
    ' Recipients are always merged from the cache, whatever Action and dsReturn are.
    dsMain.Merge(Main.Data.Cache.Recipient)
    MTCUtil.InfragisticsUtil.TableToValueList(gridResolutionRecipient.DisplayLayout.ValueLists("Recipient"), dsMain.Recipient, "RecipientName", Nothing, "RecipientName")
  End Sub

  Private Sub RefreshBudgetSources(Optional ByVal Action As MTDataAction = MTDataAction.GetByPage, Optional ByVal dsReturn As DB = Nothing)
    ' Budget sources already used on budget lines are added so inactive ones still resolve: IDs 7
    ' and 9 give "(Inactive=False) OR (BudgetSourceID IN (7,9))", while no lines leave only the
    ' active filter.
    Dim sIDCSV As String = M2Common.Util.CSVNe(dsMain.ResolutionBudgetLine, "BudgetSourceID")
    If sIDCSV.Length > 0 Then sIDCSV = " OR (BudgetSourceID IN (" & sIDCSV & "))"
    Try
      gridResolutionBudgetLine.BeginUpdate()
      MTCUtil.InfragisticsUtil.TableToValueList(gridResolutionBudgetLine.DisplayLayout.ValueLists("BudgetSource"), Main.Data.Cache.BudgetSource, "{AccountNum} · {BudgetSourceName}", "(Inactive=False)" & sIDCSV)

      ' When exactly one budget source came back from a BudgetSourceUpdate and the user is editing
      ' a BudgetSourceID cell, that new ID is placed into the open editor.
      If Not dsReturn Is Nothing AndAlso Action = MTDataAction.BudgetSourceUpdate AndAlso dsReturn.BudgetSource.Count = 1 AndAlso Not Me.gridResolutionBudgetLine.ActiveCell Is Nothing AndAlso Me.gridResolutionBudgetLine.ActiveCell.Column.Key = "BudgetSourceID" AndAlso Me.gridResolutionBudgetLine.ActiveCell.IsInEditMode Then
        Me.gridResolutionBudgetLine.ActiveCell.EditorResolved.Value = dsReturn.BudgetSource(0).BudgetSourceID
      End If
    Finally
      gridResolutionBudgetLine.EndUpdate()
    End Try
  End Sub
#End Region

#Region "Refresh Methods - UI Elements"
  Private Sub RefreshToolbar(Optional ByVal LoadDefaults As Boolean = True)
    ' A record is new when none is loaded or its row is still Added; new records cannot be
    ' printed, previewed, emailed, attached to or shown with history.
    Dim bRecordNew As Boolean = moRecord Is Nothing OrElse moRecord.RowState = DataRowState.Added
    Dim drd As DB_1_0.UserDepartmentRow = M2Common.Main.Master.CurrentUserDepartment(CInt(cboDepartmentID.SelectedValueLong))

    ' Defaults also reset the approval grid, financial impact area, section visibility and the
    ' checked state of each panel toggle from the loaded data.
    If LoadDefaults Then
      Call RefreshApprovalGrid()
      Call RefreshFinImpArea()
    End If

    ' Modify Toolbar
    Try
      tbForm.BeginUpdate()

      If LoadDefaults Then
        Call SetBodyVisibility(True)
        ' Discussion stays visible when it has content, or when the agency does not hide it.
        Call SetDiscussionVisibility(Not fragDiscussion.IsEmpty OrElse Not M2Common.Main.Master.AgencySettings.ResolutionHideDiscussion)
        Call SetCommentsVisibility(Not fragComments.IsEmpty)
        MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, "ResLink").Checked = (dsMain.ResLink.Count > 0)
        MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, "ResolutionRecipientTracking").Checked = (dsMain.ResolutionRecipient.Count > 0)
        MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, "ResolutionAttachments").Checked = (dsMain.Attachment.Count > 0)
        MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, "ResolutionFinancialImpact").Checked = (Not M2Common.Util.Empty(txtFinImpDescription.Text))
        MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, "ResolutionProjectsFunctions").Checked = Not Main.Data.AgencySettings.ResolutionSimpleMode
      End If

      MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, "ResolutionTrackChanges").SharedProps.Enabled = Not (M2Common.Main.Master.CurrentUser.Admin = 0) 'Only admin can track changes during presentation

      ' Update toolbar and menu
      tbForm.Tools("FileSave").SharedProps.Enabled = CanSave
      tbForm.Tools("ResolutionSaveClose").SharedProps.Enabled = CanSave
      tbForm.Tools("ResolutionAction").SharedProps.Enabled = True
      ' Track changes needs both CanSave and a non-zero Admin value.
      tbForm.Tools("ResolutionTrackChanges").SharedProps.Enabled = CanSave AndAlso Not (M2Common.Main.Master.CurrentUser.Admin = 0)
      tbForm.Tools("ResolutionAddComment").SharedProps.Enabled = CanSave
      tbForm.Tools("ResolutionConfidential").SharedProps.Enabled = CanSave
      tbForm.Tools("FilePrintPreview").SharedProps.Visible = False
      tbForm.Tools("FilePrintPreviewResolution").SharedProps.Visible = True
      tbForm.Tools("FilePrintPreviewResolution").InstanceProps.Visible = Infragistics.Win.DefaultableBoolean.True
      tbForm.Tools("FilePrintPreviewResolution").SharedProps.Enabled = Not bRecordNew
      tbForm.Tools("FilePrint").SharedProps.Enabled = Not bRecordNew
      tbForm.Tools("ResolutionHistory").SharedProps.Enabled = Not bRecordNew
      tbForm.Tools("ResolutionSendEmail").SharedProps.Enabled = Not bRecordNew
      tbForm.Tools("Attach").SharedProps.Enabled = Not bRecordNew AndAlso CanSave
    Finally
      tbForm.EndUpdate()
    End Try

    'UpdateActions/ConstantFunctions
    Call RefreshToolbarActions()
  End Sub
#End Region
End Class
