''' <summary>
''' An empty public class; it declares no properties or methods.
''' </summary>
Public Class AppointmentSuggestionDto

End Class
