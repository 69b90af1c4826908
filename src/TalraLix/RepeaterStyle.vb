''' <summary>
''' Two repeater layouts; Paragraph is value 0, the enum's default.
''' </summary>
Friend Enum RepeaterStyle
  Paragraph
  Inline
End Enum
