' One Boolean flag per document attribute: body, sponsor, project, functional category and
' financial impact.
Namespace PresentationModels.MeetingDocTypeModels
Public Class DocTypeRequirements
    Public Property Body As Boolean
    Public Property Sponsor As Boolean
    Public Property Project As Boolean
    Public Property FunctionalCategory As Boolean
    Public Property FinancialImpact As Boolean

End Class
End Namespace
