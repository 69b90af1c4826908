' Models where a work item can be sent next in a resolution's approval workflow and classifies a
' resolution for a user by where that user's work items sit. WorkflowDestinationStage wraps either
' a real approval row or one of the special targets (All, Submitter, Finished), and round-trips
' through an integer ID so a chosen target can be rebuilt from an action and an ID. The module's
' extension methods build candidate target lists from the approval rows in the resolution's
' dataset, always measured against the resolution's current stage number. GetApprovalToStages
' supplies the list that GetDefaultApprovalToStage then chooses from.
Imports M2Common.DB_1_0
''' <summary>
''' A destination is Normal when it holds a work item row; the special types carry no work item, and
''' only Submitter and Normal carry a resolution row.
''' </summary>
Public Class WorkflowDestinationStage
    Private WorkItem As ResolutionApprovalRow
    Private Resolution As ResolutionRow
    Private mSpecialType As WorkItemSpecialType
    Public ReadOnly Property SpecialType As WorkItemSpecialType
        Get
            Return mSpecialType
        End Get
    End Property
    ''' <summary>
    ''' Normal targets expose their approval row ID, while special targets expose a fixed code from
    ''' SpecialID, which the (action, id, ds) constructor decodes again.
    ''' </summary>
    Public ReadOnly Property ID As Integer
        Get
            If SpecialType = 0 Then Return WorkItem.ResolutionApprovalID
            Return SpecialID(SpecialType)
        End Get
    End Property
    ''' <summary>
    ''' Submitter and Finished share code 0, so the code alone cannot tell them apart; the
    ''' constructor uses the action to decide which one is meant.
    ''' </summary>
    Private Shared Function SpecialID(ByVal iSpecialtype As WorkItemSpecialType) As Integer
        Select Case iSpecialtype
            Case WorkItemSpecialType.All
                Return -1
            Case WorkItemSpecialType.Submitter
                Return 0
            Case WorkItemSpecialType.Finished
                Return 0
            Case Else
                Return 100
        End Select
    End Function
    Public ReadOnly Property Label As String
        Get
            Select Case SpecialType
                Case WorkItemSpecialType.All
                    Return "All"
                Case WorkItemSpecialType.Submitter
                    Return "Submitter - " & Resolution.Util.GetDepartmentName(Resolution.DepartmentID, "Unknown")
                Case WorkItemSpecialType.Finished
                    Return "Finished"
                Case Else
                    Return WorkItem.StageNum & " - " & WorkItem.Util.GetResolutionApprovalName(WorkItem, "Not Available", False)
            End Select
        End Get
    End Property
    ''' <summary>
    ''' A Nothing row becomes Finished, so a "next stage" lookup that finds no row turns into a
    ''' Finished destination rather than a null.
    ''' </summary>
    Public Sub New(ByVal oItem As ResolutionApprovalRow)
        If oItem Is Nothing Then
            mSpecialType = WorkItemSpecialType.Finished
            Return
        End If
        WorkItem = oItem
        Resolution = oItem.ResolutionRow
        mSpecialType = WorkItemSpecialType.Normal
    End Sub
    ''' <summary>
    ''' Decodes an ID made by the ID property. For example, id -1 gives All for any action; id 0
    ''' with Rejected gives Submitter; id 0 with Completed or Pending gives Finished; id 0 with any
    ''' other action falls through to a row lookup.
    ''' </summary>
    Public Sub New(ByVal iAction As ResolutionApprovalStatus, ByVal id As Integer, ByVal ds As DB)
        If id = SpecialID(WorkItemSpecialType.All) Then
            mSpecialType = WorkItemSpecialType.All
            Return
        ElseIf id = SpecialID(WorkItemSpecialType.Submitter) AndAlso iAction = ResolutionApprovalStatus.Rejected Then
            mSpecialType = WorkItemSpecialType.Submitter
            Return
        ElseIf id = SpecialID(WorkItemSpecialType.Finished) AndAlso _
        (iAction = ResolutionApprovalStatus.Completed Or iAction = ResolutionApprovalStatus.Pending) Then
            mSpecialType = WorkItemSpecialType.Finished
            Return
        End If
        ' Any ID not matched as a special code is treated as a ResolutionApprovalID, and the row
        ' must exist in ds, because its ResolutionRow is read straight away.
        WorkItem = ds.ResolutionApproval.FindByResolutionApprovalID(id)
        Resolution = WorkItem.ResolutionRow
        mSpecialType = WorkItemSpecialType.Normal
    End Sub
    ''' <summary>
    ''' Used only by the ToAll and ToSubmitter factories, which set the private fields through
    ''' object initializers.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Caches the computed answer; Nothing means it has not been worked out yet.
    ''' </summary>
    Private mfAllowResetApprovals As Boolean?
    Public ReadOnly Property AllowResetApprovals() As Boolean
        Get
            If mfAllowResetApprovals IsNot Nothing Then Return mfAllowResetApprovals
            If Resolution Is Nothing Then
                mfAllowResetApprovals = False
            Else
                mfAllowResetApprovals = True
                ' Finds the highest-stage completed package approval on this resolution, if there
                ' is one.
                Dim oWorkItem As ResolutionApprovalRow = Util.FindRow(Resolution.DS.ResolutionApproval, "ResolutionID=" & Resolution.ResolutionID & " AND WorkItemTypeID=" & CByte(WorkItemType.PackageApproval) & " AND ResolutionApprovalStatusID= " & CByte(ResolutionApprovalStatus.Completed), "StageNum DESC", DataViewRowState.CurrentRows)
                ' A target at or before that package approval cannot reset approvals. For example,
                ' with a package approval completed at stage 3, a work item at stage 2 or 3 gives
                ' False and one at stage 4 gives True; a Submitter target has no work item and
                ' gives False whenever such a package approval exists.
                If oWorkItem IsNot Nothing AndAlso (WorkItem Is Nothing OrElse WorkItem.StageNum <= oWorkItem.StageNum) Then mfAllowResetApprovals = False
            End If
            Return mfAllowResetApprovals
        End Get
    End Property

    ''' <summary>
    ''' All carries neither a work item nor a resolution, so its AllowResetApprovals is False.
    ''' </summary>
    Public Shared Function ToAll() As WorkflowDestinationStage
        Return New WorkflowDestinationStage With {.mSpecialType = WorkItemSpecialType.All}
    End Function
    Public Shared Function ToSubmitter(ByVal oRes As ResolutionRow) As WorkflowDestinationStage
        Return New WorkflowDestinationStage With {.mSpecialType = WorkItemSpecialType.Submitter, .Resolution = oRes}
    End Function

End Class
Public Module WorkflowExtensions
    ''' <summary>
    ''' Predicate for GetApprovalGroup; each numeric criterion left at -1 is ignored.
    ''' </summary>
    Private Class GetResolutionApprovalGroup_Filter
        Public UserCSV, DepartmentCSV As String
        Public StatusEqual As ResolutionApprovalStatus = -1,
            StatusLessThan As ResolutionApprovalStatus = -1
        Public StageNumGreaterThan As Integer = -1,
            StageNumLessOrEqual As Integer = -1
        ''' <summary>
        ''' Package approvals never match. A row passes the status and stage bounds and must then
        ''' belong to a listed user or a listed department; one of the two is enough.
        ''' </summary>
        Public Function IsMatch(ByVal oApproval As ResolutionApprovalRow)
            If oApproval.WorkItemTypeID = WorkItemType.PackageApproval Then Return False
            If StatusEqual <> -1 AndAlso oApproval.ResolutionApprovalStatusID <> CInt(StatusEqual) Then Return False
            If StatusLessThan <> -1 AndAlso oApproval.ResolutionApprovalStatusID >= CInt(StatusLessThan) Then Return False
            If StageNumGreaterThan <> -1 AndAlso oApproval.StageNum <= StageNumGreaterThan Then Return False
            If StageNumLessOrEqual <> -1 AndAlso oApproval.StageNum > StageNumLessOrEqual Then Return False
            Dim fUser As Boolean = Not oApproval.IsUserIDNull AndAlso Util.CSVContains(UserCSV, oApproval.UserID)
            Dim fDept As Boolean = Not oApproval.IsDepartmentIDNull AndAlso Util.CSVContains(DepartmentCSV, oApproval.DepartmentID)
            Return fUser Or fDept
        End Function
    End Class
    Public Enum ResolutionApprovalGroup
        None
        Now
        NowRejected
        Rejected
        Future
        FutureRejected
        MySkippedItems
    End Enum
    ''' <summary>
    ''' Display text for a group; None and any unlisted value give an empty string.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension>
    Public Function ToString(ByVal iGroup As ResolutionApprovalGroup) As String
        Select Case iGroup
            Case ResolutionApprovalGroup.Now
                Return "Now"
            Case ResolutionApprovalGroup.NowRejected
                Return "Now (Rejected)"
            Case ResolutionApprovalGroup.Rejected
                Return "Rejected"
            Case ResolutionApprovalGroup.Future
                Return "Future"
            Case ResolutionApprovalGroup.FutureRejected
                Return "Future (Rejected)"
            Case ResolutionApprovalGroup.MySkippedItems
                Return "My Skipped Items"
            Case Else
                Return String.Empty
        End Select
    End Function
    <System.Runtime.CompilerServices.Extension>
    Public Function IsRejected(ByVal iGroup As ResolutionApprovalGroup) As Boolean
        Select Case iGroup
            Case ResolutionApprovalGroup.Rejected, ResolutionApprovalGroup.NowRejected, ResolutionApprovalGroup.FutureRejected
                Return True
            Case Else
                Return False
        End Select
    End Function
    ''' <summary>
    ''' Places a resolution in the first group that fits, checked in order: Now, Rejected, pending
    ''' attachment review (reported as Now), Future, then My Skipped Items. The order sets priority,
    ''' so a user with both a current and a future item gets Now.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension>
    Public Function GetApprovalGroup(ByVal oRes As DB_1_0.ResolutionRow, Optional ByVal sUserCSV As String = "", Optional ByVal sDeptCSV As String = "") As ResolutionApprovalGroup
        If oRes Is Nothing Then Return ResolutionApprovalGroup.None
        Dim iResolutionID As Long = oRes.ResolutionID
        ' With no CSV given, the current user's IDs and approving departments are used.
        If Util.Empty(sUserCSV) Then sUserCSV = Main.Master.CurrentUserCSV
        If Util.Empty(sDeptCSV) Then sDeptCSV = Main.Master.CurrentUserApprovingDepartmentsCSV

        ' Resolutions not yet routed, and those abandoned or with a completed file, belong to no
        ' group.
        If oRes.ResolutionStatusID < ResolutionStatus.Routed_for_Approval Then Return ResolutionApprovalGroup.None
        If Not oRes.IsAbandonedNull OrElse Not oRes.IsFileCompletedNull Then Return ResolutionApprovalGroup.None
        Dim aryApprovals() As ResolutionApprovalRow
        ' Every stage comparison below is made against this single current stage number.
        Dim iCurStageNum As Integer = oRes.Util.GetResolutionCurrentStage(iResolutionID)
        '--- Now: active work items
        aryApprovals = oRes.Util.ResolutionApprovalSelect(iResolutionID, Function(oApproval As ResolutionApprovalRow) New GetResolutionApprovalGroup_Filter With _
        {.UserCSV = sUserCSV, .DepartmentCSV = sDeptCSV, .StatusLessThan = ResolutionApprovalStatus.Final, .StageNumLessOrEqual = iCurStageNum}.IsMatch(oApproval))
        ' Now means a matching item below Final status at or before the current stage; a Rejected
        ' resolution status turns this into NowRejected.
        If aryApprovals.Length > 0 Then
            If oRes.ResolutionStatusID = ResolutionStatus.Approval_Rejected Then
                Return ResolutionApprovalGroup.NowRejected
            Else
                Return ResolutionApprovalGroup.Now
            End If
        End If

        '--- Rejected
        aryApprovals = oRes.Util.ResolutionApprovalSelect(iResolutionID, Function(oApproval As ResolutionApprovalRow) New GetResolutionApprovalGroup_Filter With _
        {.UserCSV = sUserCSV, .DepartmentCSV = sDeptCSV, .StatusEqual = ResolutionApprovalStatus.Rejected, .StageNumLessOrEqual = iCurStageNum}.IsMatch(oApproval))
        ' Reached only when no item is active, so this catches the user's Rejected items at or
        ' before the current stage.
        If aryApprovals.Length > 0 Then Return ResolutionApprovalGroup.Rejected

        '--- Check attachment reviews
        Dim aryArReview() As AttachmentReviewRow = oRes.DS.AttachmentReview.Select(Util.SQLIn(oRes.DS.Attachment, "ResolutionID=" & iResolutionID) &
                            " AND AttachmentReviewStatusID < " & CByte(AttachmentReviewStatus.Final) &
                            " AND (UserID IN (" & sUserCSV & ") OR DepartmentID IN (" & sDeptCSV & "))")
        ' Both CSVs are put straight into the IN lists of the filter expression; any attachment
        ' review of this resolution below Final status for the user or department counts as Now.
        If DirectCast(aryArReview, Array).Length > 0 Then
            Return WorkflowExtensions.ResolutionApprovalGroup.Now
        End If

        '--- Future: Not yet active work items
        aryApprovals = oRes.Util.ResolutionApprovalSelect(iResolutionID, _
        Function(oApproval As ResolutionApprovalRow) New GetResolutionApprovalGroup_Filter With _
        {.UserCSV = sUserCSV, .DepartmentCSV = sDeptCSV, .StageNumGreaterThan = iCurStageNum}.IsMatch(oApproval))
        ' Future matches any status at stages after the current one.
        If aryApprovals.Length > 0 Then
            If oRes.ResolutionStatusID = ResolutionStatus.Approval_Rejected Then
                Return ResolutionApprovalGroup.FutureRejected
            Else
                Return ResolutionApprovalGroup.Future
            End If
        End If

        '--- My Skipped Items
        aryApprovals = oRes.Util.ResolutionApprovalSelect(iResolutionID, _
        Function(oApproval As ResolutionApprovalRow) New GetResolutionApprovalGroup_Filter With _
        {.UserCSV = sUserCSV, .DepartmentCSV = sDeptCSV, .StatusEqual = ResolutionApprovalStatus.Skipped, .StageNumLessOrEqual = iCurStageNum}.IsMatch(oApproval))
        ' Skipped items count only at or before the current stage; with no match at all the result
        ' is None.
        If aryApprovals.Length > 0 Then Return ResolutionApprovalGroup.MySkippedItems
        Return ResolutionApprovalGroup.None
    End Function
    ''' <summary>
    ''' Thin wrappers that pass the check to the current user's CanUpdateStatus.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension>
    Public Function CurrentUserCanUpdateStatus(ByVal oRes As DB_1_0.ResolutionRow, ByVal iAction As ResolutionApprovalStatus) As Boolean
        Return Main.Master.CurrentUser.CanUpdateStatus(oRes, iAction)
    End Function
    <System.Runtime.CompilerServices.Extension>
    Public Function CurrentUserCanUpdateStatus(ByVal oApproval As DB_1_0.ResolutionApprovalRow, ByVal iAction As ResolutionApprovalStatus) As Boolean
        Return Main.Master.CurrentUser.CanUpdateStatus(oApproval, iAction, -1, Nothing)
    End Function
    ''' <summary>
    ''' Returns this resolution's approval rows in StageNum order that the current user may move
    ''' with iAction.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension>
    Public Function GetApprovalFromStages(ByVal oRes As DB_1_0.ResolutionRow,
    ByVal iAction As ResolutionApprovalStatus,
    Optional ByVal iApproverUserID As Long = 0,
    Optional ByVal iApproverDeptID As Long = 0) As ResolutionApprovalRow()
        Return oRes.DS.ResolutionApproval.Select("ResolutionID=" & oRes.ResolutionID, "StageNum").OfType(Of ResolutionApprovalRow).Where(
            Function(oRow As ResolutionApprovalRow)
                Return Main.Master.CurrentUser.CanUpdateStatus(oRow, iAction, -1, Nothing)
            End Function).ToArray
    End Function
    <Runtime.CompilerServices.Extension()>
    Public Function GetApprovalToStages(ByVal oWorkItem As ResolutionApprovalRow, ByVal iAction As ResolutionApprovalStatus,
    Optional fResetApprovals As Boolean = False) As WorkflowDestinationStage()
        ' For a rejection, All and Submitter always come first, so real stages begin at index 2;
        ' GetDefaultApprovalToStage relies on this when it tests the count.
        Dim oStages As New List(Of WorkflowDestinationStage)
        If iAction = ResolutionApprovalStatus.Rejected Then
            oStages.Add(WorkflowDestinationStage.ToAll)
            oStages.Add(WorkflowDestinationStage.ToSubmitter(oWorkItem.ResolutionRow))
        End If

        ' For Completed, the Ex list holds one element that may be Nothing, which the row
        ' constructor turns into Finished.
        oStages.AddRange(GetApprovalToStagesEx(oWorkItem, iAction, fResetApprovals).Select(Function(o) New WorkflowDestinationStage(o)))
        Return oStages.ToArray
    End Function
    ''' <summary>
    ''' Picks the preselected target from a list built by GetApprovalToStages; each FirstOrDefault
    ''' gives Nothing when no entry matches.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Function GetDefaultApprovalToStage(ByVal oWorkItem As ResolutionApprovalRow, ByVal iAction As ResolutionApprovalStatus, ByVal oStages As IEnumerable(Of WorkflowDestinationStage)) As WorkflowDestinationStage
        '--- Find current stage of work item
        If iAction = ResolutionApprovalStatus.Rejected Then
            ' The rejection default follows the agency setting and compares against the
            ' resolution's current stage, not the rejected item's own stage.
            Dim iResolutionCurrentStageNum As Integer = oWorkItem.Util.GetResolutionCurrentStage(oWorkItem.ResolutionID)
            Select Case Main.Master.AgencySettings.WorkflowDefaultRejectTo
                Case DefaultRejectTo.All
                    Return oStages.FirstOrDefault(Function(o) o.SpecialType = WorkItemSpecialType.All)
                Case DefaultRejectTo.Submitter
                    Return oStages.FirstOrDefault(Function(o) o.SpecialType = WorkItemSpecialType.Submitter)
                ' A count of 2 or less means only the All and Submitter entries exist. Otherwise
                ' the first Normal entry is the lowest stage, because PreviousStages sorts by
                ' StageNum.
                Case DefaultRejectTo.FirstStage
                    ' If current work item is at stage 1 then set reject-to default to submitter
                    If iResolutionCurrentStageNum = 1 OrElse oStages.Count <= 2 Then
                        Return oStages.FirstOrDefault(Function(o) o.SpecialType = WorkItemSpecialType.Submitter)
                    Else
                        Return oStages.FirstOrDefault(Function(o) o.SpecialType = WorkItemSpecialType.Normal)
                    End If
                Case DefaultRejectTo.PriorStage
                    ' Takes the ID of the highest-stage approval row below the current stage, or 0
                    ' when none exists.
                    Dim iPrevStageWorkItemID As Long = Util.FindLong(oWorkItem.DS.ResolutionApproval, "ResolutionApprovalID", "ResolutionID=" & oWorkItem.ResolutionID & " AND StageNum < " & iResolutionCurrentStageNum, "StageNum DESC", 0)
                    If iPrevStageWorkItemID = 0 Then Return oStages.FirstOrDefault(Function(o) o.SpecialType = WorkItemSpecialType.Submitter)
                    ' The prior row can be missing from oStages when the list left it out, for
                    ' example as a package approval or after a reset filter; in that case the
                    ' result is Nothing.
                    Return oStages.FirstOrDefault(Function(o) o.ID = iPrevStageWorkItemID)
            End Select
        End If
        ' For any action other than Rejected, the default is simply the first candidate, such as
        ' the single next stage or Finished for Completed.
        Return oStages.FirstOrDefault()
    End Function
    Private Function GetApprovalToStagesEx(ByVal oWorkItem As DB_1_0.ResolutionApprovalRow,
                        ByVal iAction As ResolutionApprovalStatus,
                        Optional fResetApprovals As Boolean = False) As DB_1_0.ResolutionApprovalRow()
        ' Only Rejected and Completed produce a list. Any other action returns an empty array.
        Select Case iAction
            Case ResolutionApprovalStatus.Rejected
                ' With a reset, only stages after the latest completed package approval are
                ' offered. For example, with a package approval completed at stage 2 and current
                ' stage 5, only non-package rows at stages 3 to 5 remain.
                If fResetApprovals Then
                    Dim oRejRow As ResolutionApprovalRow = Util.FindRow(oWorkItem.DS.ResolutionApproval, "ResolutionID=" & oWorkItem.ResolutionID & " AND WorkItemTypeID=" & CByte(WorkItemType.PackageApproval) & " AND ResolutionApprovalStatusID= " & CByte(ResolutionApprovalStatus.Completed), "StageNum DESC", DataViewRowState.CurrentRows)
                    Return PreviousStages(oWorkItem).Where(Function(oApp) oApp.WorkItemTypeID <> WorkItemType.PackageApproval AndAlso (oRejRow Is Nothing OrElse oApp.StageNum > oRejRow.StageNum)).ToArray
                Else
                    Return PreviousStages(oWorkItem).Where(Function(oApp) oApp.WorkItemTypeID <> WorkItemType.PackageApproval).ToArray
                End If
            Case ResolutionApprovalStatus.Completed
                ' Only the lowest-stage uncompleted row is offered as the next destination.
                Return {NextUncompletedStages(oWorkItem).FirstOrDefault}
        End Select
        Return New DB_1_0.ResolutionApprovalRow() {}
    End Function
    ''' <summary>
    ''' Rows of the same resolution at or after the current stage whose status ID is numerically
    ''' below Completed, excluding the given row, ordered by StageNum.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension>
    Public Function NextUncompletedStages(ByVal oApproval As ResolutionApprovalRow) As IEnumerable(Of ResolutionApprovalRow)
        Dim iResolutionCurrentStageNum As Integer = oApproval.Util.GetResolutionCurrentStage(oApproval.ResolutionID)
        Return oApproval.DS.ResolutionApproval.Select("ResolutionID = " & oApproval.ResolutionID & " AND StageNum >= " & iResolutionCurrentStageNum _
            & " AND ResolutionApprovalStatusID < " & ResolutionApprovalStatus.Completed _
            & " AND ResolutionApprovalID <> " & oApproval.ResolutionApprovalID, "StageNum")
    End Function
    ''' <summary>
    ''' Rows of the same resolution at or before the current stage, excluding package approvals and
    ''' the given row itself, ordered by StageNum; completed rows are included.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension>
    Public Function PreviousStages(ByVal oApproval As ResolutionApprovalRow) As IEnumerable(Of ResolutionApprovalRow)
        Dim iResolutionCurrentStageNum As Integer = oApproval.Util.GetResolutionCurrentStage(oApproval.ResolutionID)
        Return oApproval.DS.ResolutionApproval.Select("ResolutionID = " & oApproval.ResolutionID & " AND StageNum <= " & iResolutionCurrentStageNum _
            & " AND WorkItemTypeID <> " & WorkItemType.PackageApproval _
            & " AND ResolutionApprovalID <> " & oApproval.ResolutionApprovalID, "StageNum")
    End Function
End Module
