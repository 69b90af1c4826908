' An event's ID, date, title and type, with GetTitle joining them.
Imports M2Common
Imports MinuteTraqMisc.LookupModels

Namespace PresentationModels.MediaEventModels
Public Class MediaEventSummary
    Public ID As Integer
    Public [Date] As Date
    Public Title As String
    Public Type As Lookup

    ''' <summary>
    ''' Builds "Title-TypeName-date"; Type must be set.
    ''' </summary>
    Public Function GetTitle() As String
        Return $"{Title}-{Type.Name}-{Util.ToStandardDateFormat([Date])}"
    End Function

End Class
End Namespace
