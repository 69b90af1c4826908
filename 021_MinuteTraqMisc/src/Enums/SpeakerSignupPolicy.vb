Namespace Enums
    ''' <summary>
    ''' DisallowSignup is zero, so an unset policy disallows signup.
    ''' </summary>
    Public Enum SpeakerSignupPolicy As Byte
        DisallowSignup = 0
        AllowSignupOnSectionOnly = 10
        AllowSignupOnItemsInSection = 20
    End Enum
End Namespace
