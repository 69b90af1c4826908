' Says who performs a swear-in, stored as a Byte; Unknown is zero.
Namespace Models.PresentationModels.AppointmentModels
Public Enum SwearInByType As Byte
    Unknown = 0
    User = 1
    Department = 2
End Enum
End Namespace
