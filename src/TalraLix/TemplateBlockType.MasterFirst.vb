''' <summary>
''' Master is 0, which is the default for an unset field.
''' </summary>
Public Enum TemplateBlockType
  Master
  InnerTemplate
  Variable
  List
End Enum
