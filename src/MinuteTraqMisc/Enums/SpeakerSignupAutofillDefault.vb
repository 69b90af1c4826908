' Byte-backed with two values, 10 and 20. No member is zero.
Namespace Enums
    Public Enum SpeakerSignupAutofillDefault As Byte
        ByDefaultSection = 10
        ByItem = 20
    End Enum
End Namespace
