''' <summary>
''' Kinds of template block, chosen by TemplateBlock from the tag name.
''' </summary>
Public Enum TemplateBlockType
  Variable
  List
  InnerTemplate
  Master
End Enum
