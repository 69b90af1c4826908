' Holds counts keyed by ethnicity plus a not-specified count, and keeps the given dictionary
' reference as it is.
Namespace Models.PresentationModels.GeneralModels

    Public Class EthnicityStatisticModel
        Inherits StatisticModel

        Public Sub New(NotSpecified As Integer, NumberByEthnicity As IDictionary(Of String, Integer))
            mNotSpecified = NotSpecified
            mStatistic = NumberByEthnicity
        End Sub
    End Class

End Namespace
