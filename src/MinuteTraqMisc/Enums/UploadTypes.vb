' Values run 1001 to 1005, so none would fit a Byte.
Namespace Enums
    Public Enum UploadTypes
        ApplicationAttachment = 1001
        UserPortrait = 1002
        ApplicationAvatar = 1003
        Printout = 1004
        ListingExport = 1005
    End Enum
End Namespace
