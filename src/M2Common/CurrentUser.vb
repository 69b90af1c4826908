Option Compare Text

Imports M2Common.DB_1_0

''' <summary>
''' Answers permission questions for the connected user. Nearly every member reads UserRow afresh,
''' so each one throws while Main.Master.ConnectedUserID is zero or negative.
''' </summary>
Public Class CurrentUser
    Private mfnGetCache As Func(Of DB)

    Public Sub New(ByVal fnGetCache As Func(Of DB))
        mfnGetCache = fnGetCache
    End Sub
    ''' <summary>
    ''' The DB is fetched through the delegate on every call and is not held by this class.
    ''' </summary>
    Protected Function Cache() As DB
        Return mfnGetCache.Invoke()
    End Function
    Public ReadOnly Property UserTypeID() As Integer
        Get
            Return UserRow.UserTypeID
        End Get
    End Property

    Public ReadOnly Property UserName() As String
        Get
            Return UserRow.UserName()
        End Get
    End Property

    Public ReadOnly Property UserID() As Integer
        Get
            Return UserRow.UserID
        End Get
    End Property

    Public ReadOnly Property Admin() As Integer
        Get
            Return CInt(UserRow.Admin)
        End Get
    End Property

    Public ReadOnly Property Clerk() As Boolean
        Get
            Return UserRow.Clerk
        End Get
    End Property

    Public ReadOnly Property Manager() As Integer
        Get
            Return CInt(UserRow.Manager)
        End Get
    End Property

    Public Property ChangePW() As Boolean
        Get
            Return UserRow.ChangePW
        End Get
        Set(ByVal Value As Boolean)
            UserRow.ChangePW = Value
        End Set
    End Property

    Public ReadOnly Property MediaManager() As Boolean
        Get
            Return UserRow.MediaManager
        End Get
    End Property

    Public ReadOnly Property UserLogin() As String
        Get
            Return UserRow.UserLogin
        End Get
    End Property


    Public ReadOnly Property UserPassword() As String
        Get
            Return UserRow.Password
        End Get
    End Property

    ''' <summary>
    ''' Finds the row while holding a lock on the cache. If the stored password is null and a local
    ''' password is set, the local one is copied in.
    ''' </summary>
    Public Overridable ReadOnly Property UserRow() As DB_1_0.UserAccountRow
        Get

            If Main.Master.ConnectedUserID <= 0 Then Throw New Exception("Connected User ID property has not been initialized")

            SyncLock Cache()
                Dim row As UserAccountRow = Cache.UserAccount.FindByUserID(CInt(Main.Master.ConnectedUserID))
                ' AcceptChanges keeps the copied password out of the row's pending changes, so it
                ' is not saved back as a user edit.
                If row.IsNull("Password") AndAlso Util.NotNullOrEmpty(Main.Master.LocalPassword) Then
                    row.Password = Main.Master.LocalPassword
                    row.AcceptChanges()
                End If
                Return row
            End SyncLock

        End Get
    End Property

    ''' <summary>
    ''' Same as IsInternal, except for one fixed login, which is compared in upper case.
    ''' </summary>
    Public Function IsNormal() As Boolean
        Return UserRow.UserTypeID = 10 AndAlso UserRow.UserLogin.ToUpper <> "IQM2ADMIN"
    End Function

    Public ReadOnly Property IsInternal() As Boolean
        Get
            Return UserRow.UserTypeID = 10
        End Get
    End Property

    ''' <summary>
    ''' Each per-department role check below starts with this test, so inactive or disabled users
    ''' get False from all of them.
    ''' </summary>
    Public ReadOnly Property IsActiveNormalUser() As Boolean
        Get
            Return Not UserRow.Inactive AndAlso Not UserRow.Disabled AndAlso IsInternal
        End Get
    End Property



    ''' <summary>
    ''' Option Compare Text makes the name comparison ignore case.
    ''' </summary>
    Public ReadOnly Property IsAnonymous() As Boolean
        Get
            Return UserRow.UserID = 0 OrElse UserRow.UserName = "Anonymous"
        End Get
    End Property

    Public ReadOnly Property IsSystem() As Boolean
        Get
            Return UserRow.UserID = 10
        End Get
    End Property

    ''' <summary>
    ''' Returns the first current row for this user that is flagged Prime, or Nothing when there is
    ''' none.
    ''' </summary>
    Public ReadOnly Property PrimeDepartment() As UserDepartmentRow
        Get
            Return CType(Util.FindRow(Cache.UserDepartment, "(UserID=" & UserRow.UserID & " And Prime=True)", Nothing, DataViewRowState.CurrentRows), UserDepartmentRow)
        End Get
    End Property

    Public ReadOnly Property PrimeDepartmentID() As Integer
        Get
            Dim row As UserDepartmentRow = PrimeDepartment
            If row Is Nothing Then Return 0
            Return row.DepartmentID
        End Get
    End Property

    Public Function UserDepartment(ByVal DepartmentID As Integer) As UserDepartmentRow
        Return Cache.UserDepartment.FindByUserIDDepartmentID(UserRow.UserID, DepartmentID)
    End Function

    ''' <summary>
    ''' Department 0 means any department: every internal user counts as a member.
    ''' </summary>
    Public Function IsInDepartment(ByVal DepartmentID As Integer) As Boolean
        If DepartmentID = 0 Then Return IsInternal
        Return UserDepartment(DepartmentID) IsNot Nothing
    End Function


    ' Note: Applies to normal users only (i.e., no board members)
    Public ReadOnly Property UserDepartmentsCSV() As String
        Get
            ' Departments that are missing or inactive are skipped. When none are left, "0" is
            ' returned, so an "IN (...)" filter built from the list is never empty. For example,
            ' departments 3 and 7 build ", 3, 7", which becomes "3, 7".
            Dim CSV As String = String.Empty
            For Each row As UserDepartmentRow In UserRow.GetUserDepartmentRows()
                If row.DepartmentRow IsNot Nothing AndAlso Not row.DepartmentRow.Inactive Then CSV &= ", " & row.DepartmentID
            Next
            If CSV Is Nothing OrElse CSV.Length() <= 2 Then
                Return "0"
            Else
                Return CSV.Substring(2)
            End If
        End Get
    End Property

    Public ReadOnly Property PreparerDepartmentsCSV() As String
        Get
            Dim CSV As String = String.Empty
            For Each row As UserDepartmentRow In UserRow.GetUserDepartmentRows()
                ' IsPreparer already drops inactive departments and users who are not active
                ' normal users.
                If Me.IsPreparer(row.DepartmentID) Then CSV &= ", " & row.DepartmentID
            Next
            If CSV Is Nothing OrElse CSV.Length() <= 2 Then
                Return "0"
            Else
                Return CSV.Substring(2)
            End If
        End Get
    End Property

    Public ReadOnly Property ApprovingDepartmentsCSV() As String
        Get
            Dim CSV As String = String.Empty
            For Each row As UserDepartmentRow In UserRow.GetUserDepartmentRows()
                If IsApprover(row.DepartmentID) Then CSV &= ", " & row.DepartmentID
            Next
            If CSV Is Nothing OrElse CSV.Length() <= 2 Then
                Return "0"
            Else
                Return CSV.Substring(2)
            End If
        End Get
    End Property

    ''' <summary>
    ''' For a user with the global Manager flag, IsManager is True for every department, so every
    ''' department in the cache is listed, not only the user's own.
    ''' </summary>
    Public ReadOnly Property ManagerDepartmentsCSV() As String
        Get
            Dim CSV As String = String.Empty
            If UserRow.Manager Then
                For Each row As DepartmentRow In Cache.Department
                    If IsManager(row.DepartmentID) Then CSV &= ", " & row.DepartmentID
                Next
            Else
                For Each row As UserDepartmentRow In UserRow.GetUserDepartmentRows()
                    If IsManager(row.DepartmentID) Then CSV &= ", " & row.DepartmentID
                Next
            End If
            If CSV Is Nothing OrElse CSV.Length() <= 2 Then
                Return "0"
            Else
                Return CSV.Substring(2)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Built the same way as the manager list, using the global Clerk flag.
    ''' </summary>
    Public ReadOnly Property ClerkDepartmentsCSV() As String
        Get
            Dim CSV As String = String.Empty
            If UserRow.Clerk Then
                For Each row As DepartmentRow In Cache.Department
                    If IsClerk(row.DepartmentID) Then CSV &= ", " & row.DepartmentID
                Next
            Else
                For Each row As UserDepartmentRow In UserRow.GetUserDepartmentRows()
                    If IsClerk(row.DepartmentID) Then CSV &= ", " & row.DepartmentID
                Next
            End If
            If CSV Is Nothing OrElse CSV.Length() <= 2 Then
                Return "0"
            Else
                Return CSV.Substring(2)
            End If
        End Get
    End Property

    Public ReadOnly Property UserCSV() As String
        Get
            ' Always starts with the user's own ID, so the result is never empty. Then come the
            ' UserID values reached through the delegate relation. For example, user 5 with rows
            ' for 8 and 12 gives "5, 8, 12".
            Dim CSV As String = ", " & UserRow.UserID
            For Each row As UserDelegateRow In UserRow.GetUserDelegateRowsByUserAccountUserDelegate_Delegate
                CSV &= ", " & row.UserID
            Next
            Return CSV.Substring(2)
        End Get
    End Property

    Public ReadOnly Property CanViewDistributionListFilter() As String
        Get
            Dim sFilter As String = "Inactive=False"
            ' Non-managers see only lists that have no owner or are owned by a department where
            ' they clerk or manage. Both lists fall back to "0", which keeps the IN clauses valid.
            If Not IsManager(0) Then sFilter &= " AND (OwnerDepartmentID IS NULL OR OwnerDepartmentID in (" & _
                ClerkDepartmentsCSV & ") OR OwnerDepartmentID in (" & Main.Master.CurrentUser.ManagerDepartmentsCSV & "))"
            Return sFilter
        End Get
    End Property

    Public Function IsManager() As Boolean
        ' Department 0 is tested first, so a global manager returns True without walking the
        ' department rows.
        If IsManager(0) Then Return True
        For Each row As UserDepartmentRow In UserRow.GetUserDepartmentRows()
            If IsManager(row.DepartmentID) Then Return True
        Next
        Return False
    End Function

    Public Function IsManager(ByVal DepartmentID As Integer) As Boolean
        If Not IsActiveNormalUser Then Return False
        ' The global flag bypasses the department row. Without it, the membership row must carry
        ' Manager and its department must exist and be active.
        If UserRow.Manager Then Return True
        Dim row As UserDepartmentRow = UserDepartment(DepartmentID)
        If row Is Nothing OrElse Not row.Manager() Then Return False
        If row.DepartmentRow Is Nothing OrElse row.DepartmentRow.Inactive Then Return False
        Return True
    End Function

    Public Function IsMember(ByVal DepartmentID As Integer) As Boolean
        If Not IsActiveNormalUser Then Return False
        Dim row As UserDepartmentRow = UserDepartment(DepartmentID)
        If row Is Nothing OrElse row.DepartmentRow Is Nothing OrElse row.DepartmentRow.Inactive Then Return False
        Return True
    End Function

    Public Function IsClerk() As Boolean
        ' Department 0 is tested first, so a global clerk returns True without walking the rows.
        If IsClerk(0) Then Return True
        For Each row As UserDepartmentRow In UserRow.GetUserDepartmentRows()
            If IsClerk(row.DepartmentID) Then Return True
        Next
        Return False
    End Function

    Public Function IsClerk(ByVal DepartmentID As Integer) As Boolean
        If Not IsActiveNormalUser Then Return False
        If UserRow.Clerk Then Return True
        Dim row As UserDepartmentRow = UserDepartment(DepartmentID)
        If row Is Nothing OrElse Not row.Clerk() Then Return False
        If row.DepartmentRow Is Nothing OrElse row.DepartmentRow.Inactive Then Return False
        Return True
    End Function

    Public Function IsPreparer() As Boolean
        For Each row As UserDepartmentRow In UserRow.GetUserDepartmentRows()
            If IsPreparer(row.DepartmentID) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Preparer and approver have no global flag. Only a per-department row that carries the role
    ''' and points to an active department counts.
    ''' </summary>
    Public Function IsPreparer(ByVal DepartmentID As Integer) As Boolean
        If Not IsActiveNormalUser Then Return False
        Dim row As UserDepartmentRow = UserDepartment(DepartmentID)
        If row Is Nothing OrElse Not row.Preparer() Then Return False
        If row.DepartmentRow Is Nothing OrElse row.DepartmentRow.Inactive Then Return False
        Return True
    End Function

    Public Function IsApprover() As Boolean
        For Each row As UserDepartmentRow In UserRow.GetUserDepartmentRows()
            If IsApprover(row.DepartmentID) Then Return True
        Next
        Return False
    End Function

    Public Function IsApprover(ByVal DepartmentID As Integer) As Boolean
        If Not IsActiveNormalUser Then Return False
        Dim row As UserDepartmentRow = UserDepartment(DepartmentID)
        If row Is Nothing OrElse Not row.Approver() Then Return False
        If row.DepartmentRow Is Nothing OrElse row.DepartmentRow.Inactive Then Return False
        Return True
    End Function

    '''<summary>
    '''   Checks if the current user is the lock owner of 
    '''   the specified resolution.
    '''</summary>
    Public Overloads Function IsLockOwner(ByVal oResolution As ResolutionRow, _
                                          ByVal Permissions As ClerkInRoutingEditPermissions) As Boolean
        ' An unlocked resolution never has a lock owner, not even for a clerk. Anyone other than
        ' the locking user falls through to CanEdit with the given permissions.
        If oResolution.IsClerkLockedNull() Then Return False
        If oResolution.ClerkLockedUserID() = UserRow.UserID Then
            Return True
        End If
        Return CanEdit(oResolution, Permissions)
    End Function

    '''<summary>
    '''   Checks if the current user is the lock owner of 
    '''   the specified resolution.
    '''</summary>
    Public Overridable Overloads Function IsLockOwner(ByVal ds As DB_1_0, _
                                                      ByVal oResolution As DB_1_0.ResolutionRow) _
                                          As Boolean
        ' Unlike the other overload, this one takes its rule from the agency setting and looks up
        ' the locked meeting in ds instead of Cache.
        If oResolution.IsClerkLockedNull Then Return False
        If oResolution.ClerkLockedUserID = UserRow.UserID Then Return True
        Dim fromCurMeeting As Boolean = IsClerk(oResolution.MeetingGroupID)
        Dim oClerkLockedMeeting As MeetingRow = ds.Meeting.FindByMeetingID(oResolution.ClerkLockedMeetingID)
        Dim fromOtherMeeting As Boolean = IsClerk(oClerkLockedMeeting.DepartmentID)
        Dim fromClerkInRouting As Boolean = IsClerkInRouting(oResolution)
        Select Case Main.Master.AgencySettings.ResolutionsAllowClerksInRoutingToEdit
            Case ClerkInRoutingEditPermissions.CanAlwaysEdit
                Return (fromCurMeeting Or fromOtherMeeting Or fromClerkInRouting)
            Case ClerkInRoutingEditPermissions.CanEditIfNotLockedByOther
                Return (fromCurMeeting Or fromOtherMeeting)
            Case ClerkInRoutingEditPermissions.CanNotEdit
                Return fromCurMeeting
        End Select
        Return False
    End Function

    ''' <summary>
    ''' An ID that is not in the cache gives False.
    ''' </summary>
    Public Overridable Function IsClerkInRouting(ByVal ResolutionID As Integer) As Boolean
        Dim oRes As DB_1_0.ResolutionRow = Cache.Resolution.FindByResolutionID(ResolutionID)
        If oRes Is Nothing Then Return False
        Return IsClerkInRouting(oRes)
    End Function

    Public Function IsClerkInRouting(ByVal oResolution As ResolutionRow) As Boolean
        ' Only approval steps with WorkItemTypeID 20 and a department count. The user must be a
        ' clerk of that department.
        For Each oApproval As ResolutionApprovalRow In oResolution.GetResolutionApprovalRows
            If oApproval.WorkItemTypeID = WorkItemType.Meeting AndAlso Not oApproval.IsDepartmentIDNull Then
                If IsClerk(oApproval.DepartmentID) Then Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Determine if the current user can update the status on at least one resolution approval workstep
    ''' </summary>
    Public Function CanUpdateStatus(ByVal oRes As ResolutionRow, ByVal iAction As ResolutionApprovalStatus) As Boolean
        ' True exactly when some step of the resolution is updatable, with no user or department
        ' narrowing.
        Return (GetFirstUpdatableWorkStep(oRes, iAction) IsNot Nothing)
    End Function

    ''' <summary>
    ''' Determine if the current user can update the first updatable workstep at the current stage for the specified action
    ''' </summary>
    Public Function IsFirstUpdatableWorkStepCurrent(ByVal res As ResolutionRow, _
                                                    ByVal action As ResolutionApprovalStatus, _
                                                    Optional ByVal excludeSkippedSteps As Boolean = False) As Boolean
        If res Is Nothing Then Return False
        Dim oStep As ResolutionApprovalRow = GetFirstUpdatableWorkStep(res, action, 0, 0, excludeSkippedSteps)
        ' A step without a stage number cannot be matched to the current stage, so it gives False.
        If oStep Is Nothing OrElse oStep.IsStageNumNull Then Return False
        Dim ds As DB = CType(res.Table.DataSet, DB)
        Dim iCurrentStage As Short = ds.Util.GetResolutionCurrentStage(res)
        Return (oStep.StageNum = iCurrentStage)
    End Function

    ''' <summary>
    ''' Return the first approval workstep that can be updated with the given action.
    ''' </summary>
    ''' <returns>NULL if the user is not allowed the update the status of any workstep</returns>
    Public Function GetFirstUpdatableWorkStep(ByVal res As ResolutionRow, _
                                              ByVal action As ResolutionApprovalStatus, _
                                              Optional ByVal userid As Integer = 0, _
                                              Optional ByVal departmentid As Integer = 0, _
                                              Optional ByVal excludeSkippedApprovalStep As Boolean = False) As ResolutionApprovalRow
        ' Steps are scanned in StageNum order, so the lowest stage that qualifies wins. userid
        ' takes priority over departmentid, and 0 applies no filter. The current stage and the
        ' most recent non-pending step are worked out once here and passed into each
        ' CanUpdateStatus call.
        If res Is Nothing Then Return Nothing
        Dim ds As DB = CType(res.Table.DataSet, DB)
        Dim iCurrentStage As Short = ds.Util.GetResolutionCurrentStage(res)
        Dim oMostRecentNonPendingStep As ResolutionApprovalRow = CType( _
            Util.FindRow(ds.ResolutionApproval, _
                "ResolutionID=" & res.ResolutionID & " AND ResolutionApprovalStatusID <> " & ResolutionApprovalStatus.Pending, _
                "StageNum DESC, StatusUpdated DESC", _
                DataViewRowState.CurrentRows), _
            ResolutionApprovalRow)
        Dim sFilter As New System.Text.StringBuilder
        sFilter.AppendFormat("ResolutionID={0}", res.ResolutionID)
        If excludeSkippedApprovalStep Then
            sFilter.AppendFormat(" AND ResolutionApprovalStatusID <> {0}", 130)
        End If
        If userid > 0 Then
            sFilter.AppendFormat(" AND UserID={0}", userid)
        ElseIf departmentid > 0 Then
            sFilter.AppendFormat(" AND DepartmentID={0}", departmentid)
        End If
        For Each oStep As ResolutionApprovalRow In CType(res.Table.DataSet, DB).ResolutionApproval.Select(sFilter.ToString, "StageNum")
            If CanUpdateStatus(oStep, action, iCurrentStage, oMostRecentNonPendingStep) Then Return oStep
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Determines if the user can update the status of the approval workstep
    ''' </summary>
    ''' <param name="iCurrentStage">the stage number for which the user will be able to make the decision</param>
    ''' <param name="oMostRecentNonPendingStep">the most recent non-pending step for the status</param>
    ''' <returns>True if the user can update the status of the step; false otherwise</returns>
    Public Function CanUpdateStatus(ByVal oApproval As ResolutionApprovalRow, _
                                    ByVal iAction As ResolutionApprovalStatus, _
                                    Optional ByVal iCurrentStage As Short = -1, _
                                    Optional ByVal oMostRecentNonPendingStep As ResolutionApprovalRow = Nothing) _
                                As Boolean

        ' The order of the checks below matters: each early Return skips every rule after it.
        If oApproval.ResolutionRow Is Nothing Then Return False

        ' Asking for the status the step already has is always refused.
        If CInt(iAction) = oApproval.ResolutionApprovalStatusID Then
            Return False
        End If
        If oApproval.WorkItemTypeID = WorkItemType.eSignature Then
            Return False
        End If
        Dim ds As DB = CType(oApproval.Table.DataSet, DB)
        Dim res As ResolutionRow = oApproval.ResolutionRow
        ' These are the defaults used when the caller passes nothing: Nothing for the step and -1
        ' for the stage.
        If oMostRecentNonPendingStep Is Nothing Then
            oMostRecentNonPendingStep = CType( _
                Util.FindRow(ds.ResolutionApproval, _
                             "ResolutionID=" & res.ResolutionID & " AND ResolutionApprovalStatusID <> " & ResolutionApprovalStatus.Pending, _
                             "StageNum DESC, StatusUpdated DESC", _
                             DataViewRowState.CurrentRows), _
                ResolutionApprovalRow)
        End If
        If iCurrentStage < 0 Then iCurrentStage = ds.Util.GetResolutionCurrentStage(res)
        ' Also counts as the routing clerk when the step resolves to the current user.
        Dim isRoutingClerk As Boolean = IsClerkInRouting(res) OrElse (ds.Util.GetResolutionApprovalUserID(oApproval) = Main.Master.CurrentUser.UserID)
        Dim userCanApprove As Boolean = Main.Master.CurrentUserCanApprove(oApproval)
        ' This is always False when WorkflowEnforceOrder is off, so the return-to-Pending rule
        ' below only applies under enforced order.
        Dim isMostRecentNonPendingStep As Boolean = _
            Main.Master.AgencySettings.WorkflowEnforceOrder AndAlso _
            ((oMostRecentNonPendingStep IsNot Nothing) AndAlso (oMostRecentNonPendingStep.ResolutionApprovalID = oApproval.ResolutionApprovalID))
        ' An approver completing a non-routing step in status 130 is decided here, before the
        ' stage rules below. A super-locked resolution blocks it. Otherwise it is allowed unless
        ' order is enforced and the step is in a later stage.
        If userCanApprove AndAlso oApproval.WorkItemTypeID <> WorkItemType.Meeting _
            AndAlso iAction = ResolutionApprovalStatus.Completed AndAlso _
            oApproval.ResolutionApprovalStatusID = ResolutionApprovalStatus.Skipped Then

            If res.SuperLocked Then
                Return False
            Else
                Return Not Main.Master.AgencySettings.WorkflowEnforceOrder Or (oApproval.StageNum <= iCurrentStage)
            End If
        End If

        ' Only the most recent non-pending step can be set back to Pending, and only from a status
        ' above 10.
        If (isRoutingClerk OrElse userCanApprove) AndAlso (isMostRecentNonPendingStep AndAlso iAction = ResolutionApprovalStatus.Pending AndAlso oApproval.ResolutionApprovalStatusID > ResolutionApprovalStatus.Pending) Then
            Return True
        End If

        ' Skipping needs the routing clerk or approver role and runs before the stage rules, so it
        ' is allowed at any stage for any status below 120.
        If (isRoutingClerk OrElse userCanApprove) AndAlso iAction = ResolutionApprovalStatus.Skipped AndAlso oApproval.ResolutionApprovalStatusID < ResolutionApprovalStatus.Completed Then
            Return True
        End If

        ' Under enforced order, only steps in the current stage get past this point.
        If Main.Master.AgencySettings.WorkflowEnforceOrder AndAlso oApproval.StageNum <> iCurrentStage Then
            Return False
        End If

        If res IsNot Nothing AndAlso _
            Main.Master.AgencySettings.WorkflowEnforceOrder AndAlso (res.ResolutionStatusID = 10) Then

            Return False
        End If

        ' Steps in earlier stages are closed even when order is not enforced.
        If oApproval.StageNum < iCurrentStage Then Return False
        ' The last rule: only status 110 or 10, and only for a user who can approve the step.
        If oApproval.ResolutionApprovalStatusID = ResolutionApprovalStatus.Rejected Or _
            oApproval.ResolutionApprovalStatusID = ResolutionApprovalStatus.Pending Then

            Return userCanApprove
        End If
        Return False
    End Function

    ''' <summary>
    ''' Determine if the current user can be the given user.
    ''' </summary>
    ''' <param name="UserID">the id of the user we are checking</param>
    ''' <returns>True if the current user is the given user or set as a delegate for the given user.</returns>
    Public Function CanBe(ByVal UserID As Integer) As Boolean
        ' True for the user themselves, or when a UserDelegate row names the current user as
        ' delegate for UserID.
        If UserRow.UserID = UserID Then Return True
        If Cache.UserDelegate.FindByUserIDDelegateUserID(UserID, UserRow.UserID) IsNot Nothing Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Determine if the current user could have voted on the resolution at one time or another.
    ''' </summary>
    Public Function CanApprove(ByVal oResolution As ResolutionRow) As Boolean
        Dim oApproval As ResolutionApprovalRow
        ' Every step is checked whatever its stage or status, which is why this means "could have
        ' voted at one time".
        For Each oApproval In oResolution.GetResolutionApprovalRows
            If CanApprove(oApproval) Then Return True
        Next
        Return False
    End Function

    Public Function CanApprove(ByVal oApproval As ResolutionApprovalRow) As Boolean
        ' When a step names a user, its department is ignored: only that user or their delegates
        ' may approve.
        If oApproval.WorkItemTypeID = WorkItemType.Meeting Then Return False
        If Not oApproval.IsUserIDNull Then
            If Not CanBe(oApproval.UserID) Then Return False
            Return True
        ElseIf Not oApproval.IsDepartmentIDNull AndAlso IsApprover(oApproval.DepartmentID) Then
            Return True
        End If
        Return False
    End Function

    Public Function CanApprove(ByVal oReview As AttachmentReviewRow) As Boolean
        ' Same rule as for approval steps, but there is no work item type check.
        If Not oReview.IsUserIDNull Then
            If Not CanBe(oReview.UserID) Then Return False
            Return True
        ElseIf Not oReview.IsDepartmentIDNull AndAlso IsApprover(oReview.DepartmentID) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Determine if the current user can submit forms.
    ''' </summary>
    ''' <returns>True if the user can submit forms.</returns>
    Public Function CanSubmitCommunications() As Boolean
        ' Checked before the role tests, because UserRow throws when there is no connected user.
        If Main.Master.ConnectedUserID <= 0 Then Return False

        Dim userIsClerk As Boolean = IsClerk()
        Dim userIsPreparer As Boolean = IsPreparer()

        If Main.Master.AgencySettings.CommunicationsEnabledOnlyForClerks Then
            Return userIsClerk
        Else
            Return (userIsClerk Or userIsPreparer)
        End If

    End Function

    ''' <summary>
    ''' user has permission to perform the specified operation for the specified meetinggroup
    ''' </summary>
    ''' <param name="Permissions">one of the values in ClerkPermissions; note: ClerkPermissions.All is interpreted as requireing all bits to be set.</param>
    ''' <param name="MeetingGroupID">meetinggroupid to check against</param>
    ''' <returns>True if the user is a clerk for the specified meetinggroup</returns>
    ''' <remarks>general purpose implementation</remarks>
    Public Function HasClerkPermissions(ByVal Permissions As ClerkPermissions, _
                                        ByVal MeetingGroupID As Integer) As Boolean

        Return DBUtil.IsUserClerkFor(UserRow, Permissions, MeetingGroupID)

    End Function

    ''' <summary>
    ''' user has permission to perform the specified operation for any committee (or is an
    ''' administrator)
    ''' </summary>
    ''' <param name="Permissions">one of the values in ClerkPermissions; note: ClerkPermissions.All is interpreted as requireing all bits to be set.</param>
    ''' <returns>True if the user is a clerk for the at least one of the MeetingGroups</returns>
    ''' <remarks>general purpose implementation</remarks>
    Public Function HasClerkPermissionsForAny(ByVal Permissions As ClerkPermissions) As Boolean

        'administrators are always clerks for all departments
        If DBUtil.IsUserClerkFor(UserRow, Permissions, 0) Then Return True

        'clerk for at least one committee?
        Dim rows() As DataRow = Cache.UserDepartment.Select("UserID=" & UserID)
        ' Every membership row is passed in, including inactive departments; IsUserClerkFor
        ' decides each one.
        For Each department As UserDepartmentRow In rows
            If DBUtil.IsUserClerkFor(UserRow, Permissions, department.DepartmentID) Then Return True
        Next

        Return False
    End Function

    '''<summary>
    '''   Checks if the current user can edit the specified resolution.
    '''</summary>
    Public Overloads Function CanEdit(ByVal oResolution As ResolutionRow, _
            ByVal Permissions As ClerkInRoutingEditPermissions) As Boolean
        'can edit if clerk in owning group
        Dim fromCurMeeting As Boolean = IsClerk(oResolution.MeetingGroupID)
        'can edit if clerk in non-owning group when resolution locked by someone else
        Dim fromOtherMeeting As Boolean = Not oResolution.IsClerkLockedNull AndAlso _
            Not IsClerk(Cache.Meeting.FindByMeetingID(oResolution.ClerkLockedMeetingID).DepartmentID)
        ' fromOtherMeeting is True when the locking meeting's department is one where the user is
        ' not a clerk. This variable is its opposite, and only CanAlwaysEdit uses it. Both assume
        ' that, when a lock is set, the meeting named by ClerkLockedMeetingID is in Cache.
        Dim fromOtherMeetingLockedByCurrentUser As Boolean = Not oResolution.IsClerkLockedNull AndAlso _
            IsClerk(Cache.Meeting.FindByMeetingID(oResolution.ClerkLockedMeetingID).DepartmentID)
        'can edit if in routing and permission is set
        Dim fromClerkInRouting As Boolean = IsClerkInRouting(oResolution)
        ' Under CanEditIfNotLockedByOther, a lock from a department the user does not clerk for
        ' blocks the routing path but not fromCurMeeting.
        Select Case Permissions
            Case ClerkInRoutingEditPermissions.CanAlwaysEdit
                Return (fromCurMeeting Or fromOtherMeetingLockedByCurrentUser Or fromClerkInRouting)
            Case ClerkInRoutingEditPermissions.CanEditIfNotLockedByOther
                Return (fromCurMeeting OrElse _
                        (fromClerkInRouting AndAlso Not fromOtherMeeting))
            Case ClerkInRoutingEditPermissions.CanNotEdit
                Return fromCurMeeting
        End Select
        Return False
    End Function


    ''' <summary>
    ''' user has permission to media (audio/video) for the specified department
    ''' </summary>
    ''' <returns>True if the user has media permissions for the specified department, or is an administrator</returns>
    ''' <remarks>Client Media Manager
    '''      - if user is type external (i.e., public media), returns True
    '''      - if user is type Board Member, returns False
    '''      - if user is type internal:
    '''           - if specifies no committee (-1), returns True if the user is a media manager
    '''               or a clerk for at least one committee.
    '''           - if specifies any committee (0), returns True if the user is a media manager
    '''               or a clerk for the administrator committee
    '''           - if specifies a given committee ( >0 ), returns True if the user is a media manager
    '''               or a clerk for that committee.
    ''' </remarks>
    Public Function CanEditMedia(Optional ByVal departmentID As Integer = -1) As Boolean

        If UserRow.UserTypeID = 40 Then Return True
        ' Other user types are refused even when their row is flagged MediaManager.
        If UserRow.UserTypeID <> 10 Then Return False
        If departmentID = -1 Then
            Return UserRow.MediaManager OrElse HasClerkPermissionsForAny(ClerkPermissions.Minutes)
        Else
            Return UserRow.MediaManager OrElse HasClerkPermissions(ClerkPermissions.Minutes, departmentID)
        End If

    End Function

End Class
