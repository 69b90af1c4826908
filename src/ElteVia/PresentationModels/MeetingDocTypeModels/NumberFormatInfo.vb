' Carries the prefix, format string and reset policy used for a document type's formal numbers.
Imports MinuteTraqMisc.Enums
Namespace PresentationModels.MeetingDocTypeModels
Public Class NumberFormatInfo
    Public Property Prefix As String
    Public Property Format As String
    Public Property ResetPolicy As MinuteTraqMisc.Enums.FormalNumberResetPolicy
End Class
End Namespace
