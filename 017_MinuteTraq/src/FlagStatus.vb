''' <summary>
''' Complete, at 100, sits apart from the colour values 10 to 50.
''' </summary>
Public Enum FlagStatus As Byte
  Red = 10
  Blue = 20
  Green = 30
  White = 40
  Yellow = 50
  Complete = 100
    Caution = 1
    Failure = 2
    Info = 3
    None = 4
    Success = 5
    Warning = 6
End Enum
