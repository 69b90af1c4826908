Imports EBoardroom.Messages
Imports M2Common.Model.Abstraction
Imports M2Common.Model.Logic

Namespace EBoardroom
''' <summary>
''' Checks the logins of boardroom connections against the meeting's users (board members and
''' clerks) that the clerk's program passes in RefreshCredentials. A user whose roles change on a
''' refresh gets new credentials, which the server can hand on to the connection.
''' </summary>
Public Class EBAuthenticationProvider
    Implements IEBAuthenticationProvider

    Private mSettings As EBSettings
    Private mUsers As New List(Of UserEBPermissionsView)
    Private mNewCredentials As New List(Of CredentialsMessage)
    Private mLastPermissionsChangedTime As DateTime
    Private ReadOnly mLock As New Object

    Public Sub New(ByVal settings As EBSettings)
        mSettings = settings
        mLastPermissionsChangedTime = settings.LastPermissionsChangedTime
    End Sub

    ''' <summary>
    ''' The login compares without case, the password exactly. A login that matches no user, or a
    ''' wrong password, leaves the credentials Invalid.
    ''' </summary>
    Public Sub AuthenticateNewConnection(ByVal e As CredentialsMessage) Implements IEBAuthenticationProvider.AuthenticateNewConnection
        Dim oUser As UserEBPermissionsView = LookupUser(Function(u) String.Equals(u.UserLogin, e.UserLogin, StringComparison.OrdinalIgnoreCase))

        If oUser Is Nothing OrElse Not String.Equals(If(oUser.Password, String.Empty), If(e.Password, String.Empty)) Then
            e.Authenticate(0)
        Else
            SetCredentials(e, oUser)
        End If
    End Sub

    Private Sub SetCredentials(ByVal e As CredentialsMessage, ByVal oUser As UserEBPermissionsView)
        e.UserLogin = oUser.UserLogin
        e.Authenticate(CInt(oUser.ID), oUser.UserName, oUser.IsVoter, oUser.IsMeetingGroupClerk, oUser.IsChairperson,
                       oUser.CanStartVote(mSettings.OnlyClerksAndChairpersonCanStartVote))
    End Sub

    ''' <summary>
    ''' Replaces the users. Users already known whose roles changed, or all of them when the rule
    ''' on who may start a vote changed, are queued as new credentials.
    ''' </summary>
    Public Sub RefreshCredentials(ByVal users As IEnumerable(Of UserEBPermissionsView)) Implements IEBAuthenticationProvider.RefreshCredentials
        SyncLock mLock
            Dim fRuleChanged As Boolean = mSettings.LastPermissionsChangedTime <> mLastPermissionsChangedTime
            mLastPermissionsChangedTime = mSettings.LastPermissionsChangedTime

            Dim oOldUsers = mUsers
            mUsers = users.ToList()

            For Each oUser In mUsers
                Dim oOld As UserEBPermissionsView = oOldUsers.FirstOrDefault(Function(u) u.ID = oUser.ID)
                If oOld Is Nothing Then Continue For
                If fRuleChanged OrElse oOld.IsVoter <> oUser.IsVoter OrElse oOld.IsChairperson <> oUser.IsChairperson OrElse oOld.IsMeetingGroupClerk <> oUser.IsMeetingGroupClerk Then
                    Dim oCredentials As New CredentialsMessage(oUser.UserName)
                    SetCredentials(oCredentials, oUser)
                    mNewCredentials.RemoveAll(Function(c) c.UserID = oCredentials.UserID)
                    mNewCredentials.Add(oCredentials)
                End If
            Next
        End SyncLock
    End Sub

    Public Function GetNewAuthorizedCredentials() As CredentialsMessage() Implements IEBAuthenticationProvider.GetNewAuthorizedCredentials
        SyncLock mLock
            Dim aCredentials = mNewCredentials.ToArray()
            mNewCredentials.Clear()
            Return aCredentials
        End SyncLock
    End Function

    Public Function HasNewAuthorizedCredentials() As Boolean Implements IEBAuthenticationProvider.HasNewAuthorizedCredentials
        SyncLock mLock
            Return mNewCredentials.Count > 0
        End SyncLock
    End Function

    ''' <summary>
    ''' The first user the predicate accepts, or Nothing.
    ''' </summary>
    Public Function LookupUser(ByVal predicate As Func(Of UserEBPermissionsView, Boolean)) As UserEBPermissionsView Implements IEBAuthenticationProvider.LookupUser
        SyncLock mLock
            Return mUsers.FirstOrDefault(predicate)
        End SyncLock
    End Function

End Class
End Namespace
