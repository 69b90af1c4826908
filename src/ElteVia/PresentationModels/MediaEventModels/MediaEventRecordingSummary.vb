' Fields for one media event recording: its ID, date, title, type lookup and short media model.
Imports ElteVia.PresentationModels.MediaModels
Imports MinuteTraqMisc.LookupModels

Namespace PresentationModels.MediaEventModels
Public Class MediaEventRecordingSummary

    Public ID As Integer
    Public [Date] As Date
    Public Title As String
    Public Type As Lookup
    Public Media As MediaShortModel

End Class
End Namespace
