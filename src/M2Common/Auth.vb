Option Compare Text

''' <summary>
''' Represents an audio position estimate for an associated transcript line.
''' </summary>
Public Class MediaPositionEstimate
	''' <summary>
	''' Nothing means no estimate was found. It is not zero.
	''' </summary>
	Private miPositionEstimate As Decimal?
	Private miClosestTranscriptTypeID As TranscriptLineType

	''' <summary>
	''' The position estimate in milleseconds. If no estimate is found, nothing is returned.
	''' </summary>
	Public ReadOnly Property PositionEstimate() As Decimal?
		Get
			Return miPositionEstimate
		End Get
	End Property

	''' <summary>
	''' An incomplete line has the requested transcript line type but is missing a blue line.
	''' If an incomplete line cannot be found, the closest line of a different transcript type is returned.
	''' If no transcript line of any type is found before the blue line, nothing is returned.
	''' </summary>
	Public ReadOnly Property ClosestTranscriptLineType() As TranscriptLineType
		Get
			Return miClosestTranscriptTypeID
		End Get
	End Property

	''' <summary>
	''' Constructs a new media position estimate.
	''' </summary>
	''' <param name="iEstimate">The position estimate in milleseconds.</param>
	''' <param name="iType">The type of the transcript line that generated the estimate.</param>
	Public Sub New(ByVal iEstimate As Decimal?, ByVal iType As TranscriptLineType)
		miPositionEstimate = iEstimate
		miClosestTranscriptTypeID = iType
	End Sub
End Class

''' <summary>
''' Enhanced transcript line row.
''' </summary>
Public Class TranscriptLineEx : Inherits EnhancedDataSet
	Public Sub New(ByVal oPool As DataPool, ByVal oRow As LiteModel.TranscriptLineRow)
		MyBase.New(oRow, oPool)
	End Sub

	Private mPrimaryRow As LiteModel.TranscriptLineRow = Nothing
	Public ReadOnly Property TranscriptLineRow() As M2Common.LiteModel.TranscriptLineRow
		Get
			' The typed row is fetched from PrimaryRow on first read and reused afterwards.
			If mPrimaryRow Is Nothing Then mPrimaryRow = PrimaryRow
			Return mPrimaryRow
		End Get
	End Property

	Public ReadOnly Property RealTime() As Date
		Get
			' A null Time is replaced with a fixed placeholder one day after Date.MinValue, so
			' this property never returns Nothing.
			Return If(TranscriptLineRow.Time, #1/2/0001#)
		End Get
	End Property

	''' <summary>
	''' True reads OriginalMediaPosition and False reads MediaPosition. Either one can be Nothing.
	''' </summary>
	Public Function GetMediaPosition(ByVal fGetOriginal As Boolean) As Decimal?
		If fGetOriginal Then
			Return TranscriptLineRow.OriginalMediaPosition
		Else
			Return TranscriptLineRow.MediaPosition
		End If
	End Function

End Class

''' <summary>
''' Minute Traq database user record
''' </summary>
Public Class MinuteTraqUser : Inherits EnhancedDataSet
	''' <summary>
	''' Determines if the user is active.
	''' </summary>
	Public ReadOnly Property IsActiveNormalUser() As Boolean
		Get
			' Expired and HasSecurityLock are not checked here. An expired or locked-out user can
			' still count as active.
			Return (Not UserAccountRow.Disabled) AndAlso _
								(Not UserAccountRow.Inactive) AndAlso (Me.UserType = UserType.NormalUser)
		End Get
	End Property

	''' <summary>
	''' Determine if the user is the anonymous user.
	''' </summary>
	Public ReadOnly Property IsAnonymous() As Boolean
		Get
			' Under Option Compare Text the user name check ignores case, so "anonymous" also
			' matches.
			Return (ID = 0) OrElse (UserAccountRow.UserName = "Anonymous")
		End Get
	End Property

	Public ReadOnly Property HasSecurityLock() As Boolean
		Get
			' Any SecurityLockOutID value, including zero, counts as a lock. Only a null value
			' means unlocked.
			Return UserAccountRow.SecurityLockOutID.HasValue
		End Get
	End Property

	''' <summary>
	''' Gets the password hash, which is normally stored in a column in the user.
	''' </summary>
	Public ReadOnly Property PasswordHash() As String
		Get
			Return UserAccountRow.Password
		End Get
	End Property

	''' <summary>
	''' Determines if the user is allowed to access the EmployeeTraq Clerk application.
	''' </summary>
	Public ReadOnly Property IsClerk() As Boolean
		Get
			' Only a positive ClerkPermissions value grants clerk access. Zero and negative values
			' deny it.
			Return UserAccountRow.ClerkPermissions > 0
		End Get
	End Property

	Public ReadOnly Property ID() As Object
		Get
			Return UserAccountRow.UserID
		End Get
	End Property

	Public ReadOnly Property UserType() As M2Common.UserType
		Get
			Return UserAccountRow.UserTypeID
		End Get
	End Property

	Public ReadOnly Property Expired() As Boolean
		Get
			' A null Expires means the account never expires. The comparison is strict against
			' local time, so an expiry equal to now is not yet expired.
			Dim bExpired As Boolean? = If(UserAccountRow.Expires Is Nothing, False, UserAccountRow.Expires < Date.Now)
			Return bExpired
		End Get
	End Property

	Public Function IsMember(ByVal oDepartment As M2Common.Department) As Boolean
		Return True
	End Function

	Private Function GetUserDepartmentRow(ByVal iDept As Integer) As LiteModel.UserDepartmentRow
		Return Data.GetRow(Of LiteModel.UserDepartmentRow)(Function(ud) ud.UserID = ID AndAlso ud.DepartmentID = iDept)
	End Function

	''' <summary>
	''' The title is resolved in a fixed order: meeting, then department, then account, then
	''' NotFoundText.
	''' </summary>
	Public Function GetTitle(Optional ByVal DepartmentID As Integer = 0, Optional ByVal MeetingID As Integer = 0, Optional ByVal NotFoundText As String = Nothing) As String
		Dim sTitle As String = Nothing
		' Any positive MeetingID returns an empty string. That ends the fallback chain, so
		' DepartmentID and NotFoundText are ignored.
		If MeetingID > 0 Then
			sTitle = ""
		End If
		If sTitle Is Nothing AndAlso DepartmentID > 0 Then
			Dim oRow As LiteModel.UserDepartmentRow = GetUserDepartmentRow(DepartmentID)
			' A missing or blank department title falls through to the account title.
			If oRow IsNot Nothing AndAlso Not Util.Empty(oRow.Title) Then
				sTitle = oRow.Title
			End If
		End If
		' Only Nothing falls through here. An empty account title is returned as is, not replaced
		' by NotFoundText.
		If sTitle Is Nothing Then
			sTitle = UserAccountRow.Title
		End If
		' For example, DepartmentID 3 with no matching row, a null account title and NotFoundText
		' "N/A" returns "N/A".
		If sTitle Is Nothing Then
			sTitle = NotFoundText
		End If
		Return sTitle
	End Function

	Public Shared Function Load(ByVal oRows As IEnumerable(Of LiteModel.UserAccountRow), ByVal oData As DataPool) As IEnumerable(Of MinuteTraqUser)
		' ToArray builds the wrappers once, so enumerating the result again yields the same
		' objects.
		Return (From r In oRows Select New MinuteTraqUser(r, oData)).ToArray()
	End Function
	Public Sub New()
	End Sub
	Public Sub New(ByVal oRow As LiteModel.UserAccountRow, ByVal oPool As DataPool)
		MyBase.New(oRow, oPool)
	End Sub
	Private ReadOnly Property UserAccountRow() As LiteModel.UserAccountRow
		Get
			Return Me.PrimaryRow
		End Get
	End Property

	Public ReadOnly Property UserID() As Integer
		Get
			Return Me.UserAccountRow.UserID
		End Get
	End Property
	Public ReadOnly Property Salutation() As String
		Get
			Return Me.UserAccountRow.Salutation
		End Get
	End Property
	Public ReadOnly Property FirstName() As String
		Get
			Return Me.UserAccountRow.FirstName
		End Get
	End Property
	Public ReadOnly Property MiddleName() As String
		Get
			Return Me.UserAccountRow.MiddleName
		End Get
	End Property
	Public ReadOnly Property LastName() As String
		Get
			Return Me.UserAccountRow.LastName
		End Get
	End Property
	Public ReadOnly Property Title() As String
		Get
			Return Me.UserAccountRow.Title
		End Get
	End Property
	Public ReadOnly Property Email() As String
		Get
			Return Me.UserAccountRow.Email
		End Get
	End Property
	Public ReadOnly Property Phone() As String
		Get
			Return Me.UserAccountRow.Phone
		End Get
	End Property
	Public ReadOnly Property Fax() As String
		Get
			Return Me.UserAccountRow.Fax
		End Get
	End Property
	Public ReadOnly Property PortraitCFID() As Integer?
		Get
			Return Me.UserAccountRow.PortraitCFID
		End Get
	End Property
	Public ReadOnly Property NoApprovals() As Boolean
		Get
			Return Me.UserAccountRow.NoApprovals
		End Get
	End Property
	Public ReadOnly Property NoEmailDashboard() As Boolean
		Get
			Return Me.UserAccountRow.NoEmailDashboard
		End Get
	End Property
	Public ReadOnly Property Sponsor() As Boolean
		Get
			Return Me.UserAccountRow.Sponsor
		End Get
	End Property
	Public ReadOnly Property Admin() As Boolean
		Get
			Return Me.UserAccountRow.Admin
		End Get
	End Property
	Public ReadOnly Property Manager() As Boolean
		Get
			Return Me.UserAccountRow.Manager
		End Get
	End Property
	Public ReadOnly Property MediaManager() As Boolean
		Get
			Return Me.UserAccountRow.MediaManager
		End Get
	End Property
	Public ReadOnly Property Disabled() As Boolean
		Get
			Return Me.UserAccountRow.Disabled
		End Get
	End Property
	''' <summary>
	''' The setter writes straight to the underlying row.
	''' </summary>
	Public Property FailedLogins() As Integer
		Get
			Return Me.UserAccountRow.FailedLogins
		End Get
		Set(ByVal value As Integer)
			Me.UserAccountRow.FailedLogins = value
		End Set
	End Property
	Public ReadOnly Property Updated() As Date
		Get
			Return Me.UserAccountRow.Updated
		End Get
	End Property
	Public ReadOnly Property Inactive() As Boolean
		Get
			Return Me.UserAccountRow.Inactive
		End Get
	End Property
End Class
