''' <summary>
''' Pass-basis codes 10, 20 and 30; none is 0, so a default value matches no name.
''' </summary>
Public Enum DefaultVotePassBasis
  SimpleMajority = 10
  SuperMajority = 20
  Unanimous = 30
End Enum
