' Groups appointment positions under one board lookup for the view-and-edit screens. A public
' parameterless constructor serves model binding, and two Friend constructors build it inside the
' assembly. One of those wraps a single position in a new one-item collection.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports System.Collections.ObjectModel
Imports System.Collections.Generic

Namespace Models.PresentationModels.AppointmentModels
    Public Class AppointmentViewEditModel
        Public Property Positions() As ICollection(Of AppointmentPositionModel)
        Public Property Board() As Lookup

        ''' <summary>
        ''' Friend, so code outside this assembly can neither read nor set Priority.
        ''' </summary>
        Friend Property Priority() As Integer?

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Keeps the caller's collection reference rather than a copy.
        ''' </summary>
        Friend Sub New(ByVal Positions As ICollection(Of AppointmentPositionModel), ByVal BoardLookup As Lookup)
            Me.Positions = Positions
            Me.Board = BoardLookup
        End Sub

        Friend Sub New(ByVal Position As AppointmentPositionModel, ByVal BoardLookup As Lookup)
            Me.Positions = New Collection(Of AppointmentPositionModel) From {Position}
            Me.Board = BoardLookup
        End Sub

    End Class
End Namespace
