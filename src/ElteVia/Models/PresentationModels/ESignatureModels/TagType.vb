' Serializable tag kinds with explicit values, so DateSigned (6) is declared before Initial (5).
Namespace Models.PresentationModels.ESignatureModels
<Serializable>
Public Enum TagType As Integer
    Inactive = -1
    Signature = 0
    FullName = 1
    Company = 2
    Title = 3
    Initials = 4
    DateSigned = 6
    Initial = 5
End Enum
End Namespace
