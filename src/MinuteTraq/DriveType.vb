''' <summary>
''' Drive kinds numbered 0 to 6, from Unknown through RAMDrive.
''' </summary>
Public Enum DriveType
    Unknown = 0
    NoRootDrive = 1
    Removable = 2
    LocalDisk = 3
    Network = 4
    CDROM = 5
    RAMDrive = 6
End Enum
