''' <summary>
''' The state of a user account flag such as CurrentUser.Admin: 0 is off (InActive), any other
''' value is on.
''' </summary>
Public Enum ActiveState
    InActive = 0
End Enum
