''' <summary>
''' Four email send choices, numbered implicitly from 0 with Auto.
''' </summary>
Public Enum EmailSendOption
    Auto
    NoOff
    NoEdit
    MustEdit
End Enum
