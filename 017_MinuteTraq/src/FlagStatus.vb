''' <summary>
''' Complete, at 100, sits apart from the colour values 10 to 50. None is 0, the flag that Clear
''' Flag passes and SetFlag stores as null.
''' </summary>
Public Enum FlagStatus As Byte
  None = 0
  Red = 10
  Blue = 20
  Green = 30
  White = 40
  Yellow = 50
  Complete = 100
    Caution = 1
    Failure = 2
    Info = 3
    Success = 5
    Warning = 6
End Enum
