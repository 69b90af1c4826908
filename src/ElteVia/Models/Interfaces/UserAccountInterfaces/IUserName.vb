Namespace Models.Interfaces.UserAccountInterfaces
''' <summary>
''' The parts of a person's name.
''' </summary>
Public Interface IUserName
    Property Salutation As String
    Property FirstName As String
    Property MiddleName As String
    Property LastName As String
    Property Title As String
End Interface

''' <summary>
''' A user account by its ID and display name.
''' </summary>
Public Interface IUserNameLookup
    Inherits IUserName
    Property UserID As Integer
    Property UserName As String
End Interface

''' <summary>
''' Anything that points at one user.
''' </summary>
Public Interface IUserLookup
    Property User As MinuteTraqMisc.LookupModels.Lookup
End Interface
End Namespace
