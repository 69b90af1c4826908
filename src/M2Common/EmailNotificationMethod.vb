''' <summary>
''' Byte-backed notification modes; Off is 0, so a default value reads Off, and the others use 10,
''' 50 and 1 to 4.
''' </summary>
Public Enum EmailNotificationMethod As Byte
  Off = 0

  ExternalClient = 10

  AutoSend = 50
    Automatic = 1
    MTC = 2
    Manual = 3
    NoEmail = 4
End Enum
