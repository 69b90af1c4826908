''' <summary>
''' Feature values 1, 2 and 4 are each a separate bit.
''' </summary>
Public Enum LicenseFeature
  MinuteTraq = 1
  MediaTraq = 2
  EVoting = 4
End Enum
