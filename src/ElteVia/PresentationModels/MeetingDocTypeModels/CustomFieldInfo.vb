' Holds the editable custom-field definitions for a meeting document type, grouped by kind into
' fixed-size arrays. The constructor fills every slot with a blank model, so callers can index a
' slot without checking it for Nothing first. GetLookupValuesByRefNum maps a reference number to a
' lookup or multi-select slot. RemoveBlanks prunes empty entries from those same two groups.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.Models.PresentationModels.CustomFieldModels


Namespace PresentationModels.MeetingDocTypeModels
Public Class CustomFieldInfo
    ''' <summary>
    ''' VB array bounds are upper indices, so (1) gives two slots and (3) gives four.
    ''' </summary>
    Public Property Text As MeetingDocCustomFieldEditModel() = New MeetingDocCustomFieldEditModel(1) {}
    Public Property Lookup As MeetingDocCustomFieldEditModel() = New MeetingDocCustomFieldEditModel(3) {}
    Public Property MultiSelect As MeetingDocCustomFieldEditModel() = New MeetingDocCustomFieldEditModel(3) {}
    Public Property [Date] As MeetingDocCustomFieldEditModel() = New MeetingDocCustomFieldEditModel(1) {}
    Public Property [User] As MeetingDocCustomFieldEditModel() = New MeetingDocCustomFieldEditModel(1) {}
    Public Property Department As MeetingDocCustomFieldEditModel() = New MeetingDocCustomFieldEditModel(1) {}

    Public Sub New()
        FillCustomFieldsWithBlank(Me.Text)
        FillCustomFieldsWithBlank(Me.Lookup)
        FillCustomFieldsWithBlank(Me.MultiSelect)
        FillCustomFieldsWithBlank(Me.[Date])
        FillCustomFieldsWithBlank(Me.User)
        FillCustomFieldsWithBlank(Me.Department)
    End Sub
    Private Sub FillCustomFieldsWithBlank(fields As MeetingDocCustomFieldEditModel())
        For i As Integer = 0 To fields.Length - 1
            If fields(i) Is Nothing Then fields(i) = New MeetingDocCustomFieldEditModel()
        Next
    End Sub
    Public Function GetLookupValuesByRefNum(refNum As Byte) As List(Of LookupWithInactive)
        ' Reference numbers 1 to 4 select Lookup(0) to Lookup(3), and 101 to 104 select
        ' MultiSelect(0) to MultiSelect(3); for example, refNum 102 gives index 1.
        If refNum >= 100 Then
            Return Me.MultiSelect(refNum - 101).LookupValues
        Else
            Return Me.Lookup(refNum - 1).LookupValues
        End If

    End Function

    Public Sub RemoveBlanks()
        RemoveBlanks(Me.Lookup)
        RemoveBlanks(Me.MultiSelect)
    End Sub
    Private Sub RemoveBlanks(fields As MeetingDocCustomFieldEditModel())
        For Each fld In fields
            ' A value is dropped when it is Nothing, or when it has no positive ID and an empty
            ' name; an unsaved entry with a typed name is kept.
            fld.LookupValues.RemoveAll(Function(v) v Is Nothing OrElse (v.ID <= 0 AndAlso M2Common.Util.IsNullOrEmpty(v.Name)))
        Next
    End Sub

End Class
End Namespace
