Namespace Enums
    ''' <summary>
    ''' Values step by ten inside the Byte range of 0 to 255, and Unknown is the zero default.
    ''' </summary>
    Public Enum MinutesItemType As Byte
        Unknown = 0
        Resolution = 10
        PublicHearing = 20
        MinutesAcceptance = 30
        Communication = 40
        Statement = 50
        Motion = 60
        Section = 70
        RollCall = 80
        Attachment = 90
        ConsentAgenda = 100
        SpeakerSignup = 110
        SpeakerSignupItem = 120
    End Enum
End Namespace
