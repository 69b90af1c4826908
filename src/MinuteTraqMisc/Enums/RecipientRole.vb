' Signer is zero, so an unset role reads as Signer.
Namespace Enums
    Public Enum RecipientRole
        Signer = 0
        CarbonCopy = 1
    End Enum
End Namespace
