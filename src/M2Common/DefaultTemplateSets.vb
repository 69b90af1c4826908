''' <summary>
''' Template-set codes: Default and Letters at 100 and 101, three further sets at 1 to 3.
''' </summary>
Public Enum DefaultTemplateSets
  [Default] = 100
  Letters = 101
    Minutes = 1
    PublicAgenda = 2
    tsCommitteeResLetter = 3
End Enum
