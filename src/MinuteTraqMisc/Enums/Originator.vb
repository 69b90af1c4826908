' Byte-backed choices 1 to 3 whose Descriptions give spaced display labels. No member is zero.
Namespace Enums
    Public Enum Originator As Byte
        <ComponentModel.Description("Applicant via Public Portal")> ApplicantViaPublicPortal = 1
        <ComponentModel.Description("Applicant Internally")> ApplicantInternally = 2
        <ComponentModel.Description("Not Applicant")> NotApplicant = 3
    End Enum
End Namespace
