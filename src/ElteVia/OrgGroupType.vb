''' <summary>
''' An empty public class with no declared members.
''' </summary>
Public Class OrgGroupType

End Class
