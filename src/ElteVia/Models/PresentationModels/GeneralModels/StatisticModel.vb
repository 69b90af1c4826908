' Base for count statistics. Subclass constructors fill a label-to-count dictionary and a
' not-specified count, and this class exposes both as read-only properties.
Namespace Models.PresentationModels.GeneralModels

    Public MustInherit Class StatisticModel
        ''' <summary>
        ''' Stays Nothing unless a subclass constructor assigns it.
        ''' </summary>
        Protected mStatistic As IDictionary(Of String, Integer)
        Protected mNotSpecified As Integer

        Public ReadOnly Property NotSpecified As Integer
            Get
                Return mNotSpecified
            End Get
        End Property

        Public ReadOnly Property Statistic As IDictionary(Of String, Integer)
            Get
                Return mStatistic
            End Get
        End Property


    End Class

End Namespace
