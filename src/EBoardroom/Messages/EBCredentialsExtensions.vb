' Extension methods that move a CredentialsMessage between states. New login details reset it to
' Unauthenticated, Authenticate sets Valid or Invalid from the user ID, and DeAuthenticate goes
' through Authenticate with ID 0. CopyWithoutPassword builds a copy without the login secrets.
' Option Strict Off allows late binding in this module.
Option Strict Off
Imports System.Runtime.CompilerServices

Namespace Messages
    Public Module EBCredentialsExtensions
        <Extension()>
        Public Sub SetUserLoginAndPassword(ByVal credentials As CredentialsMessage, UserName As String, Password As String)
            credentials.UserLogin = UserName
            credentials.Password = Password
            ' Changing the login clears any earlier ID and status, so IsValidUser stays False
            ' until Authenticate runs again.
            credentials.UserID = 0
            credentials.Authenticated = EBAuthenticated.Unauthenticated
        End Sub

        <Extension()>
        Public Sub Authenticate(ByVal credentials As CredentialsMessage, UserID As Integer, Optional ByVal UserName As String = Nothing, _
                                Optional IsVoter As Boolean = False, Optional ByVal IsClerk As Boolean = False, Optional ByVal IsChairperson As Boolean = False, _
                                Optional ByVal CanStartVote As Boolean = False)
            credentials.UserID = UserID
            ' A zero ID means the login failed: the status becomes Invalid and every role flag is
            ' cleared, whatever flags were passed.
            If credentials.UserID <> 0 Then
                credentials.Authenticated = EBAuthenticated.Valid
                ' Passing Nothing keeps the existing UserName.
                If UserName IsNot Nothing Then
                    credentials.UserName = UserName
                End If
                credentials.IsVoter = IsVoter
                credentials.IsClerk = IsClerk
                credentials.IsChairperson = IsChairperson
                credentials.CanStartVote = CanStartVote
            Else
                credentials.Authenticated = EBAuthenticated.Invalid
                credentials.IsVoter = False
                credentials.IsClerk = False
                credentials.IsChairperson = False
                credentials.CanStartVote = False
            End If
        End Sub

        <Extension()>
        Public Sub DeAuthenticate(ByVal credentials As CredentialsMessage)
            ' Takes the zero-ID path of Authenticate, so the result is Invalid rather than
            ' Unauthenticated, and the name is left as it was.
            credentials.Authenticate(0, "", False, False, False, False)
        End Sub

        <Extension()>
        Public Function CopyWithoutPassword(ByVal source As CredentialsMessage) As CredentialsMessage
            ' Password and UserLogin are not copied, and Authenticated stays at its default
            ' Unauthenticated, so IsValidUser on the copy is False even when the source is valid.
            Return New CredentialsMessage(source.UserName) With {
                .AgencyName = source.AgencyName,
                .AgencyServer = source.AgencyServer,
                .IsClerk = source.IsClerk,
                .IsVoter = source.IsVoter,
                .IsChairperson = source.IsChairperson,
                .UserID = source.UserID,
                .UserName = source.UserName,
                .CanStartVote = source.CanStartVote
            }
        End Function
    End Module
End Namespace
