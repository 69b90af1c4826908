''' <summary>
''' Complete, at 100, sits apart from the colour values 10 to 50. None is 0, the flag that Clear
''' Flag passes and SetFlag stores as null. The names the Minutes Maker's tree picks its flag icons
''' by are the stored colours: Failure is Red, Info Blue, Success Green, Warning Yellow; Caution
''' matches no colour left.
''' </summary>
Public Enum FlagStatus As Byte
  None = 0
  Red = 10
    Info = 20 ' Info and Warning are declared before Blue and Yellow so that ToString gives the colours
  Blue = 20
  Green = 30
  White = 40
    Warning = 50
  Yellow = 50
  Complete = 100
    Caution = 1
    Failure = Red
    Success = Green
End Enum
