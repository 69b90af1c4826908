''' <summary>
''' An empty public class that declares no members.
''' </summary>
Public Class UserDepartment

End Class
