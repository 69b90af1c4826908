' Keeps this resolution's approval routing rows in dsMain.ResolutionApproval in step with the
' category work items that match the form's current category, department, projects, functions,
' file type and user selections. RoutingParametersHash turns those inputs into one string, and
' SynchRoutingAuto compares it with msSynchRoutingLastHash to decide whether to apply routing
' changes or only detect them. SynchRouting then renumbers, deletes, restores and adds approval
' rows, or in check mode returns True at the first difference it finds. Its Finally block chains
' meeting dates outward from the target meeting step, resequences stages and reloads the grids.
' Option Compare Text makes string comparisons here case-insensitive, including the hash
' comparison and the Select Case on SpecialDestination.
Option Compare Text

#Region " Imports "

Imports M2Common.ResolutionStatus
Imports M2Common.DB_1_0
Imports M2Common.Util
Imports M2Common.Main
Imports M2Common.ExUtil
Imports M2Common.Constants

Imports Infragistics.Win.UltraWinGrid

Imports MinuteTraq.GarnoDor.Controls
Imports M2Common.UITypes
Imports System.Text
Imports MinuteTraq.Printing
Imports ElteVia.Models.PresentationModels.IQMSetting
Imports WorkItemType = M2Common.WorkItemType


#End Region

Partial Public Class frmResolution
    Inherits MinuteTraq.GarnoDor.Controls.Form

#Region " Declarations "

#End Region

#Region " Functions "

    ''' <summary>
    ''' The hash is only ever compared as a whole string, so any change to a selected ID, to the
    ''' sponsor, project or function sets, or to a custom field value makes it differ from the
    ''' stored hash and lets SynchRoutingAuto apply routing again.
    ''' </summary>
    Private ReadOnly Property RoutingParametersHash As String
        Get
            ' With no record loaded the hash is empty, and routing inputs are not read at all.
            If moRecord Is Nothing Then Return String.Empty

            Dim sbHash As New StringBuilder()
            sbHash.Append(IIf(moRecord IsNot Nothing, moRecord.LegiFileTypeID, 0) & "," & Me.cboDepartmentID.SelectedValueLong _
                & "," & Me.cboInitiatorUserID.SelectedValueLong _
                & "," & Me.cboMeetingID.SelectedValueLong _
                & "," & Me.cboUserUser1.SelectedValueLong _
                & "," & Me.cboUserUser2.SelectedValueLong _
                & "," & Me.cboUserDept1.SelectedValueLong _
                & "," & Me.cboUserDept2.SelectedValueLong _
                & ",(Sponsors:" & Ez(CSVNe(dsMain.ResolutionSponsor, "UserID"), 0) & ")," _
                & Me.cboResolutionCategoryID.SelectedValueLong _
                & ",(Projects:" & Ez(CSVNe(dsMain.ResolutionProject, "ProjectID"), 0) _
                & "),(Functions:" & Ez(CSVNe(dsMain.ResolutionFunction, "FunctionID"), 0) & ")")

            ' Custom field values
            For Each oControl As ICustomFieldControl In Ne(mCustomFieldControls)
                ' Each custom field adds "Label=Value," in the order of mCustomFieldControls, so
                ' editing a value or changing the control order both change the hash.
                sbHash.Append(oControl.Field.Label).Append("=")
                sbHash.Append(oControl.TextValue).Append(",")
            Next

            Return sbHash.ToString
        End Get
    End Property

    ''' <summary>
    ''' ButtonOnly forces a check-only pass that just shows or hides lnkSynchRouting. Otherwise,
    ''' while not loading, changes are applied automatically only when the status is below
    ''' PreApproved and the routing inputs have changed since the last applied sync. In every other
    ''' case the pass only detects pending differences.
    ''' </summary>
    Private Sub SynchRoutingAuto(Optional ByVal ButtonOnly As Boolean = False)

        Dim fSynchChanged As Boolean = False

        ' If button only, always run this routine. (No 'recursion')
        If ButtonOnly Then
            ' Check mode only: the link is shown when a difference exists, so the user can apply
            ' it by hand.
            fSynchChanged = SynchRouting(True)

            ' Local hyperlink
            Me.lnkSynchRouting.Visible = fSynchChanged

            ' Otherwise, check the status and whether the routing parameters changed.
        ElseIf Not mfLoading Then

            ' While mfLoading is set neither branch runs, fSynchChanged stays False and the link
            ' is left as it was.
            If Me.ResolutionStatus < ResolutionStatus.PreApproved AndAlso msSynchRoutingLastHash <> Me.RoutingParametersHash Then
                ' Applies the changes, then stores the current hash so the same inputs do not
                ' trigger another apply on the next call. The link is hidden because nothing is
                ' left pending.
                fSynchChanged = SynchRouting(False)

                ' Save the hash.
                msSynchRoutingLastHash = Me.RoutingParametersHash

                ' Local hyperlink
                Me.lnkSynchRouting.Visible = False

            Else
                ' Reached when the status is PreApproved or later, or when the inputs are
                ' unchanged. Differences are only reported through the link and are never written.
                fSynchChanged = SynchRouting(True)

                ' Local hyperlink
                Me.lnkSynchRouting.Visible = fSynchChanged
            End If

        End If

        ' Any change, applied or pending, makes the approval panel visible so the user sees the
        ' routing.
        If fSynchChanged AndAlso Not Me.pnlResolutionApproval.Visible Then
            Me.pnlResolutionApproval.Visible = True
        End If
        ' In simple mode the panel is hidden again only when nothing changed and the approval grid
        ' has no rows.
        If Data.AgencySettings.ResolutionSimpleMode = True AndAlso Not fSynchChanged AndAlso Me.gridResolutionApproval.Rows.Count = 0 AndAlso Me.pnlResolutionApproval.Visible Then
            Me.pnlResolutionApproval.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' With CheckOnly True, returns True at the first row that would be deleted, restored or added.
    ''' Otherwise applies every change and returns whether anything changed. Every Return inside Try
    ''' still runs the Finally block, so meeting chaining, SequenceStageNums, FixRowState and the
    ''' grid refreshes happen in both modes.
    ''' </summary>
    Private Function SynchRouting(ByVal CheckOnly As Boolean) As Boolean


        Dim fSynchChanged As Boolean
        Dim sFilter As String

        Dim nDepartmentID As Integer
        Dim nInitiatorUserID As Integer
        Dim sProjectIDs As String
        Dim sFunctionIDs As String
        Dim nMeetingID As Integer
        Dim nUserID1 As Integer
        Dim nUserID2 As Integer
        Dim nUserDeptID1 As Integer
        Dim nUserDeptID2 As Integer
        Dim nResolutionCategoryID As Integer
        Dim dtLastMeetingDate As DateTime

        Dim oWorkItem As CategoryWorkItemRow
        Dim oResolutionApprovalRows As DataRow()
        Dim oResolutionApprovalRow As ResolutionApprovalRow


        fSynchChanged = False


        ' At Approved or later, routing is left untouched and False is returned before the Try, so
        ' the Finally block does not run either.
        If Me.ResolutionStatus >= M2Common.ResolutionStatus.Approved Then Return False

        Try

            ' Client
            nResolutionCategoryID = CInt(Me.cboResolutionCategoryID.SelectedValueLong)

            ' Source department
            nDepartmentID = CInt(Me.cboDepartmentID.SelectedValueLong)

            ' This is used to find authorities that have no DepartmentID, 
            ' so the source department is always considered to have changed.
            Dim SourceDepartmentHierarcy As String
            ' The hierarchy string goes inside "IN (...)" in sFilter, so it must be a
            ' comma-separated list of department IDs. Without hierarchy it is just the single
            ' selected ID.
            If M2Common.Main.Master.AgencySettings.WorkflowUseHierarchy Then
                SourceDepartmentHierarcy = Data.Cache.Util.GetDepartmentHierarchy(nDepartmentID)
            Else
                SourceDepartmentHierarcy = CStr(nDepartmentID)
            End If

            ' Initiator user
            nInitiatorUserID = CInt(Me.cboInitiatorUserID.SelectedValueLong)

            ' Projects & functions
            sProjectIDs = CSV(dsMain.ResolutionProject.Columns("ProjectID"), "ResolutionID=" & Me.moRecord.ResolutionID, String.Empty)
            ' These lists are empty when the resolution has no projects or functions, and the
            ' matching OR clauses are then left out of sFilter.
            sFunctionIDs = CSV(dsMain.ResolutionFunction.Columns("FunctionID"), "ResolutionID=" & Me.moRecord.ResolutionID, String.Empty)

            ' Target meeting
            nMeetingID = CInt(Me.cboMeetingID.SelectedValueLong)

            ' 2 users
            If Me.cboUserUser1.Visible Then nUserID1 = CInt(Me.cboUserUser1.SelectedValueLong)
            ' A hidden combo leaves its ID at 0, so U1, U2, D1 and D2 destinations resolve to 0
            ' and produce no approval row unless the work item's own user or department is set.
            If Me.cboUserUser2.Visible Then nUserID2 = CInt(Me.cboUserUser2.SelectedValueLong)

            ' 2 departments
            If Me.cboUserDept1.Visible Then nUserDeptID1 = CInt(Me.cboUserDept1.SelectedValueLong)
            If Me.cboUserDept2.Visible Then nUserDeptID2 = CInt(Me.cboUserDept2.SelectedValueLong)

            ' An Integer used as a condition is True when nonzero. The lookup result here is not
            ' kept.
            If nResolutionCategoryID Then
                'Use the Cache version that has no deleted rows.
                Data.Cache.ResolutionCategory.FindByResolutionCategoryID(nResolutionCategoryID)
            End If
            ' Only in apply mode are the category and department written back to the record, and
            ' zeros are never written. The 'OD' destination reads moRecord.DepartmentID, so in
            ' check mode it uses the record's stored department, not the combo's.
            If Not CheckOnly Then

                ' Set client if not set.
                If nResolutionCategoryID Then Me.moRecord.ResolutionCategoryID = nResolutionCategoryID

                ' Set source d if not set.
                If nDepartmentID Then Me.moRecord.DepartmentID = nDepartmentID

            End If

            ' Build the work item filter.
            sFilter = "(ResolutionCategoryID = " & nResolutionCategoryID _
                & " OR FromDepartmentID" _
                & " IN (" & SourceDepartmentHierarcy & ")" _
                & Iif(sFunctionIDs.Length > 0, " OR FunctionalCategoryID IN (" & sFunctionIDs & ")", String.Empty) _
                & Iif(sProjectIDs.Length > 0, " OR ProjectID IN (" & sProjectIDs & ")", String.Empty) _
                & " OR LegiFileTypeID= " & moRecord.LegiFileTypeID _
                & ")"

            ' Because the criteria are ORed, a work item matches when any one of them fits. For
            ' example, category 5, department 12, no projects or functions and file type 3 give
            ' "(ResolutionCategoryID = 5 OR FromDepartmentID IN (12) OR LegiFileTypeID= 3)" before
            ' this clause is added. The same sFilter is reused by every deletion test below.
            sFilter &= " AND WorkItemTypeID <> " & CInt(WorkItemType.ITM_SUBST)

            ' Working table
            Dim oResTempCategoryWorkItemTable As CategoryWorkItemDataTable = New M2Common.DB().CategoryWorkItem

            ' Copy the client work items to a working table.
            oResTempCategoryWorkItemTable.DataSet.Merge(
                Data.Cache.CategoryWorkItem.Select(sFilter, "StageNum"))

            ' If there's no default ITM_ set, insert  a meeting target.
            If FindRow(oResTempCategoryWorkItemTable, "SpecialDestination='T'", Nothing, DataViewRowState.CurrentRows) Is Nothing Then
                ' When no matched work item targets the meeting ('T'), a synthetic one is placed
                ' after the highest stage. For example, a table maximum of 4 and a default-item
                ' maximum of 6 give StageNum 7. This row stays in the Added state and has no cache
                ' ID.
                oWorkItem = oResTempCategoryWorkItemTable.NewCategoryWorkItemRow

                Dim nStageNum As Integer = Nz(oResTempCategoryWorkItemTable.Compute("MAX(StageNum)", String.Empty), 0)
                If Not IsEmpty(Me.LookupAndMultiselectDefaultWorkItems) Then

                    ' The default work items take part only in choosing the stage number. They are
                    ' not merged into the working table.
                    nStageNum = Math.Max(nStageNum, Me.LookupAndMultiselectDefaultWorkItems.Max(Function(w) w.StageNum))
                End If

                oWorkItem.StageNum = nStageNum + 1
                oWorkItem.SpecialDestination = "T"
                oWorkItem.Description = "Meeting"
                oWorkItem.WorkItemTypeID = WorkItemType.ITM_VOTE
                oResTempCategoryWorkItemTable.AddCategoryWorkItemRow(oWorkItem)

            End If

            ' Update references.

            oResolutionApprovalRows = dsMain.ResolutionApproval.Select( _
                "ResolutionID=" & moRecord.ResolutionID & " AND StageNum Is Not Null", "StageNum")

            ' Moves each staged approval row to the current StageNum of the work item it came
            ' from. A row whose origin work item is not found keeps its old stage.
            For Each oResolutionApprovalRow In oResolutionApprovalRows

                oWorkItem = Nothing

                ' Null must specify original meeting...  or a deleted workitem.
                If oResolutionApprovalRow.IsOriginWorkItemIDNull Then
                    If oResolutionApprovalRow.OriginTargetMeeting Then

                        ' A row with no origin work item is renumbered only if it is the target
                        ' meeting row, and it takes the highest-staged 'T' item, which may be the
                        ' synthetic one.
                        oWorkItem = FindRow(oResTempCategoryWorkItemTable, "SpecialDestination = 'T'", "StageNum DESC", DataViewRowState.CurrentRows)
                    End If

                Else

                    ' Lookup against the entire cache to find work item.
                    ' Custom Field Work Items will not match since they are not in the CategoryWorkItem table.
                    oWorkItem = Data.Cache.CategoryWorkItem.FindByCategoryWorkItemID(oResolutionApprovalRow.OriginWorkItemID)

                End If

                ' The Select results are cast one by one to ResolutionApprovalRow by the For Each
                ' variable.
                If oWorkItem IsNot Nothing Then SetStageNum(oResolutionApprovalRow, oWorkItem.StageNum)

            Next

            ' Delete missing
            ' We test for both workitem and cat/dept since a workitem can be used on its own as well.
            oResolutionApprovalRows = dsMain.ResolutionApproval.Select( _
                "ResolutionID=" & moRecord.ResolutionID & " AND StageNum Is Not Null" & _
                " AND (OriginWorkItemID Is Not Null OR OriginTargetMeeting = True" & _
                " OR OriginCategoryID Is Not Null OR OriginDepartmentID Is Not Null)", _
                "StageNum", DataViewRowState.CurrentRows)

            ' Stale-row removal covers only rows that came from a work item, the target meeting, a
            ' category or a department. Rows added by hand without any origin are never deleted
            ' here.
            For Each oResolutionApprovalRow In oResolutionApprovalRows

                Dim sFilterSpecial As String

                ' Rows already deleted, and rows that CheckNeedRemoveCustomFieldWorkItem flags,
                ' are skipped by this loop.
                If oResolutionApprovalRow.RowState = DataRowState.Deleted OrElse CheckNeedRemoveCustomFieldWorkItem(oResolutionApprovalRow) Then
                    Continue For
                End If

                sFilterSpecial = String.Empty
                If Not oResolutionApprovalRow.IsOriginWorkItemIDNull Then
                    ' When the row has an origin work item, every lookup below is narrowed to that
                    ' same item, so a match must come from the item that created the row.
                    sFilterSpecial = " AND CategoryWorkItemID = " & oResolutionApprovalRow.OriginWorkItemID
                End If

                ' Actual workitem
                If oResolutionApprovalRow.OriginTargetMeeting Then
                    ' The target meeting row is dropped only when no meeting is selected.
                    If nMeetingID = 0 Then
                        If CheckOnly Then
                            Return True
                        Else
                            fSynchChanged = True
                            oResolutionApprovalRow.Delete()
                        End If
                    End If

                ElseIf Not oResolutionApprovalRow.IsDepartmentIDNull Then
                    ' TO Verify that both the Specific ITM_ and more general World ITM_ do not exist
                    If FindRow(Data.Cache.CategoryWorkItem,
                        sFilter & sFilterSpecial & " AND DepartmentID = " & oResolutionApprovalRow.DepartmentID, Nothing, DataViewRowState.CurrentRows) Is Nothing AndAlso
                        (FindRow(Data.Cache.CategoryWorkItem, sFilter & sFilterSpecial & " AND SpecialDestination='D1'", Nothing, DataViewRowState.CurrentRows) Is Nothing _
                        OrElse oResolutionApprovalRow.DepartmentID <> nUserDeptID1) AndAlso
                        (FindRow(Data.Cache.CategoryWorkItem, sFilter & sFilterSpecial & " AND SpecialDestination='D2'", Nothing, DataViewRowState.CurrentRows) Is Nothing _
                        OrElse oResolutionApprovalRow.DepartmentID <> nUserDeptID2) AndAlso
                        (FindRow(Data.Cache.CategoryWorkItem, sFilter & sFilterSpecial & " AND SpecialDestination='OD'", Nothing, DataViewRowState.CurrentRows) Is Nothing _
                        OrElse oResolutionApprovalRow.DepartmentID <> moRecord.DepartmentID) Then

                        ' The row is deleted only when no matching work item names its department
                        ' directly, and each of D1, D2 and OD either has no matching work item or
                        ' resolves to a different department. For example, with a row for
                        ' department 20, a matching 'D1' item and nUserDeptID1 = 20, the row is
                        ' kept.
                        If CheckOnly Then
                            Return True
                        Else
                            fSynchChanged = True
                            oResolutionApprovalRow.Delete()
                        End If
                    End If

                ElseIf Not oResolutionApprovalRow.IsUserIDNull AndAlso
                    FindRow(Data.Cache.CategoryWorkItem,
                        sFilter & sFilterSpecial & " AND UserID = " & oResolutionApprovalRow.UserID, Nothing, DataViewRowState.CurrentRows) Is Nothing Then
                    ' TO Verify that both the Specific user and more general World initiator do not exist
                    If (FindRow(Data.Cache.CategoryWorkItem, sFilter & sFilterSpecial & " AND SpecialDestination='S'", Nothing, DataViewRowState.CurrentRows) Is Nothing _
                            OrElse dsMain.ResolutionSponsor.FindByResolutionIDUserID(moRecord.ResolutionID, oResolutionApprovalRow.UserID) Is Nothing) AndAlso
                       (FindRow(Data.Cache.CategoryWorkItem, sFilter & sFilterSpecial & " AND SpecialDestination='I'", Nothing, DataViewRowState.CurrentRows) Is Nothing _
                            OrElse oResolutionApprovalRow.UserID <> nInitiatorUserID) AndAlso
                       (FindRow(Data.Cache.CategoryWorkItem, sFilter & sFilterSpecial & " AND SpecialDestination='U1'", Nothing, DataViewRowState.CurrentRows) Is Nothing _
                            OrElse oResolutionApprovalRow.UserID <> nUserID1) AndAlso
                       (FindRow(Data.Cache.CategoryWorkItem, sFilter & sFilterSpecial & " AND SpecialDestination='U2'", Nothing, DataViewRowState.CurrentRows) Is Nothing _
                            OrElse oResolutionApprovalRow.UserID <> nUserID2) Then

                        ' The row is deleted only when no matching work item names the user
                        ' directly and none of S, I, U1 and U2 still resolves to this user. Under
                        ' 'S' the user must be a current sponsor, and under I, U1 and U2 the user
                        ' must equal the initiator or the matching user combo.
                        If CheckOnly Then
                            Return True
                        Else
                            fSynchChanged = True
                            oResolutionApprovalRow.Delete()
                        End If
                    End If
                End If

            Next

            ' Add custom field work items to the table.
            If AddMissingCustomFieldWorkItems(CheckOnly, nMeetingID) Then
                ' In check mode a pending custom field change is enough to report a difference.
                If CheckOnly Then Return True
                fSynchChanged = True
            End If

            ' Insert missing TRACK
            Dim nSponsorCount As Integer
            ' For each matched work item, works out the target user and department, then reuses
            ' the current approval row, restores a deleted one, or creates a new one. The Do loop
            ' repeats only for 'S' items. Every other item leaves nSponsorCount at -1, so Loop
            ' While ends after one pass.
            For Each oWorkItem In oResTempCategoryWorkItemTable

                Dim fOverrideApprovalRow As ResolutionApprovalRow

                ' Starts empty for non 'S'
                nSponsorCount = -1
                Dim fTargetMeeting As Boolean = False

                ' The work item's own user and department are the defaults, and a special
                ' destination overrides one of them. Both are set before the Do, so each sponsor
                ' pass replaces nUserID while nWorkDepartmentID carries over.
                Dim nUserID As Integer = CInt(Nz(oWorkItem("UserID"), 0))
                Dim nWorkDepartmentID As Integer = CInt(Nz(oWorkItem("DepartmentID"), 0))

                Do
                    fOverrideApprovalRow = Nothing


                    If Not oWorkItem.IsSpecialDestinationNull Then

                        Select Case oWorkItem.SpecialDestination
                            Case "I"
                                'Initiator
                                nUserID = nInitiatorUserID
                            Case "U1"
                                'User1
                                nUserID = nUserID1
                            Case "U2"
                                'User 2
                                nUserID = nUserID2
                            Case "D1"
                                'Department 1
                                nWorkDepartmentID = nUserDeptID1
                            Case "D2"
                                'Department 2
                                nWorkDepartmentID = nUserDeptID2
                            Case "OD"
                                'Original department
                                nWorkDepartmentID = moRecord.DepartmentID

                            Case "S"
                                ' Next sponsor?
                                nSponsorCount += 1
                                ' Sponsors are read in Sort order on each pass.
                                Dim oResolutionSponsor As ResolutionSponsorRow() = CType(dsMain.ResolutionSponsor.Select(
                                    "ResolutionID=" & moRecord.ResolutionID, "Sort"), ResolutionSponsorRow())

                                ' For example, with two sponsors, passes 0 and 1 route to them and
                                ' pass 2 exits without adding a row.
                                If nSponsorCount >= oResolutionSponsor.Length Then
                                    ' Last sponsor, skip to next workitem
                                    Exit Do
                                End If

                                nUserID = oResolutionSponsor(nSponsorCount).UserID

                            ' Without a selected meeting the 'T' item is skipped. Otherwise the
                            ' existing target meeting row is taken whatever its stage.
                            Case "T"

                                ' No target meeting, skip to next workitem
                                If nMeetingID = 0 Then
                                    Exit Do
                                End If
                                fTargetMeeting = True
                                ' This department only feeds the FindWorkItem match and a new
                                ' row's department. It is overwritten with the meeting's own
                                ' department further down when the meeting is found.
                                nWorkDepartmentID = Me.MeetingGroupID
                                fOverrideApprovalRow = FindRow(dsMain.ResolutionApproval,
                                    "ResolutionID=" & moRecord.ResolutionID & " AND OriginTargetMeeting = True", Nothing, DataViewRowState.CurrentRows)


                            ' Any other destination code causes the whole work item to be ignored.
                            Case Else

                                ' Unknown/unsupported destination - next workitem.
                                Exit Do
                        End Select

                    End If

                    ' If the user is set with the special NoApprovals, cancel this
                    ' and fall back to the department only.
                    If nUserID <> 0 AndAlso _
                        FindBoolean(Data.Cache.UserAccount, "NoApprovals", "UserID=" & nUserID, Nothing, False) Then

                        ' A NoApprovals user is dropped, and the step goes to the department
                        ' alone. If the department is 0 too, no row is produced.
                        nUserID = 0
                    End If

                    If nUserID <> 0 OrElse nWorkDepartmentID <> 0 Then


                        ' Find the original record.
                        If fOverrideApprovalRow Is Nothing Then fOverrideApprovalRow = Me.FindWorkItem( _
                            moRecord.ResolutionID, oWorkItem.CategoryWorkItemID, nWorkDepartmentID, nUserID, _
                            oWorkItem.StageNum, DataViewRowState.CurrentRows)

                        ' Find deleted copy
                        If fOverrideApprovalRow Is Nothing Then fOverrideApprovalRow = Me.FindWorkItem( _
                            moRecord.ResolutionID, oWorkItem.CategoryWorkItemID, nWorkDepartmentID, nUserID, _
                            oWorkItem.StageNum, DataViewRowState.Deleted)

                        ' If it is a target meeting and the approval record has any of the following set, ignore it
                        ' we will create a new meeting target record
                        If fTargetMeeting AndAlso Not fOverrideApprovalRow Is Nothing AndAlso _
                                (Not fOverrideApprovalRow.IsOriginCategoryIDNull Or _
                                 Not fOverrideApprovalRow.IsOriginDepartmentIDNull Or _
                                 Not fOverrideApprovalRow.IsOriginMinutesItemIDNull) Then fOverrideApprovalRow = Nothing
                        ' A target meeting row that carries a category, department or minutes-item
                        ' origin was discarded just above, so a fresh target meeting row is
                        ' created beside it.
                        If fOverrideApprovalRow Is Nothing Then
                            If CheckOnly Then
                                Return True
                            End If

                            fSynchChanged = True

                            ' Create a new row
                            fOverrideApprovalRow = dsMain.ResolutionApproval.NewResolutionApprovalRow
                            fOverrideApprovalRow.ResolutionID = moRecord.ResolutionID
                            fOverrideApprovalRow.WorkItemTypeID = oWorkItem.WorkItemTypeID
                            fOverrideApprovalRow.Description = oWorkItem.Description
                            If Not oWorkItem.IsInstructionsNull Then fOverrideApprovalRow.Instructions = oWorkItem.Instructions
                            fOverrideApprovalRow.StageNum = oWorkItem.StageNum

                            ' Set department.
                            If nWorkDepartmentID <> 0 Then fOverrideApprovalRow.DepartmentID = nWorkDepartmentID

                            ' Set user
                            If nUserID <> 0 Then fOverrideApprovalRow.UserID = nUserID

                            ' Finally, add to the table.
                            dsMain.ResolutionApproval.AddResolutionApprovalRow(fOverrideApprovalRow)

                        ElseIf fOverrideApprovalRow.RowState = DataRowState.Deleted Then
                            ' Set new data
                            If CheckOnly Then Return True
                            fSynchChanged = True
                            ' RejectChanges brings back a row deleted earlier, including one
                            ' deleted by the stale-row loop above, with its original values. Rows
                            ' the configuration still requires are therefore restored rather than
                            ' duplicated.
                            fOverrideApprovalRow.RejectChanges()
                        End If

                        ' Avoid error on source workitem replication
                        ' Note that it could be deleted/nullified.

                        If oWorkItem.RowState <> DataRowState.Added Then
                            ' The synthetic meeting item is in the Added state and its ID exists
                            ' only in the working table, so its row keeps a null origin.
                            ' Renumbering finds that row through OriginTargetMeeting.
                            fOverrideApprovalRow.OriginWorkItemID = oWorkItem.CategoryWorkItemID
                        End If

                        ' This is also set on reused rows, so a row matched by a non-meeting item
                        ' loses the flag.
                        fOverrideApprovalRow.OriginTargetMeeting = fTargetMeeting

                        If fTargetMeeting Then

                            fOverrideApprovalRow.MeetingID = nMeetingID


                            Dim drMeeting As MeetingRow = CType(FindRow(Data.Cache.Meeting,
                                "MeetingID = " & nMeetingID, Nothing, DataViewRowState.CurrentRows), MeetingRow)

                            If Not drMeeting Is Nothing Then
                                ' The approval row takes the department of the selected meeting
                                ' when that meeting is in the cache.
                                fOverrideApprovalRow.DepartmentID = drMeeting.DepartmentID

                            End If
                        End If

                    End If
                Loop While nSponsorCount >= 0
            Next

            ' Check origin department.
            For Each oResolutionApprovalRow In dsMain.ResolutionApproval.Select("ResolutionID=" & moRecord.ResolutionID)

                ' Only rows that already carry a category or department origin are realigned to
                ' the current selections. Zero selections leave them as they are.
                If nResolutionCategoryID Then
                    If Not oResolutionApprovalRow.IsOriginCategoryIDNull AndAlso oResolutionApprovalRow.OriginCategoryID <> nResolutionCategoryID Then

                        oResolutionApprovalRow.OriginCategoryID = nResolutionCategoryID
                    End If
                End If

                If nDepartmentID Then
                    If Not oResolutionApprovalRow.IsOriginDepartmentIDNull AndAlso oResolutionApprovalRow.OriginDepartmentID <> nDepartmentID Then

                        oResolutionApprovalRow.OriginDepartmentID = nDepartmentID
                    End If
                End If


            Next

        Catch ex As Exception
            ' Errors are shown to the user and not rethrown. Finally still runs, and the caller
            ' gets whatever fSynchChanged held when the error occurred.
            ExBox(ex, MsgBoxStyle.Exclamation, "Error Synchronizing Routing")
        Finally

            ' Check ITM_ Meeting Check
            Dim oResolutionApprovalTargetMeetingRow As ResolutionApprovalRow = CType(FindRow(dsMain.ResolutionApproval,
                "OriginTargetMeeting=1", Nothing, DataViewRowState.CurrentRows), ResolutionApprovalRow)

            ' The chaining anchor is the target meeting row or, failing that, the lowest-staged
            ' vote row.
            If oResolutionApprovalTargetMeetingRow Is Nothing Then oResolutionApprovalTargetMeetingRow = CType(FindRow(dsMain.ResolutionApproval,
                 "WorkItemTypeID=" & CInt(WorkItemType.ITM_VOTE), "StageNum", DataViewRowState.CurrentRows), ResolutionApprovalRow)

            If Not oResolutionApprovalTargetMeetingRow Is Nothing Then

                Dim oCurrentStep As ResolutionApprovalRow = oResolutionApprovalTargetMeetingRow
                ' Walks backward through earlier vote steps. Where ShouldCalcMeetingDate allows,
                ' each one gets the latest meeting of its department held before the date of the
                ' next later step's meeting, with a ResolutionDueDate still ahead of now.
                Do
                    ' Check for prev row that DOES have a meeting, use the next back non-Target-Meeting meeting work item that has a meeting and set its meeting to this one
                    Dim oLastMeetingStep As ResolutionApprovalRow = CType(FindRow(dsMain.ResolutionApproval,
                            "ResolutionID=" & moRecord.ResolutionID & " AND WorkItemTypeID=" & CInt(WorkItemType.ITM_VOTE) & " AND StageNum < " & oCurrentStep.StageNum, "StageNum DESC", DataViewRowState.CurrentRows), ResolutionApprovalRow)
                    If oLastMeetingStep Is Nothing Then Exit Do
                    ' When the current step has no meeting, dtLastMeetingDate keeps its previous
                    ' value, or DateTime's default value on the first pass.
                    If Not oCurrentStep.IsMeetingIDNull Then
                        dtLastMeetingDate = Data.Cache.Meeting.FindByMeetingID(oCurrentStep.MeetingID).MeetingDate
                    End If

                    If ShouldCalcMeetingDate(oLastMeetingStep) Then

                        Dim oMeeting As MeetingRow = CType(FindRow(Data.Cache.Meeting,
                            "MeetingDate < '" & dtLastMeetingDate.ToString & "' AND DepartmentID=" & oLastMeetingStep.DepartmentID & " AND ResolutionDueDate > " & Quote(Now.ToString), "MeetingDate DESC", DataViewRowState.CurrentRows), MeetingRow)
                        If Not oMeeting Is Nothing Then
                            ' If no meeting qualifies, the step keeps its MeetingID, and the walk
                            ' still moves one step back.
                            oLastMeetingStep.MeetingID = oMeeting.MeetingID
                        End If

                    End If

                    oCurrentStep = oLastMeetingStep
                Loop
                oCurrentStep = oResolutionApprovalTargetMeetingRow

                ' Next meeting
                Do

                    ' Check for next row that has a meeting, use the next back non-Target-Meeting meeting work item that has a meeting and set its meeting to this one
                    Dim oNextMeetingStep As ResolutionApprovalRow = CType(FindRow(dsMain.ResolutionApproval,
                            "ResolutionID=" & moRecord.ResolutionID & " AND WorkItemTypeID=" & CInt(WorkItemType.ITM_VOTE) & " AND StageNum > " & oCurrentStep.StageNum, "StageNum", DataViewRowState.CurrentRows), ResolutionApprovalRow)
                    ' Forward walk: each later vote step gets the earliest qualifying meeting of
                    ' its department after the previous step's meeting date.
                    If oNextMeetingStep Is Nothing Then Exit Do
                    If Not oCurrentStep.IsMeetingIDNull Then
                        dtLastMeetingDate = Data.Cache.Meeting.FindByMeetingID(oCurrentStep.MeetingID).MeetingDate
                    End If


                    If ShouldCalcMeetingDate(oNextMeetingStep) Then

                        Dim oMeeting As MeetingRow = CType(FindRow(Data.Cache.Meeting,
                            "MeetingDate > '" & dtLastMeetingDate.ToString & "' AND DepartmentID=" & oNextMeetingStep.DepartmentID & " AND ResolutionDueDate > " & Quote(Now.ToString), "MeetingDate", DataViewRowState.CurrentRows), MeetingRow)
                        If Not oMeeting Is Nothing Then
                            ' Assignments here, like those in the backward walk, are made in check
                            ' mode as well.
                            oNextMeetingStep.MeetingID = oMeeting.MeetingID
                        End If
                    End If

                    oCurrentStep = oNextMeetingStep
                Loop
            End If

            ' Adjust StageNums
            SequenceStageNums()
            ' Runs after all deletions, restorations and additions, in both modes, and before the
            ' grids are rebuilt from the final rows.
            FixRowState()
            ' Reload grids
            RefreshApprovalGrid()
            RefreshAttachmentGrid()


        End Try


        ' In check mode this point is reached only when no difference was found, so False is
        ' returned.
        Return fSynchChanged
    End Function

    ''' <summary>
    ''' Returns the nearest vote step of this resolution staged before the given row, or Nothing
    ''' when there is none. It uses the same query as the backward walk above.
    ''' </summary>
    Private Function GetPreviousMeetingStep(ByVal oWorkItem As ResolutionApprovalRow) As ResolutionApprovalRow

        Return CType(FindRow(dsMain.ResolutionApproval,
            "ResolutionID=" & moRecord.ResolutionID & " AND WorkItemTypeID=" & CInt(WorkItemType.ITM_VOTE) & " AND StageNum < " & oWorkItem.StageNum, "StageNum DESC", DataViewRowState.CurrentRows), ResolutionApprovalRow)
    End Function

#End Region

End Class
