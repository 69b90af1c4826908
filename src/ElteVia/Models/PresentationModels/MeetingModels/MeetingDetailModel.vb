' Defines two meeting detail models with identical members, each able to build a one-line
' description from its date, department and type.
Imports M2Common
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.PresentationModels.MeetingModels

Namespace Models.PresentationModels.MeetingModels
Public Class MeetingDetailModel
    Public Property ID As Integer
    Public Property Department As MeetingGroupLookupModel
    Public Property [Date] As Date
    Public Property Type As Lookup
    Public Property Location As MeetingLocationShortModel
    Public Property Status As M2Common.MeetingStatus

    Public Function GetDescription() As String
        ' Joins the standardized date, department name and type name with " - ", so a department
        ' "Council" and type "Regular" give "<date> - Council - Regular"; Department and Type must
        ' not be Nothing.
        Return Util.ToStandardDateFormat(Me.Date) & " - " & Department.Name & " - " & Me.Type.Name
    End Function

End Class

Public Class MeetingDetailModelWithMeetingType
    Public Property ID As Integer
    Public Property Department As MeetingGroupLookupModel
    Public Property [Date] As Date
    Public Property Type As Lookup
    Public Property Location As MeetingLocationShortModel
    Public Property Status As M2Common.MeetingStatus

    Public Function GetDescription() As String
        Return Util.ToStandardDateFormat([Date]) & " - " & Department.Name & " - " & Type.Name
    End Function
End Class

End Namespace
