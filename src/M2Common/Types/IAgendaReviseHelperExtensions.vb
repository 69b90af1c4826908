Public Module IAgendaReviseHelperExtensions

    ''' <summary>
    ''' True when the agenda was generated again after it was published, up to the end of the
    ''' meeting day: a published agenda that changed before its meeting counts as revised.
    ''' dNow defaults to the current time.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function AgendaUpdatedSincePublished(ByVal oHelper As IAgendaReviseHelper, Optional ByVal dNow As Date? = Nothing) As Boolean
        If oHelper Is Nothing Then Return False
        Dim dGenerated As Date? = oHelper.AgendaGenerated
        Dim dPublished As Date? = oHelper.AgendaPublished
        If Not dGenerated.HasValue OrElse Not dPublished.HasValue Then Return False
        If dGenerated.Value <= dPublished.Value Then Return False
        Dim dCompare As Date = If(dNow.HasValue, dNow.Value, Date.Now)
        Return dCompare.Date <= oHelper.MeetingDate.Date
    End Function

End Module
