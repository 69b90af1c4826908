Public Enum AttachmentVisibility As Byte
  ''' <summary>
  ''' Private and Public are bracketed because both are Visual Basic keywords.
  ''' </summary>
  [Private] = 20
  Departmental = 40
  Confidential = 50
  Internal = 60
  [Public] = 80
    DepartmentOnly = 1
    InternalOnly = 2
End Enum
