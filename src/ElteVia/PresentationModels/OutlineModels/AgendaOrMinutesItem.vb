' Wraps an outline item as a typed lookup with its type and title, and turns it into an
' agenda-item or minutes-item Lookup by table type so it can be matched against a speaker-signup
' item's details.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.PresentationModels.SpeakerSignupModels

Namespace PresentationModels.OutlineModels
    Public Class AgendaOrMinutesItem

        Public Property Item As TypedLookup
        Public Property ItemType As Enums.MinutesItemType
        Public Property Title As String

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Copies the item's typed lookup, item type and title. A Nothing argument is not checked.
        ''' </summary>
        Public Sub New(agendaItem As IOutlineItem)

            Me.Item = agendaItem.ToTypedLookup
            Me.ItemType = agendaItem.ItemType
            Me.Title = agendaItem.GetItemTitle

        End Sub

        ''' <summary>
        ''' Returns Nothing unless Item is set and its table type is AgendaItem. The Lookup pairs
        ''' Item's ID with Title; GetMinutesItem does the same for MinutesItem.
        ''' </summary>
        Public Function GetAgendaItem() As Lookup

            If Me.Item IsNot Nothing AndAlso Me.Item.TableType = Enums.M2Table.AgendaItem Then
                Return New Lookup(Me.Item.ID, Me.Title)
            Else
                Return Nothing
            End If

        End Function

        Public Function GetMinutesItem() As Lookup

            If Me.Item IsNot Nothing AndAlso Me.Item.TableType = Enums.M2Table.MinutesItem Then
                Return New Lookup(Me.Item.ID, Me.Title)
            Else
                Return Nothing
            End If

        End Function

        ''' <summary>
        ''' Item has a single table type, so at most one branch can match. That branch compares IDs
        ''' with the detail's agenda or minutes lookup, read through IDOrDefault(0).
        ''' </summary>
        Public Function MatchesItem(item As SpeakerSignupItemOutlineView) As Boolean

            If item Is Nothing Then Return False

            If Me.GetAgendaItem IsNot Nothing AndAlso Me.GetAgendaItem.ID = item.Details.AgendaItem.IDOrDefault(0) Then
                Return True
            ElseIf Me.GetMinutesItem IsNot Nothing AndAlso Me.GetMinutesItem.ID = item.Details.MinutesItem.IDOrDefault(0) Then
                Return True
            Else
                Return False
            End If

        End Function

    End Class
End Namespace
