' Mutable summary of a distribution list: its ID, its name, a web signup flag, and the owning
' department as a Lookup.
Imports MinuteTraqMisc.LookupModels

Namespace Models.PresentationModels.DistributionListModels

    Public Class DistributionListSummaryView

        Property ID As Integer

        Property Name As String

        Public Property AllowWebSignup As Boolean

        Property OwnerDepartment As Lookup
    End Class
End Namespace
