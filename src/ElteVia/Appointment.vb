''' <summary>
''' An empty public class holding no data and defining no behavior.
''' </summary>
Public Class Appointment

End Class
