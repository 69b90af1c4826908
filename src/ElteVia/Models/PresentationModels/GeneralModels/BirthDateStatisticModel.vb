' Sums integer-keyed counts into five fixed range buckets for a statistic, and keeps the
' not-specified count apart from them.
Namespace Models.PresentationModels.GeneralModels

    Public Class BirthDateStatisticModel
        Inherits StatisticModel

        Public Sub New(Undefined As Integer, Dict As IDictionary(Of Integer, Integer))
            mNotSpecified = Undefined
            mStatistic = New Dictionary(Of String, Integer)()
            If Dict IsNot Nothing Then
                ' Each bucket adds up the values of the keys in its range, so {25:3, 29:1, 45:2}
                ' gives "<29"=4, "40-49"=2 and 0 for the other buckets; a null dictionary leaves
                ' the statistic empty with no buckets at all.
                mStatistic.Add("<29", Dict.Where(Function(X) X.Key <= 29).Sum(Function(X) X.Value))
                mStatistic.Add("30-39", Dict.Where(Function(X) X.Key >= 30 AndAlso X.Key <= 39).Sum(Function(X) X.Value))
                mStatistic.Add("40-49", Dict.Where(Function(X) X.Key >= 40 AndAlso X.Key <= 49).Sum(Function(X) X.Value))
                mStatistic.Add("50-59", Dict.Where(Function(X) X.Key >= 50 AndAlso X.Key <= 59).Sum(Function(X) X.Value))
                mStatistic.Add(">60", Dict.Where(Function(X) X.Key >= 60).Sum(Function(X) X.Value))
            End If

        End Sub
    End Class

End Namespace
