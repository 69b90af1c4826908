' Pairs a position lookup with its department lookup.
Imports MinuteTraqMisc.LookupModels

Namespace Models.PresentationModels.PositionModels.ApiModels
    Public Class PositionShortModel
        Public Property Position As Lookup
        Public Property Department As Lookup
    End Class
End Namespace
