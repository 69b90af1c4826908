' Default aliases Automatic (10). NotSpecified at 2 sits apart from the other values, and None is
' zero.
Namespace Enums
    Public Enum OutlineFormat
        None = 0
        Automatic = 10
        [Default] = Automatic ' an unset format, as in OutlineFormatInfo
        RomanNumeralUpper = 20
        RomanNumeralLower = 25
        LetterUpper = 40
        LetterLower = 45
        Number = 60
        NotSpecified = 2
    End Enum
End Namespace
