' Holds counts keyed by gender plus a not-specified count, and keeps the given dictionary
' reference as it is.
Namespace Models.PresentationModels.GeneralModels

    Public Class GenderStatisticModel
        Inherits StatisticModel

        Public Sub New(NotSpecified As Integer, NumberByGender As IDictionary(Of String, Integer))
            mNotSpecified = NotSpecified
            mStatistic = NumberByGender
        End Sub
    End Class

End Namespace
