''' <summary>
''' Selects the resolution rows shown under one approver filter and gives the filter a text ID and a
''' display name. The constructors set the filter type, the data cache and whether skipped items
''' count, and they tie an ApprovalFor filter to either a user or a department. FilteredItems turns
''' the filter type into a Select condition through the private GetFilter helpers, narrows the rows
''' by the current user from Main.Master, and caches the result. Name reads FilteredItems for
''' ApprovalFor filters, so building the name also runs the query.
''' </summary>
Public Class ApproverFilter
    Implements IHasTextIDAndName

    Private moCache As DB
    ''' <summary>
    ''' When both User and Department are set, User takes precedence in ID, Name and FilteredItems.
    ''' </summary>
    Public User As DB_1_0.UserAccountRow
    Public Department As DB_1_0.DepartmentRow
    Public FilterType As ApproverFilterType
    Public IncludeSkippedItems As Boolean

#Region " ID and Name "
    Public ReadOnly Property ID As String Implements IHasTextIDAndName.ID
        Get
            ' Example: UserID 42 gives "U42" and DepartmentID 7 gives "D7"; with neither set, the
            ' ID is the enum member name, such as "MyPendingItems".
            If User IsNot Nothing Then
                Return "U" & User.UserID.ToString
            ElseIf Department IsNot Nothing Then
                Return "D" & Department.DepartmentID.ToString
            Else
                Return FilterType.ToString
            End If
        End Get
    End Property

    Public ReadOnly Property Name As String Implements IHasTextIDAndName.Name
        Get
            Select Case FilterType
                Case ApproverFilterType.MyPendingItems
                    Return "My Pending Items"
                Case ApproverFilterType.WaitingForMyApproval
                    Return "Waiting for My Approval"
                Case ApproverFilterType.MySkippedSteps
                    Return "My Skipped Steps"
                Case ApproverFilterType.ApprovalFor
                    If User IsNot Nothing Then
                        ' Reading FilteredItems here runs and caches the query, and the row count
                        ' is appended, e.g. "Approval For Finance (3)".
                        Return "Approval For " & User.GetFullName("Unknown") & " (" & FilteredItems.Length & ")"
                    ElseIf Department IsNot Nothing Then
                        Return "Approval For " & Department.DepartmentName & " (" & FilteredItems.Length & ")"
                    End If
            End Select
            ' Reached for an unhandled filter type, or for ApprovalFor when neither User nor
            ' Department is set.
            Throw New Exception("Invalid Filter Type")
        End Get
    End Property

#End Region

#Region " FilterItems "

    Private moItems() As DB_1_0.ResolutionRow

    Public ReadOnly Property FilteredItems As DB_1_0.ResolutionRow()
        Get
            ' Computed once; changing FilterType, User, Department or IncludeSkippedItems
            ' afterwards leaves the cached rows unchanged.
            If moItems IsNot Nothing Then Return moItems
            Dim sWhere As String = ""
            Select Case FilterType
                Case ApproverFilterType.MyPendingItems
                    ' Pending items start with no condition; the department-membership check below
                    ' does the narrowing.
                    sWhere = ""
                Case ApproverFilterType.WaitingForMyApproval
                    sWhere = GetFilterAllApprovals()
                Case ApproverFilterType.MySkippedSteps
                    sWhere = GetFilterSkipped()
                Case ApproverFilterType.ApprovalFor
                    If User IsNot Nothing Then
                        sWhere = GetFilterUserApprovals(User.UserID)
                    ElseIf Department IsNot Nothing Then
                        sWhere = GetFilterDepartmentApproval(Department.DepartmentID)
                    End If
            End Select

            ' The condition runs against the Resolution table of the cache that was given to the
            ' constructor or taken from the row's DS.
            moItems = moCache.Resolution.Select(sWhere)

            If FilterType = ApproverFilterType.MyPendingItems Then
                ' Keeps a resolution only if the current user has a UserDepartment row for its
                ' department. This runs one Select per resolution and keeps the original order.
                moItems = moItems.Where(Function(oRow As DB_1_0.ResolutionRow) moCache.UserDepartment.Select("UserID=" & Main.Master.CurrentUser.UserID & " and DepartmentID=" & oRow.DepartmentID).Length > 0).ToArray
            Else
                ' Every other filter keeps only rows the current user may move to Completed,
                ' sorted by ResolutionID.
                moItems = (From oRes As DB_1_0.ResolutionRow In moItems Where Main.Master.CurrentUser.CanUpdateStatus(oRes, ResolutionApprovalStatus.Completed) Order By oRes.ResolutionID).ToArray
            End If

            Return moItems
        End Get
    End Property
    Private Function GetFilterAllApprovals() As String
        ' Status IDs 10 and 110, plus 130 when IncludeSkippedItems is set; the user and department
        ' helpers use the same list.
        Return Util.SQLIn("ResolutionID", moCache.ResolutionApproval, "ResolutionApprovalStatusID in (" & 10 & "," & 110 & IIf(IncludeSkippedItems, "," & 130, "") & ")")
    End Function
    Private Function GetFilterUserApprovals(ByVal iUserID As Long) As String
        Return Util.SQLIn("ResolutionID", moCache.ResolutionApproval, "ResolutionApprovalStatusID in (" & 10 & "," & 110 & IIf(IncludeSkippedItems, "," & 130, "") & ") And UserID = " & iUserID)
    End Function
    Private Function GetFilterSkipped() As String
        ' Matches Skipped approvals assigned to the current user or to any of the current user's
        ' departments; IncludeSkippedItems plays no part here.
        Return Util.SQLIn("ResolutionID", moCache.ResolutionApproval, "(" &
                          "UserID=" & Main.Master.CurrentUser.UserID &
                          " OR DepartmentID in (" & Main.Master.CurrentUserDepartmentsCSV & "))" &
                          " AND ResolutionApprovalStatusID=" & ResolutionApprovalStatus.Skipped)
    End Function
    Private Function GetFilterDepartmentApproval(ByVal iDepartmentID As Long) As String
        Return Util.SQLIn("ResolutionID", moCache.ResolutionApproval, "ResolutionApprovalStatusID in (" & 10 & "," & 110 & IIf(IncludeSkippedItems, "," & 130, "") & ") AND DepartmentID=" & iDepartmentID)
    End Function

#End Region

    ''' <summary>
    ''' Used for filter types other than ApprovalFor; User and Department stay Nothing, so ID falls
    ''' back to the type name.
    ''' </summary>
    Public Sub New(iType As ApproverFilterType, oCache As DB, ByVal fIncludeSkippedItems As Boolean)
        FilterType = iType
        moCache = oCache
        IncludeSkippedItems = fIncludeSkippedItems
    End Sub

    Public Sub New(ByVal oUser As DB_1_0.UserAccountRow, ByVal fIncludeSkippedItems As Boolean)
        User = oUser
        ' The cache is the row's own DS, so filtering runs on the data set that holds this user.
        moCache = oUser.DS
        FilterType = ApproverFilterType.ApprovalFor
        IncludeSkippedItems = fIncludeSkippedItems
    End Sub
    Public Sub New(ByVal oDept As DB_1_0.DepartmentRow, ByVal fIncludeSkippedItems As Boolean)
        Department = oDept
        moCache = oDept.DS
        FilterType = ApproverFilterType.ApprovalFor
        IncludeSkippedItems = fIncludeSkippedItems
    End Sub

End Class
