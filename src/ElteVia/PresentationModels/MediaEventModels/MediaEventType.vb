' Fields for an event type: ID, singular and plural names, date format, optional sort and inactive
' flag.
Imports MinuteTraqMisc

Namespace PresentationModels.MediaEventModels
Public Class MediaEventType
    Public ID As Short
    Public Name As String
    Public PluralName As String
    Public DateFormat As String
    Public Sort As Short?
    Public Inactive As Boolean
End Class
End Namespace
