Public Enum AttachmentVisibility As Byte
  ''' <summary>
  ''' Private and Public are bracketed because both are Visual Basic keywords.
  ''' The visibilities an included attachment may not have (frmAttachment) are also named
  ''' InternalOnly (Private) and DepartmentOnly (Departmental); declared first so that ToString,
  ''' which the legislative file's attachment grid shows, still gives Private and Departmental.
  ''' </summary>
    InternalOnly = 20
    DepartmentOnly = 40
  [Private] = 20
  Departmental = 40
  Confidential = 50
  Internal = 60
  [Public] = 80
End Enum
