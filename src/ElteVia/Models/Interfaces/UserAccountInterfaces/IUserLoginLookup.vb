' Exposes a settable UserLogin string on any implementing model.
Namespace Models.Interfaces.UserAccountInterfaces
Public Interface IUserLoginLookup
    Property UserLogin As String
End Interface
End Namespace
