' Holds optional start and end dates; either may be Nothing.
Imports Newtonsoft.Json

Namespace Model.Abstraction
Public Class DateRange

    Public Property StartDate As Date?

    Public Property EndDate As Date?

End Class
End Namespace
