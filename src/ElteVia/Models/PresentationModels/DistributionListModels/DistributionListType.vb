Namespace Models.PresentationModels.DistributionListModels
''' <summary>
''' Who a distribution list reaches: the agency's own users, the public (web sign-up), or both.
''' </summary>
Public Enum DistributionListType As Byte
    Internal = 1
    [Public] = 2
    Mixed = 3
End Enum
End Namespace
