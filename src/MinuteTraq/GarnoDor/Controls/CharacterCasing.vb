' Casing modes, with Normal as 0 and thus the default.
Namespace GarnoDor.Controls
Public Enum CharacterCasing
    Proper = 3
    Upper = 2
    Lower = 1
    Normal = 0
End Enum
End Namespace
