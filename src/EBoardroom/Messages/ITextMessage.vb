' Assembly-only contract exposing a readable and writable string, TextValue.
Namespace Messages

Friend Interface ITextMessage

  Property TextValue() As String

End Interface

End Namespace
