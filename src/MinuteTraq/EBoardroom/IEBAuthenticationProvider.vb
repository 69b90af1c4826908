' Declares how eBoardroom connections are authenticated from credentials messages, how permitted
' users are refreshed from permission views, and how newly authorized credentials and matching
' users are read back.
Imports EBoardroom.Messages
Imports M2Common.Model.Abstraction

Namespace EBoardroom
Public Interface IEBAuthenticationProvider
    Sub AuthenticateNewConnection(ByVal e As CredentialsMessage)
    Sub RefreshCredentials(ByVal users As IEnumerable(Of UserEBPermissionsView))
    Function GetNewAuthorizedCredentials() As CredentialsMessage()
    Function HasNewAuthorizedCredentials() As Boolean
    Function LookupUser(ByVal predicate As Func(Of UserEBPermissionsView, Boolean)) As UserEBPermissionsView
End Interface
End Namespace
