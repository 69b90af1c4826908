' Holds a user's login details, the authentication outcome and role flags as a serializable
' message. The extension methods in EBCredentialsExtensions set and clear the authentication and
' role fields together.
Imports System.Runtime.Serialization

Namespace Messages
    <Serializable()> _
    Public Class CredentialsMessage
        Implements IEBoardroomMessage

        ''' <summary>
        ''' True only when Authenticated is Valid and UserID is nonzero, because comparing an
        ''' Integer with Nothing compares it with 0.
        ''' </summary>
        Public ReadOnly Property IsValidUser As Boolean
            Get
                Return Authenticated = EBAuthenticated.Valid AndAlso UserID <> Nothing
            End Get
        End Property

        <DataMember()>
        Public AgencyServer As String
        <DataMember()>
        Public AgencyName As String
        <DataMember()>
        Public UserName As String
        <DataMember()>
        Public UserLogin As String
        <DataMember()>
        Public Password As String

        <DataMember()>
        Public Authenticated As EBAuthenticated = EBAuthenticated.Unauthenticated

        <DataMember()>
        Public UserID As Integer = 0
        <DataMember()>
        Public IsVoter As Boolean = False
        <DataMember()>
        Public IsClerk As Boolean = False
        <DataMember()>
        Public IsChairperson As Boolean = False
        <DataMember()>
        Public CanStartVote As Boolean = False

        ''' <summary>
        ''' Only UserName is set here, so a new instance starts Unauthenticated with UserID 0 and
        ''' every role flag False.
        ''' </summary>
        Public Sub New(ByVal UserName As String)
            Me.UserName = UserName
        End Sub
    End Class
End Namespace
