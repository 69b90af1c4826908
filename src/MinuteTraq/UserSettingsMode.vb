''' <summary>
''' Flags enum in which General and All share the value 1.
''' </summary>
<Flags()> _
Public Enum UserSettingsMode
    General = 1
    All = 1
End Enum
