Option Compare Text

Imports M2Common
Namespace Global.M2Common
#Region " MasterData "

	''' <summary>
	''' Handles Server Initialization of the MeetingGroupID Property
	''' during initialization of the ClientMasterData object. All other properties
	''' are handled by the ClientMasterData class. This class is overridden by the 
	''' Client Main class and API Main class which initialize the several properties 
	''' related to File Paths.
	''' </summary>
	''' <remarks>Use the public Shared Master property to access this
	'''  class. This class is capable of being a singlton.</remarks>
Public MustInherit Class MasterData

		Private moErrorHandler As ErrorHandler

		''' <summary>
		''' Store a pointer to the Cache method.
		''' </summary>
		''' <remarks>This allows MasterData to provide a Cache() method
		''' for internal code, but the default ASPX program cache instance
		''' can be used.</remarks>
		Private mfnGetCache As Func(Of DB)

		Public MustOverride ReadOnly Property CurrentUser As CurrentUser

		''' <summary>
		''' Provides context-based settings and security for the 
		''' user who logged into the client.
		''' </summary>
		Public MustOverride ReadOnly Property AgencySettings As AgencySettingsHelperBase

		''' <summary>
		''' This is the client's current Meeting Group. This property
		''' is set by controls. All data management programs should
		''' implement this in the pages OnInit method.
		''' </summary>
		Public MustOverride Property CurrentMeetingGroupID() As Integer

		''' <summary>
		''' Base Class In Charge of Tracking the current connected Agency.
		''' Moved from ClientMasterData() into Base Class due to it being a 
		''' helpt variable and needed for troubleshooting via a watch window.
		''' </summary>
		Public MustOverride ReadOnly Property CurrentAgency As DB_1_0.AgencyRow

		''' <summary>
		''' Get the Web URL for the Current Agency
		''' </summary>
		''' <returns>A string containing the normalized WebURL of the current agency.</returns>
		Public MustOverride ReadOnly Property WebURL As String

		''' <summary>
		''' Name of the client application.
		''' </summary>
		Public MustOverride ReadOnly Property ClientName As String

		''' <summary>
		''' Version of the client application.
		''' </summary>
		Public MustOverride ReadOnly Property ClientVersion As Version

#Region " GetLocalPath "

		''' <summary>
		''' Provides necessary filepath. This method should generally be used for organizing code only.
		''' A wrapper like LocalPath(Meeting) to CacheMgr.GetLocalPath(DataFileType.Meeting, .ID)
		''' </summary>
		Public MustOverride Function GetLocalPath(ByVal iDataFileType As DataFileType, ByVal ID As Long, Optional ByVal FileFormat As String = Nothing) As String

#End Region

		Public ReadOnly Property ErrorHandler() As ErrorHandler
			Get
				' The handler is created on first read and the same instance is returned
				' afterwards.
				If moErrorHandler Is Nothing Then
					moErrorHandler = New ErrorHandler()
				End If
				Return moErrorHandler
			End Get
		End Property

		''' <summary>
		''' This value determines whether or not a client should convert the time returned from the server.
		''' The value is false by default but some client masters override it (basically, the form always behaves in this way but the Print Queue package does not)
		''' </summary>
		Public MustOverride ReadOnly Property MustAdjustTimes As Boolean

		''' <summary>
		''' On Dispose, remove record from LogicMon or other any other central database.
		''' </summary>
		''' <remarks>This method can be implemented for clients that make regular calls
		''' to the API servers, especially any large or mobile clients.</remarks>
		Public MustOverride Sub OnDisposed()

		''' <summary>
		''' Client's current user object. Generic format allows for clients
		''' to store current user's profile.
		''' </summary>
		''' <remarks>Implement this using a new UserAccount object.</remarks>
		Public ReadOnly Property CurrentUserAccount As DB_1_0.UserAccountRow
			Get
				' This throws NullReferenceException when CurrentUser is Nothing. The same holds
				' for every permission wrapper below.
				Return CurrentUser.UserRow
			End Get
		End Property

#Region " Cache execution and parent object "

		''' <summary>
		''' Easy access to main data cache.
		''' </summary>
		Public Sub New(fnGetCache As Func(Of DB))
			' The delegate is kept, not its result, so each Cache() call may return a different DB
			' instance. A Nothing delegate fails only when Cache() is first called.
			mfnGetCache = fnGetCache
		End Sub

		''' <summary>
		''' Easy access to main data cache.
		''' </summary>
		Public Function Cache() As DB
			Return mfnGetCache.Invoke()
		End Function

#End Region

		''' <summary>
		''' Members of this class reach this object only through moConnectionInfo, so an override of
		''' that property replaces it for Disconnect, SetConnectionInfo and ConnectionInfo alike.
		''' </summary>
		Private moConnectionInfoX As New LM.Auth.Models.ConnectionInfo

		''' <summary>
		''' Properties we use to connect to a Main or API web server. This is an encapsulation
		''' of the session properties we use to store client information to connect to our web server.
		''' This is sort of a sloppy way to handle this, but this is what we did first.
		''' </summary>
		Protected Overridable ReadOnly Property moConnectionInfo As LM.Auth.Models.ConnectionInfo
			Get
				Return moConnectionInfoX
			End Get
		End Property

		''' <summary>
		''' Allocate space for a password.
		''' </summary>
		Public Property LocalPassword As String


		''' <summary>
		''' Directs all calls to store a new connected UserID automatically
		''' to ConnectionInfo.ConnectUserID.
		''' </summary>
		Public ReadOnly Property ConnectedUserID As Long
			Get
				Return moConnectionInfo.ConnectUserID
			End Get
		End Property

		''' <summary>
		''' Controls interations with the internal moConnectionInfo Object. The 
		''' ConnectionInfo object acts as a contract to allow clients access to the
		''' ConnectUserID property.
		''' </summary>
		Public ReadOnly Property ConnectionInfo As LM.Auth.Models.ConnectionInfo
			Get
				Return moConnectionInfo
			End Get
		End Property

		''' <summary>
		''' Call this function to disconnect from the web server or reset a sitting connection.
		''' </summary>
		Public Sub Disconnect()
			moConnectionInfo.ConnectUserID = 0
			moConnectionInfo.ConnectionID = 0
			' The 8-argument overload also clears SourceAddress and Secure. Passing Nothing for
			' UserType sets it to the enum's zero value. LocalPassword is left as it was.
			SetConnectionInfo(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, 0, False)

		End Sub

		''' <summary>
		''' Call this function to set the connection information. This is an alias for the property
		''' in the AppConnectionInfo object.
		''' </summary>
		Public Sub SetConnectionInfo(Server As String, Agency As String, UserType As LM.Auth.Models.UserType, UserLogin As String, Password As String, Timeout As Integer)

			' This overload leaves SourceAddress, Secure, ConnectUserID and ConnectionID at their
			' previous values.
			moConnectionInfo.ConnectServer = Server
			moConnectionInfo.ConnectAgency = Agency
			moConnectionInfo.ConnectUserType = UserType
			moConnectionInfo.ConnectUserLogin = UserLogin
			moConnectionInfo.ConnectPassword = Password
			moConnectionInfo.Timeout = Timeout

		End Sub

		''' <summary>
		''' Call this function to set the connection information. This is an alias for the property
		''' in the AppConnectionInfo object.
		''' </summary>
		Public Sub SetConnectionInfo(Server As String, Agency As String, UserType As LM.Auth.Models.UserType, UserLogin As String, Password As String, SourceAddress As String, Timeout As Integer, Secure As Boolean)

			moConnectionInfo.ConnectServer = Server
			moConnectionInfo.ConnectAgency = Agency
			moConnectionInfo.ConnectUserType = UserType
			moConnectionInfo.ConnectUserLogin = UserLogin
			moConnectionInfo.ConnectPassword = Password
			moConnectionInfo.SourceAddress = SourceAddress
			moConnectionInfo.Timeout = Timeout
			moConnectionInfo.Secure = Secure

		End Sub

#Region " Permission & Security Wrappers "

		''' <summary>
		''' The current user's security group.
		''' </summary>
		Public ReadOnly Property CurrentUserCSV As String
			Get
				Return CurrentUser.UserCSV
			End Get
		End Property

		''' <summary>
		''' Get a comma-seperated list of department IDs that the user can edit.
		''' </summary>
		Public ReadOnly Property CurrentUserDepartmentsCSV As String
			Get
				Return CurrentUser.UserDepartmentsCSV
			End Get
		End Property

		''' <summary>
		''' Get a comma-seperated list of departments that the user can do det mgmt.
		''' </summary>
		Public ReadOnly Property CurrentUserClerkDepartmentsCSV As String
			Get
				Return CurrentUser.ClerkDepartmentsCSV
			End Get
		End Property

		''' <summary>
		''' Get a comma-seperated list of departments that the user can approve.
		''' </summary>
		Public ReadOnly Property CurrentUserApprovingDepartmentsCSV As String
			Get
				Return CurrentUser.ApprovingDepartmentsCSV
			End Get
		End Property

		''' <summary>
		''' TRUE if manager and admin.
		''' </summary>
		Public Function CurrentUserIsManager(Optional ByVal iDeptID As Integer = 0) As Boolean
			Return CurrentUser.IsManager(iDeptID)
		End Function
		''' <summary>
		''' TRUE if the user has Preparer permissions for any department
		''' </summary>
		Public Function CurrentUserIsPreparer() As Boolean
			Return CurrentUser.IsPreparer()
		End Function

		''' <summary>
		''' TRUE if the user has Preparer permissions for the specified department
		''' </summary>
		Public Function CurrentUserIsPreparer(iDeptID As Integer) As Boolean
			Return CurrentUser.IsPreparer(iDeptID)
		End Function

		''' <summary>
		''' TRUE if clerk or admin.
		''' </summary>
		Public Function CurrentUserIsClerk(iDeptID As Integer) As Boolean
			Return CurrentUser.IsClerk(iDeptID)
		End Function



		''' <summary>
		''' TRUE if the user is an active normal user/Preparer.
		''' </summary>
		Public ReadOnly Property CurrentUserIsActiveNormalUser As Boolean
			Get
				Return CurrentUser.IsActiveNormalUser
			End Get
		End Property

		Public Function CurrentUserIsLockOwner(ByVal oResolution As DB_1_0.ResolutionRow, ByVal oPermissions As ClerkInRoutingEditPermissions) As Boolean
			Return CurrentUser.IsLockOwner(oResolution, oPermissions)
		End Function

		''' <summary>
		''' TRUE if the user is the clerk or agency administrator.
		''' </summary>
		Public Function CurrentUserIsClerk() As Boolean
			Return CurrentUser.IsClerk()
		End Function

		Public Function CurrentUserHasClerkPermissions(iPermissions As ClerkPermissions, iMeetingGroupID As Integer) As Boolean
			Return CurrentUser.HasClerkPermissions(iPermissions, iMeetingGroupID)
		End Function

		Public Function CurrentUserHasClerkPermissionsForAny(iPermissions As ClerkPermissions) As Boolean
			Return CurrentUser.HasClerkPermissionsForAny(iPermissions)
		End Function

		''' <summary>
		''' TRUE if the user is a clerk or admin in the routing of the legislative file.
		''' </summary>
		''' <param name="oRes"></param>
		Public Function CurrentUserIsClerkInRouting(ByVal oRes As DB_1_0.ResolutionRow) As Boolean
			Return CurrentUser.IsClerkInRouting(oRes)
		End Function

		''' <summary>
		''' TRUE if admin by default. If a department ID is specified, TRUE if a
		''' user is allowed to edit a department. If an approval row is specified, 
		''' also TRUE if the user is the approver. If approver isn't relevant, leave it out.
		''' </summary>
		''' <param name="oApproval"></param>
		Public Function CurrentUserCanApprove(oApproval As DB_1_0.ResolutionApprovalRow) As Boolean
			Return CurrentUser.CanApprove(oApproval)
		End Function

		Public Function CurrentUserCanUpdateStatus(oApproval As DB_1_0.ResolutionApprovalRow, iAction As ResolutionApprovalStatus) As Boolean
			' The -1 and Nothing fill the remaining CanUpdateStatus arguments. This wrapper gives
			' callers no way to set them.
			Return CurrentUser.CanUpdateStatus(oApproval, iAction, -1, Nothing)
		End Function

		''' <summary>
		''' TRUE if admin by default. If a department ID is specified, TRUE if a
		''' user is allowed to edit a department. If an approval row is specified, 
		''' also TRUE if the user is the approver. If approver isn't relevant, leave it out.
		''' </summary>
		''' <param name="oRes"></param>
		Public Function CurrentUserCanApprove(oRes As DB_1_0.ResolutionRow) As Boolean
			Return CurrentUser.CanApprove(oRes)
		End Function

		''' <summary>
		''' ID of department for which the user is "the" manager, 0 if admin or clerk.
		''' </summary>
		Public Function CurrentUserPrimeDepartmentID() As Integer
			Return CurrentUser.PrimeDepartmentID
		End Function

		''' <summary>
		''' Row for department for which the user is "the" manager, NULL if admin.
		''' </summary>
		Public Function CurrentUserPrimeDepartment() As DB_1_0.UserDepartmentRow
			Return CurrentUser.PrimeDepartment
		End Function

		''' <summary>
		''' Given a department ID, this method will return the department object for the iDepartmentID.
		''' </summary>
		''' <value>The desired department.</value>
		Public Function CurrentUserDepartment(iDepartmentID As Integer) As DB_1_0.UserDepartmentRow
			Return CurrentUser.UserDepartment(iDepartmentID)
		End Function

#End Region

		''' <summary>
		''' Detailed information about the agency's current time zone. 
		''' This can be used with current time to get the current (DST-sensitive) time.
		''' </summary>
		''' <value>Agency's current time zone information.</value>
		Public Overridable ReadOnly Property AgencyTimeZone() As CSTimeZone.Win32TimeZone
			Get
				If moTimeZone Is Nothing Then
					Try
						' The zone is looked up once and kept, so a later change of CurrentAgency
						' does not refresh it. A failed lookup is not stored, so the next read
						' tries again.
						moTimeZone = CSTimeZone.TimeZones.GetTimeZone(CurrentAgency.TimeZoneName)
						If moTimeZone Is Nothing Then Throw New Exception()
					Catch ex As Exception
						' Any failure, including a missing agency or an unknown zone name,
						' surfaces as this one exception with the cause as its inner exception.
						Throw New Exception("Unable to retrieve Time Zone index for this agency.", ex)
					End Try
				End If
				Return moTimeZone
			End Get
		End Property

		Private moTimeZone As CSTimeZone.Win32TimeZone

		#Region "Language specific terminology items"
		''' <summary>
		''' The terminology helper for the master. This will retrieve language specific text for the transcript 
		''' terminologies based on the selected language of the session user.
		''' </summary>
		Public ReadOnly Property Terminology As TerminologyHelper
			Get
				' The helper is created on first read and then reused for the life of this object.
				If moTerminology Is Nothing Then
					moTerminology = New TerminologyHelper
				End If
				Return moTerminology
			End Get
		End Property

		Private moTerminology As TerminologyHelper

#End Region

#Region " Formatted Web URL "

		''' <summary>Get the web URL address to an attachment, given an attachment object.</summary>
		''' <param name="oFile">An attachment with an acceptable file type.</param>
		''' <param name="iType">Type of file: acceptable are ContentServer, Attachment, Import, and Media.</param>
		Public Function GetWebURL(oFile As IWithFile, iType As DataFileType) As String
			Return WebURL & "Citizens/FileOpen.aspx?Type=" & CInt(iType) & "&ID=" & oFile.ID
		End Function

		''' <summary>Get the web URL address to an attachment, given an attachment object.</summary>
		''' <param name="FileType">Type of file: acceptable are ContentServer, Attachment, Import, and Media.</param>
		''' <param name="ID">ID of file in DB</param>
		''' <param name="SpecifyMinuteTraqRequest">Append get parameter IsMinuteTraqRequest=TRUE</param>
		Public Function GetWebURL(FileType As DataFileType, ID As Long, Optional SpecifyMinuteTraqRequest As Boolean = False) As String
			' The flag only appends "&IsMinuteTraqRequest=True". When it is False the query ends
			' at the ID.
			Return WebURL & "Citizens/FileOpen.aspx?Type=" & CInt(FileType) & "&ID=" & ID & IIf(SpecifyMinuteTraqRequest, "&IsMinuteTraqRequest=True", String.Empty)
		End Function

		''' <summary>Get the web URL address to an attachment, given an attachment object.</summary>
		''' <param name="oAttachment">An attachment with an acceptable file type.</param>
		''' <param name="fSpecifyMinuteTraqRequest">Append get parameter IsMinuteTraqRequest=TRUE</param>
		Public Function GetWebURL(oAttachment As DB_1_0.AttachmentRow, Optional fSpecifyMinuteTraqRequest As Boolean = False) As String
			If (oAttachment Is Nothing) Then Return Nothing
			Return GetWebURL(DataFileType.Attachment, oAttachment.AttachmentID, fSpecifyMinuteTraqRequest)
		End Function


		''' <summary>Get the web URL address to a legislative file.</summary>
		''' <param name="oRes">An legislative file.</param>
		Public Function GetWebURL(oRes As DB_1_0.ResolutionRow, Optional fApprover As Boolean = False) As String
			If oRes Is Nothing Then Return Nothing
			If fApprover Then
				' The approver link goes to the agency page. Otherwise the link goes to the public
				' citizens detail page.
				Return WebURL & "Agency/LegiFile.aspx?ID=" & oRes.ResolutionID
			Else
				Return WebURL & "Citizens/Detail_LegiFile.aspx?ID=" & oRes.ResolutionID
			End If

		End Function


		''' <summary>Get the web URL address to a meeting detail page.</summary>
		''' <param name="oMeeting">A meeting.</param>
		Public Function GetWebURL(oMeeting As DB_1_0.MeetingRow) As String
			If oMeeting Is Nothing Then Return Nothing
			Return WebURL & "Citizens/Detail_Meeting.aspx?ID=" & oMeeting.MeetingID
		End Function


		''' <summary>Get the web URL address to a meeting media detail page.</summary>
		''' <param name="oMedia">An event media.</param>
		Public Function GetWebURL(oMedia As DB_1_0.MediaRow) As String
			If oMedia Is Nothing Then Return Nothing
			' Media attached to a meeting is linked by MeetingID. Standalone media is linked by
			' MediaID.
			If Not oMedia.IsMeetingIDNull() Then
				Return WebURL & "Citizens/VideoMain.aspx?MeetingID=" & oMedia.MeetingID
			End If
			Return WebURL & "Citizens/VideoMain.aspx?MediaID=" & oMedia.MediaID
		End Function


		''' <summary>Get the web URL address to a legal notice.</summary>
		''' <param name="oNotice">A legal notice.</param>
		Public Function GetWebURL(oNotice As DB_1_0.LegalNoticeRow) As String
			If oNotice Is Nothing Then Return Nothing
			Return WebURL & "Citizens/Detail_LegalNotice.aspx?ID=" & oNotice.LegalNoticeID
		End Function

		''' <summary>Get the web URL address to a RSS Feed.</summary>
		''' <param name="Feed">The RSSFeed object defining a feed type</param>
		Public Function GetWebURL(Feed As RSSFeeds) As String
			' Nothing for an enum is its zero value, so a feed whose value is zero returns Nothing
			' here.
			If Feed = Nothing Then Return Nothing
			' A value with no defined name gets Nothing from GetName, which leaves the URL ending
			' in "Feed=".
			Return WebURL & "Services/RSS.aspx?Feed=" & [Enum].GetName(GetType(RSSFeeds), Feed)
		End Function

		''' <summary>Get the web URL to a content file, given an enumeration to a unique
		''' file name and extension.</summary>
		''' <param name="Contentfile">An enumeration to a unique file name and extension.</param>
		''' <param name="IncludeRoot">Include root directory in address (used by MinuteTraq).</param>
		Public Function GetWebURL(Contentfile As ContentFile, Optional IncludeRoot As Boolean = False) As String
			' Without IncludeRoot the link is site-relative and starts at "/". The enum goes into
			' the query as its number, and CurrentAgency must not be Nothing.
			Return IIf(IncludeRoot, WebURL, "/") & "Shared/GetImage.aspx?ContentNumber=" & Contentfile & "&AgencyID=" & CurrentAgency.AgencyID
		End Function


		Public Function GetWebURL(Page As WebPages, ID As Long) As String
			' This builds the query "ID=<n>" and defers to the page overload, so unlisted pages
			' also return Nothing here.
			Return GetWebURL(Page, "ID=" & ID)
		End Function


		''' <summary>Get the web URL to a content file, given an enumeration to a unique
		''' file name and extension.</summary>
		''' <param name="Page">An enumeration to a unique file name and extension.</param>
		''' <param name="QueryString">Query string chunk.</param>
		Public Function GetWebURL(Page As WebPages, QueryString As String) As String
			Dim Name As String
			Select Case Page
				Case WebPages.Transcript : Name = "Citizens/Detail_Transcript.aspx"
				Case WebPages.MeetingDetail : Name = "Citizens/Detail_Meeting.aspx"
				Case WebPages.AgencyReports : Name = "Agency/Reports.aspx"
				Case WebPages.PreLiveDatePurge : Name = "Agency/PreLiveDatePurge.aspx"
				Case WebPages.History : Name = "Agency/History.aspx"
				' Pages not listed return Nothing without reading WebURL.
				Case Else : Return Nothing
			End Select
			Name = WebURL & Name
			' The "?" is added here, so QueryString must not start with one. For example,
			' MeetingDetail with "ID=7" gives WebURL & "Citizens/Detail_Meeting.aspx?ID=7".
			If Not Util.Empty(QueryString) Then Name &= "?" & QueryString
			Return Name
		End Function

		''' <summary>Get the web URL address to a meeting webcast.</summary>
		''' <param name="oMeeting">A meeting.</param>
		Public Function GetWebcastUrl(oMeeting As DB_1_0.MeetingRow) As String
			Return WebURL & "Citizens/SplitView.aspx?DVR=True&Mode=Video&MeetingID=" & oMeeting.MeetingID
		End Function

		Public Function GetWebcastUrl(oMediaEvent As DB_1_0.MediaEventRow) As String
			' Only the first media row is used. An event with no media, or media without a URL,
			' yields an empty string rather than Nothing.
			Dim oMedia = oMediaEvent.GetMediaRows.FirstOrDefault()
			If oMedia Is Nothing Then Return String.Empty
			If oMedia.IsMediaURLNull Then Return String.Empty
			' Split view is chosen when either ContentURL or FileFormat is set. Only when both are
			' null does the link fall back to the raw media URL.
			If Not (oMediaEvent.IsContentURLNull AndAlso oMediaEvent.IsFileFormatNull) Then
				Return WebURL & "Citizens/SplitView.aspx?Mode=Video&MediaID=" & oMedia.MediaID
			End If
			' The media URL is escaped because it becomes a query value.
			Return WebURL & "Citizens/VideoScreen.aspx?DVR=True&MediaURL=" & Uri.EscapeDataString(oMedia.MediaURL)
		End Function

#End Region

	End Class 'MasterData

#End Region

#Region " ClientMasterData "
	''' <summary>
	''' The ClientMasterData implementation of the MasterData class
	''' Handles Client-Specific Initialization of the MeetingGroupID Property
	''' during initialization of the class. All other properties
	''' are handled by the ClientMasterData class.
	''' </summary>
	'''<remarks>Use the public Shared Master property to access this
	''' class. This class is capable of being a singlton.</remarks>
Public Class ClientMasterData
		Inherits MasterData


		Private ReadOnly Log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod.DeclaringType)
		Private mClientName As String
		Public Overrides ReadOnly Property ClientName As String
			Get
				Return mClientName
			End Get
		End Property

		Private mClientVersion As Version
		Public Overrides ReadOnly Property ClientVersion() As Version
			Get
				Return mClientVersion
			End Get
		End Property

		''' <summary>
		''' Called when ever the MeetingGroupID is changed on the client.
		''' </summary>
		''' <param name="NewMeetingGroupID">The new Meeting Group ID.</param>
		Public Event MeetingGroupChanged(NewMeetingGroupID As Integer)

		''' <summary>
		''' This is set once by the constructor. GetLocalPath throws NullReferenceException if
		''' Nothing was passed in.
		''' </summary>
		Private mfnGetLocalPath As Func(Of DataFileType, Long, String, String)

		''' <summary>
		''' Provides necessary filepath. This method should generally be used for organizing code only.
		''' A wrapper like LocalPath(Meeting) to CacheMgr.GetLocalPath(DataFileType.Meeting, .ID)
		''' </summary>
		Public Overrides Function GetLocalPath(ByVal iDataFileType As DataFileType, ByVal ID As Long, Optional ByVal FileFormat As String = Nothing) As String
			Return mfnGetLocalPath.Invoke(iDataFileType, ID, FileFormat)
		End Function

		#Region "Current Agency Tracking"


		Private moCurrentAgency As DB_1_0.AgencyRow

		'This property provides a access to the current Agency object Tracking the name of our agency
		Public Overrides ReadOnly Property CurrentAgency As DB_1_0.AgencyRow
			Get
				' The agency name comes from Main.Master's connection info, not from this
				' instance's ConnectionInfo.
				Dim strName As String = Util.Ne(Main.Master.ConnectionInfo.ConnectAgency, "")
				' With Option Compare Text this name comparison ignores case, so a connected name
				' that differs only in letter case keeps the cached row. A row detached from its
				' table is always looked up again.
				If moCurrentAgency Is Nothing OrElse moCurrentAgency.RowState = DataRowState.Detached OrElse moCurrentAgency.AgencyName <> strName Then
					' If no agency matches, Nothing is kept and the lookup repeats on every
					' access.
					moCurrentAgency = Util.FindRow(Cache.Agency, "AgencyName=" & Util.Quote(strName), Nothing, DataViewRowState.CurrentRows)
				End If
				Return moCurrentAgency
			End Get
		End Property

#End Region

		#Region "Agency Settings"

		''' <summary>
		''' we will store the agency settings in this variable.
		''' </summary>
		Private moAgencySettings As ClientAgencySettingsHelper

		''' <summary>
		''' This is fixed in the constructor and never replaced afterwards.
		''' </summary>
		Public Overrides ReadOnly Property AgencySettings As AgencySettingsHelperBase
			Get
				Return moAgencySettings
			End Get
		End Property


#End Region

		#Region "Current User Settings"

		''' <summary>
		''' we will store the current user in this variable.
		''' </summary>
		Private moCurrentUser As CurrentUser


		''' <summary>
		''' This is fixed in the constructor, so it is never Nothing for this class.
		''' </summary>
		Public Overrides ReadOnly Property CurrentUser As CurrentUser
			Get
				Return moCurrentUser
			End Get
		End Property

#End Region

		''' <summary>
		''' Constructor function for Client Master Data.
		''' </summary>
		Public Sub New(sClientname As String, iClientversion As System.Version, fnGetCache As Func(Of DB), fnGetLocalPath As Func(Of DataFileType, Long, String, String))
			MyBase.New(fnGetCache)
			Me.mClientName = sClientname
			Me.mClientVersion = iClientversion
			Me.mfnGetLocalPath = fnGetLocalPath
			' Both helpers receive the same cache delegate as the base class, so they see whatever
			' DB it returns at call time.
			moAgencySettings = New ClientAgencySettingsHelper(fnGetCache)
			moCurrentUser = New CurrentUser(fnGetCache)

		End Sub

		Private miCurrentMeetingGroupID As Integer = 0
		''' <summary>
		''' Client's current meeting group ID.
		''' </summary>
		Public Overrides Property CurrentMeetingGroupID As Integer
			Get
				' Zero means no group is chosen yet. The fallback reads Main.Master's user
				' account, not this instance's, and assigning through the property can raise
				' MeetingGroupChanged from inside this getter.
				If miCurrentMeetingGroupID = 0 AndAlso CurrentUser IsNot Nothing Then Me.CurrentMeetingGroupID = Main.Master.CurrentUserAccount.MeetingGroupID
				Dim row = Cache.Department.FindByDepartmentID(miCurrentMeetingGroupID)
				' A stored ID that is not a department row, is not flagged as a meeting group, or
				' is inactive gets replaced. row may be Nothing when it is passed on to
				' FindMeetingGroupID, and the replacement also raises the event if the value
				' differs.
				If (row Is Nothing OrElse Not row.MeetingGroup OrElse row.Inactive) Then
					Me.CurrentMeetingGroupID = Cache.Util.FindMeetingGroupID(row)
				End If
				Return miCurrentMeetingGroupID
			End Get
			Set(ByVal value As Integer)
				' The event fires only on a real change. Assigning the current value again is
				' silent.
				If miCurrentMeetingGroupID <> value Then

					miCurrentMeetingGroupID = value
					RaiseEvent MeetingGroupChanged(value)
				End If
			End Set
		End Property


		Public Overrides ReadOnly Property WebURL() As String
			Get
				' The agency's own WebURL, when set, takes precedence over the connection server.
				Dim URL As String = Me.ConnectionInfo.ConnectServer
				'If it comes from the connection info, retrieve the connect server
				If Me.CurrentAgency IsNot Nothing AndAlso Not CurrentAgency.IsWebURLNull Then URL = CurrentAgency.WebURL

				' This is logged at Info on every read, and every GetWebURL overload reads this
				' property, so each link adds two log lines.
				Log.InfoFormat("Main Web url link is {0} - Main.vb, WebURL() method", URL)

				'About Legistar app giving Error for all the OnLoad function and all the buttons 
				'https prefixed on agency level.Now the https prefix on this level. 
				URL = "https://" & URL & "/"
				Log.InfoFormat("Main Web url link added https is {0} - Main.vb, WebURL() method", URL)

				' Assure a trailing slash.
				Return Util.URLDir(URL)

			End Get
		End Property

		''' <summary>
		''' This value determines whether or not a client should convert the time returned from the server.
		''' The value is initailized to false for clients and overriden for the server and business objects.
		''' </summary>
		Public Overrides ReadOnly Property MustAdjustTimes() As Boolean
			Get
				' This is always False for this client, so server times are used as returned.
				Return False
			End Get
		End Property

		''' <summary>
		''' On Dispose, remove record from LogicMon or other any other central database.
		''' </summary>
		''' <remarks>This method can be implemented for clients that make regular calls
		''' to the API servers, especially any large or mobile clients.</remarks>
		Public Overrides Sub OnDisposed()
		End Sub


	End Class 'ClientMasterData
#End Region

End Namespace
