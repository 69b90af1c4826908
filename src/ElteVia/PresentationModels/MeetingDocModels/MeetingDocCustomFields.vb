Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Namespace PresentationModels.MeetingDocModels
Public Class MeetingDocCustomFields
    Public Property Text1 As String
    Public Property Text2 As String

    Public Property LookUp1 As Lookup   'from list
    Public Property LookUp2 As Lookup   'from list
    Public Property Lookup3 As Lookup  'from list
    Public Property LookUp4 As Lookup  'from list

    ''' <summary>
    ''' Date is a value type, so an unset Date1 or Date2 holds Date.MinValue, never Nothing.
    ''' </summary>
    Public Property Date1 As Date
    Public Property Date2 As Date

    Public Property User1 As Lookup   'from current user list
    Public Property User2 As Lookup   'from current user list

    Public Property Dept1 As Lookup   'from current dept list
    Public Property Dept2 As Lookup   'from current dept list

End Class
End Namespace
