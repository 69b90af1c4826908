' A lookup with an ID and a name plus an IsMeetingGroup flag. The parameterless constructor leaves
' the flag False.
Namespace LookupModels
Public Class MeetingGroupLookupModel
    Inherits Lookup

    Public Sub New()
    End Sub

    Public Sub New(ID As Int64, Name As String, IsMeetingGroup As Boolean)
        MyBase.New(ID, Name)
        Me.IsMeetingGroup = IsMeetingGroup
    End Sub

    Public Property IsMeetingGroup As Boolean
End Class
End Namespace
