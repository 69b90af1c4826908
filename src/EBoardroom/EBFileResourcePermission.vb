''' <summary>
''' Byte-sized permission level of a file resource: Confidential or Public.
''' </summary>
Public Enum EBFileResourcePermission As Byte

  Confidential = 10
  [Public] = 30

End Enum
