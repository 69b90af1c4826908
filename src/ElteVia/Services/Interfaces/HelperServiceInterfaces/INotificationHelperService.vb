' Notification triggers grouped by topic: account creation and password events, the position
' application workflow, appointment expiry and advertising reminders, document sending, and custom
' internal messages. Per-record calls take integer IDs, while the appointment reminders take no
' arguments.
Imports CoreApi.Shared.Models.Users
Imports ElteVia.Models.PresentationModels.ApplicationModels

Namespace Services.Interfaces.HelperServiceInterfaces
Public Interface INotificationHelperService

#Region "Account"

    Sub NotifyUserAboutCreateAccount(UserID As Integer, Password As String)
    Sub SendForgotPasswordNotification(UserID As Integer)
    Sub NotifyUserAboutChangePassword(UserID As Integer)

#End Region

#Region "Position Applications"


    Sub NotifyApplicantAboutHisApplicationCreated(ApplicationID As Integer)
    Sub NotifyUsersAboutTheirReviewTurn(ApplicationID As Integer)
    Sub NotifyUsersAboutChangeToApplication(ApplicationID As Integer, TrackingInfoModel As TrackingChangesModel)
    ''' <summary>
    ''' Unlike the other application calls, declines take a collection of application IDs in one
    ''' call.
    ''' </summary>
    Sub NotifyUsersAboutApplicationDeclined(ApplicationIDs As ICollection(Of Integer))
    Sub NotifyUsersAboutSendApplicationBackInReview(ApplicationID As Integer, TrackingInfoModel As TrackingChangesModel)

#End Region


#Region "Appointments"

    Sub NotifyClerksAboutExpiringAppointments()

    Sub NotifyUsersAboutTheirPositionWillBeAdvertisedIn5Days()

    Sub NotifyUsersAboutTheirPositionIsAdvertisingNow()

    Sub NotifyUsersAboutTheirAppointmentExpiresIn5Days()

    Sub NotifyUsersAboutTheirAppointmentExpired()

    Sub NotifyUsersAboutTheirAppointmentExpiresInNMonths()


    Sub NotifyUsersAboutAppliedPositionIsAdvertisingNow()


#End Region

#Region "Agenda Items"

    ''' <summary>
    ''' Application documents arrive as a file path, while appointment documents arrive as an open
    ''' Stream with a file name and cover several application IDs.
    ''' </summary>
    Sub SendApplicationsDocuments(UserID As Integer, ApplicationID As Integer, FilePath As String, FileName As String)
    Sub SendAppointmentsDocuments(UserID As Integer, ApplicationIDs As ICollection(Of Integer), FileStream As IO.Stream, FileName As String)

#End Region

#Region "Custom notifications"

    ''' <summary>
    ''' Each recipient pairs a SafeUserAccountDto with a String, alongside a shared subject, body
    ''' and reply-to.
    ''' </summary>
    Sub SendCustomInternalNotification(Recipients As ICollection(Of KeyValuePair(Of SafeUserAccountDto, String)), Subject As String, Body As String, ReplyTo As String)

#End Region

End Interface
End Namespace
