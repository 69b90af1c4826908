''' <summary>
''' Exposes a holder's template blocks, grouped as templates, variables and lists.
''' </summary>
Public Interface IWithTemplateBlocks
  Function GetTemplates() As IEnumerable(Of TemplateBlock)
  Function GetVariables() As IEnumerable(Of TemplateBlock)
  Function GetLists() As IEnumerable(Of TemplateBlock)
End Interface
