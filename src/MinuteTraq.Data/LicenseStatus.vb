''' <summary>
''' License check outcomes; Invalid is 0, so a default value reads Invalid.
''' </summary>
Public Enum LicenseStatus
  Invalid = 0
  Valid = 1
  WrongDBSerial = 2
  Expired = 3
End Enum
