' Enumerations for control options: underline styles, time units for spin steps, and input
' validation kinds.
Namespace GarnoDor.Controls
Public Enum UnderlineType
    None
    Standard
    Squiggle
End Enum

Public Enum SpinIncrement
    None
    Second
    Minute
    Hour
    Day
    Week
    Month
    Year
End Enum

''' <summary>
''' Type of validation
''' </summary>
''' <remarks></remarks>
Public Enum Validators
    None

    URL

    Email
End Enum
End Namespace
