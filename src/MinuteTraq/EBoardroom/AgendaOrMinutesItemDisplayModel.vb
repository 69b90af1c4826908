Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.PresentationModels.OutlineModels

Namespace EBoardroom
''' <summary>
''' One topic row of the kiosk's item selection grid (columns Selected, SelectedImage, Title).
''' </summary>
Public Class AgendaOrMinutesItemDisplayModel

    Public Property Selected As Boolean
    Public Property SelectedImage As Image
    Public Property Title As String
    Public Property Item As TypedLookup
    Public Property ItemType As Enums.MinutesItemType

    Public Sub New(item As AgendaOrMinutesItem)
        Me.Item = item.Item
        Me.ItemType = item.ItemType
        Me.Title = item.Title
    End Sub

    ''' <summary>
    ''' A speaker can be for or against only an item the board acts on; sections, statements and
    ''' the like take a comment alone.
    ''' </summary>
    Public Function CanHavePosition() As Boolean
        Select Case ItemType
            Case Enums.MinutesItemType.Resolution, Enums.MinutesItemType.PublicHearing, Enums.MinutesItemType.MinutesAcceptance,
                 Enums.MinutesItemType.Motion, Enums.MinutesItemType.ConsentAgenda
                Return True
            Case Else
                Return False
        End Select
    End Function

End Class
End Namespace
