' Both is 30, above Full (10) and Public (20). No member is zero.
Namespace Enums
    Public Enum WebUploadVersions As Byte
        Both = 30
        Full = 10
        [Public] = 20
    End Enum
End Namespace
