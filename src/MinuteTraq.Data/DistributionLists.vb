''' <summary>
''' Built-in distribution list codes; only AllResolutions, at 10, is named.
''' </summary>
Public Enum DistributionLists
  AllResolutions = 10
End Enum
