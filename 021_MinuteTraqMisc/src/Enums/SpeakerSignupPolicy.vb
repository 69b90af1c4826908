Namespace Enums
    ''' <summary>
    ''' DisallowSignup is zero, so an unset policy disallows signup.
    ''' </summary>
    Public Enum SpeakerSignupPolicy As Byte
        DisallowSignup = 0
        AllowSignupOnSectionOnly = 10
        AllowSignupOnItemsInSection = 20
        AllowBySection = AllowSignupOnSectionOnly
        AllowSpeaker = AllowSignupOnItemsInSection
        [Default] = 3
        DenyAll = DisallowSignup
        SingleWordMotionControlsAutoPopulation = 5
    End Enum
End Namespace
