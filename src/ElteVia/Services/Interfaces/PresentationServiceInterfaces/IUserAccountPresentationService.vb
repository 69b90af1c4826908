' Contract for user account services: listing and searching users, loading and saving details and
' account edit models, passwords, avatars, signatures, biographies, delegates, permissions, bulk
' actions, notifications, deletion, and dashboard and login models. Save is overloaded three ways.
' Most lookups take Integer IDs, but GetById takes a Long.
Imports M2Common
Imports M2Common.Model.Abstraction
Imports ElteVia.Models.PresentationModels
Imports ElteVia.Models.PresentationModels.DepartmentModels
Imports ElteVia.Models.PresentationModels.UserModels
Imports ElteVia.StateContainers.WrappersInterfaces.UserAccountWrappers
Imports ElteVia.Models.PresentationModels.ApplicationModels
Imports MinuteTraqMisc
Namespace Services.Interfaces.PresentationServiceInterfaces
Public Interface IUserAccountPresentationService

    ''' <summary>
    ''' Gets a collection of user accounts using a JDataTables request
    ''' </summary>
    Function GetUserList(params As IDictionary(Of String, String)) As IEnumerable(Of UserListViewModel)
    Function GetTooltipModel(UserID As Integer) As UserAccountTooltipModel

    ''' <summary>
    ''' Saving a UserDetail returns a RecordUpdateResult wrapping a UserDetail, while the two
    ''' UserAccountEditModel overloads return an Integer instead.
    ''' </summary>
    Function Save(User As Models.PresentationModels.UserModels.UserDetail) As RecordUpdateResult(Of Models.PresentationModels.UserModels.UserDetail)

    ''' <summary>
    ''' Takes a Long ID, unlike the Integer IDs used by the other user lookups here.
    ''' </summary>
    Function GetById(UserId As Long) As Models.PresentationModels.UserModels.UserDetail

    Function GetUserAccountModel(UserID As Integer) As UserAccountEditModel

    Function Save(Model As UserAccountEditModel) As Integer

    ''' <summary>
    ''' Differs from the overload above only by also taking an IFileTransactionLogger from the
    ''' caller.
    ''' </summary>
    Function Save(Model As UserAccountEditModel,
                  FileTransactionLogger As M2Common.IFileTransactionLogger) As Integer

    Sub UpdatePassword(Model As ChangePasswordModel)

    Function LoadShortUserDetailModel(UserId As Integer) As ShortUserDetailModel

    Function AvatarImageLink(Id As String) As DownloadFileDataModel

	''' <summary>
	''' alwaysRecalculate defaults to False when omitted.
	''' </summary>
	Function GetAvatarThumbnailImageLink(Id As String,
										 Optional alwaysRecalculate As Boolean = False) As DownloadFileDataModel

    Function UpdateBio(Bio As UserBiography) As UserBiography

    Function GetMemberDetails(UserID As Integer) As MemberDetailsModel

    ''' <summary>
    ''' Searches the database for users and returns them sorted by the highest score of the filters the user passes
    ''' </summary>
    Function Search(SearchString As String,
                    IncludeWebUsers As Boolean,
                    ExistingUserIds As ICollection(Of Integer),
                    UserPermissions As ICollection(Of Enums.UserPermissions),
                    CanReceiveEmail As Boolean) As ICollection(Of LookupModels.Lookup)

    Function FilterWhoDoesntHaveAnyEmail(UserIDs As ICollection(Of Integer)) As ICollection(Of Integer)

    Function GetDelegates(ExceptId As Integer?) As ICollection(Of LookupModels.Lookup)

    Function GetPermissionModel() As PermissionModel

    Function SendForgotPasswordEmail(LoginOrEmail As String) As String

    ''' <summary>
    ''' Takes a notification state wrapper rather than a plain model; the wrapper exposes
    ''' recipients, subject, body and sender.
    ''' </summary>
    Sub SendCustomInternalNotification(StateWrapper As ICustomInternalNotificationStateWrapper)

    ''' <summary>
    ''' Bulk actions return one BulkOperationResult rather than per-user models.
    ''' </summary>
    Function ApplyActionToUsers(Model As PerformUserActionModel) As BulkOperationResult

	Sub Delete(ID As Integer)

    ''' <summary>
    ''' Needs both the user ID and a string signature ID.
    ''' </summary>
    Function SignatureImageLink(ID As Integer, SignatureID As String) As DownloadFileDataModel
    Function GetDashboardModel() As DashboardModel
    Function GetPossibleSwearBy() As ICollection(Of LookupModels.Lookup)
    Function GetPossibleGender() As ICollection(Of LookupModels.Lookup)
    Function GetPossibleEthnicity() As ICollection(Of LookupModels.Lookup)
    Function GetLoginSectionModel() As LoginSectionModel
    Function GetLoggedUserModel() As LoggedUserModel
    Function GetEmailsForCurrentUser() As IEnumerable(Of String)
End Interface
End Namespace
