' Permission checks answered as Boolean and keyed by Long user IDs: reading agenda and minutes
' items by part type, reading and writing user accounts, editing biographies and viewing internal
' contacts.
Imports M2Common
Imports ElteVia.StateContainers.PermissionsContainer

Namespace PresentationServiceInterfaces
Public Interface IPermissionService

    Function CanReadAgendaItem(UserId As Long, AgendaId As Long, AgendaPartType As DataFileType, HideFullPackets As Boolean) As Boolean
    Function CanReadMinutesItem(UserId As Long, MinutesId As Long, MinutesPartType As DataFileType, HideFullPackets As Boolean) As Boolean

    ''' <summary>
    ''' UserId names the account; the second argument is the user attempting to read or write it.
    ''' </summary>
    Function CanReadUserAccount(UserId As Long, WhoTryToReadUserId As Long) As Boolean
    Function CanWriteUserAccount(UserId As Long, WhoTryToWriteUserId As Long) As Boolean

#Region "Appointments"

#End Region

#Region "UserProfile"

    Function CanEditUserBiography(UserId As Long, EditorId As Long) As Boolean

#End Region

#Region "InternalContacts"

    Function CanViewInternalContacts(UserId As Long, ViewerId As Long) As Boolean

#End Region

End Interface
End Namespace
