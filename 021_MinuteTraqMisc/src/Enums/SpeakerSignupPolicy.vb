Namespace Enums
    ''' <summary>
    ''' DisallowSignup is zero, so an unset policy disallows signup.
    ''' </summary>
    Public Enum SpeakerSignupPolicy As Byte
        DisallowSignup = 0
        AllowSignupOnSectionOnly = 10
        AllowSignupOnItemsInSection = 20
        AllowBySection = 1
        AllowSpeaker = 2
        [Default] = 3
        DenyAll = 4
        SingleWordMotionControlsAutoPopulation = 5
    End Enum
End Namespace
