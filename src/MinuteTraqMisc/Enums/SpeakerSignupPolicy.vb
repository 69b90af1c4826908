Namespace Enums
    ''' <summary>
    ''' DisallowSignup is zero, so an unset policy disallows signup. AllowBySection, AllowSpeaker and
    ''' DenyAll are the names the outline's speaker sign-up menu (SpeakerSignupTreeHandler: by section,
    ''' by item, deny) stores: signup on the section itself, on the items in the section, none.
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
