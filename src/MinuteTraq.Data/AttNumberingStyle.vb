Imports System.Diagnostics.CodeAnalysis

''' <summary>
''' Specifies the numbering style for an attachment.
''' </summary>
''' <remarks>Each enum value's underlying value is used to normalize sorting. 
''' DO NOT CHANGE THE UNDERLYING VALUES!</remarks>
<SuppressMessage("Microsoft.Design", "CA1008:EnumsShouldHaveZeroValue")>
Public Enum AttachmentNumberingFormat As Byte
  ''' <summary>
  ''' Byte-backed, so any new value must stay within 0 to 255. None is 0, the default.
  ''' </summary>
  None = 0
  Standard = 4
  Full = 6
  SequentialNumbers = 10
  SequentialLetters = 12
    Letter = SequentialLetters
    Number = Standard
    NumberSeq = SequentialNumbers
    Number_Full = Full
End Enum
