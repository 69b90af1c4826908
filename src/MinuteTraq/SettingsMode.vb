<Flags()> _
Public Enum SettingsMode
    General = 1
    Agency = 2
    Agenda = 4
    Minutes = 8
    Letter = 16
    Admin = 32
    Resolutions = 64
    Clerk = 128
    ''' <summary>
    ''' All is 255, the Or of every flag from 1 to 128; adding a flag means raising it.
    ''' </summary>
    All = 255
    'IMPORTANT: Update the last one (or two) determines the total column span for the tab bar!
End Enum
