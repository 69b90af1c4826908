' Turns text into a meeting range: text in the form "yyyy-M-d", "yyyy-M" or "yyyy", or two of
' these joined by "~", becomes an explicit start and end range; anything else is read as a
' MeetingRangeType.
Imports M2Common.Model.Abstraction

Public Class MeetingRangeIdentifier
    Inherits Identifier

    Public Sub New(sText As String)
        MyBase.New(sText)
    End Sub

    Public Sub New(id As Long)
        MyBase.New(id.ToString)
    End Sub

    Public Function GetMeetingRange() As MeetingRange
        Dim oDateRange = InterpretAsDate()
        If oDateRange IsNot Nothing Then
            Return New Model.Abstraction.MeetingRange(oDateRange.StartDate, oDateRange.EndDate)
        Else
            ' Text that is neither a date nor a MeetingRangeType name falls back to its integer
            ' value, or to zero.
            Dim iID As Integer = GetIDAsEnumeration(Of MeetingRangeType)()
            Return New Model.Abstraction.MeetingRange(iID)
        End If
    End Function

End Class
