' Models one speaker's signup entry in a meeting outline, with separate autofill flags and sort
' orders for the agenda and minutes sides, chosen by a table type. The ID is stored on Details.
' IsSameItem, MergeNewValue, Value and WasDeleted let a merge routine pair a local copy with
' another copy, even when one side still has a negative ID. A deletion is recorded by setting
' AutofillMinutes to False rather than in a field of its own. The extension module adds an unsaved
' check and ordering by either sort field.
Imports MinuteTraqMisc.LookupModels
Imports MinuteTraqMisc.Enums
Imports M2Common
Imports MinuteTraqMisc
Namespace PresentationModels.SpeakerSignupModels
Public Class SpeakerSignupItemOutlineView
    Implements IHasTimestamp, IWithIDLong, IMergeable(Of SpeakerSignupItemOutlineView), IWithFileTokens
    Public Property SpeakerID As Integer
    ''' <summary>
    ''' Created non-null so that the ID property, which reads and writes Details.ID, works on a
    ''' fresh instance; replacing Details also replaces the ID.
    ''' </summary>
    Public Property Details As New SpeakerSignupItemDetail

    Public Property AutofillAgenda As Boolean?
    Public Property AutofillMinutes As Boolean?
    Public Property AgendaSort As Short?
    Public Property MinutesSort As Short?
    Public Property StartTime As Date? Implements IHasTimestamp.StartTime
    Public Property Duration As Nullable(Of Integer) Implements IHasTimestamp.Duration
    Public Property MediaPosition As Decimal? Implements IHasTimestamp.MediaPosition
    Public Property ClerkAgendaCommentsFile As FileToken
    Public Property ClerkMinutesCommentsFile As FileToken
    ''' <summary>
    ''' Agenda and its checkout-options table share AgendaSort, and minutes and its checkout-options
    ''' table share MinutesSort; every other table gives Nothing.
    ''' </summary>
    Public Function GetSortOrder(ByVal tableType As M2Common.M2Table) As Short?
        Select Case tableType
            Case M2Common.M2Table.agenda
                Return AgendaSort
            Case M2Common.M2Table.agendacheckoutoptions
                Return AgendaSort
            Case M2Common.M2Table.minutes
                Return MinutesSort
            Case M2Common.M2Table.minutescheckoutoptions
                Return MinutesSort
            Case Else
                Return Nothing
        End Select
    End Function
    Public Function GetAutoFillAgendaOrMinutes(ByVal tableType As M2Common.M2Table) As Boolean?
        Select Case tableType
            Case M2Common.M2Table.agenda
                Return AutofillAgenda
            Case M2Common.M2Table.agendacheckoutoptions
                Return AutofillAgenda
            Case M2Common.M2Table.minutes
                Return AutofillMinutes
            Case M2Common.M2Table.minutescheckoutoptions
                Return AutofillMinutes
        End Select
        Return Nothing
    End Function
    ''' <summary>
    ''' Unlisted tables leave both flags unchanged without error. Writing AutofillMinutes here also
    ''' changes what WasDeleted reports.
    ''' </summary>
    Public Sub SetAutoFillAgendaOrMinutes(ByVal tableType As M2Common.M2Table, value As Boolean?)
        Select Case tableType
            Case M2Common.M2Table.agenda
                AutofillAgenda = value
            Case M2Common.M2Table.agendacheckoutoptions
                AutofillAgenda = value
            Case M2Common.M2Table.minutes
                AutofillMinutes = value
            Case M2Common.M2Table.minutescheckoutoptions
                AutofillMinutes = value
        End Select
    End Sub
    Public ReadOnly Property HasSpoken As Boolean
        Get
            Return StartTime IsNot Nothing
        End Get
    End Property
    Public Property ID As Long Implements IWithIDLong.ID
        Get
            Return Details.ID
        End Get
        Set(value As Long)
            Details.ID = value
        End Set
    End Property

    ''' <summary>
    ''' Equal IDs always match. Otherwise a match needs one ID above zero and the other below, plus
    ''' the same SpeakerID and the same IDOrDefault(Nothing) values for the agenda and minutes
    ''' items. For example, ID 5 and ID -3 with an equal speaker and equal linked items match, while
    ''' -3 and -4 never do.
    ''' </summary>
    Public Function IsSameItem(other As IMergeable(Of SpeakerSignupItemOutlineView)) As Boolean Implements IMergeable(Of SpeakerSignupItemOutlineView).IsSameItem
        If ID = other.Value.ID Then
            Return True
        End If
        If (ID > 0 AndAlso other.Value.ID < 0) Or (ID < 0 And other.Value.ID > 0) Then
            If SpeakerID <> other.Value.SpeakerID Then
                Return False
            End If
            If Details.AgendaItem.IDOrDefault(Nothing) <> other.Value.Details.AgendaItem.IDOrDefault(Nothing) Then
                Return False
            End If
            If Details.MinutesItem.IDOrDefault(Nothing) <> other.Value.Details.MinutesItem.IDOrDefault(Nothing) Then
                Return False
            End If
            Return True
        End If
        Return False
    End Function


    ''' <summary>
    ''' Mutates and returns other. Its StartTime is always overwritten with this one's, even with
    ''' Nothing, and its ID is replaced only when this ID is positive, so a positive ID wins over a
    ''' negative one.
    ''' </summary>
    Public Function MergeNewValue(other As IMergeable(Of SpeakerSignupItemOutlineView)) As IMergeable(Of SpeakerSignupItemOutlineView) Implements IMergeable(Of SpeakerSignupItemOutlineView).MergeNewValue
        other.Value.StartTime = StartTime
        If Value.ID > 0 Then
            other.Value.ID = ID
        End If

        Return other
    End Function

    ''' <summary>
    ''' Kept out of JSON output, as SpeakerSignupOutlineView's self-returning property is.
    ''' </summary>
    <Newtonsoft.Json.JsonIgnore>
    Public ReadOnly Property Value As SpeakerSignupItemOutlineView Implements IMergeable(Of SpeakerSignupItemOutlineView).Value
        Get
            Return Me
        End Get
    End Property

    ''' <summary>
    ''' True exactly when AutofillMinutes is False; Nothing and True both read as not deleted.
    ''' Setting True stores False, while setting False turns a stored False into Nothing and leaves
    ''' True as it is.
    ''' </summary>
    Public Property WasDeleted As Boolean Implements IMergeable(Of SpeakerSignupItemOutlineView).WasDeleted
        Get
            Return Not AutofillMinutes.GetValueOrDefault(True)
        End Get
        Set(value As Boolean)
            If value Then
                AutofillMinutes = False
                Return
            End If
            If Not AutofillMinutes.GetValueOrDefault(True) Then
                AutofillMinutes = Nothing
            End If
        End Set
    End Property

    Public Function GetFiles() As System.Collections.Generic.IEnumerable(Of MinuteTraqMisc.FileToken) Implements MinuteTraqMisc.IWithFileTokens.GetFiles
        ' Returns zero, one or two tokens, agenda file first, skipping any that are unset.
        Dim files As New List(Of FileToken)
        If ClerkAgendaCommentsFile IsNot Nothing Then files.Add(ClerkAgendaCommentsFile)
        If ClerkMinutesCommentsFile IsNot Nothing Then files.Add(ClerkMinutesCommentsFile)
        Return files
    End Function
End Class

Public Module Extensions
    <System.Runtime.CompilerServices.Extension>
    Public Function IsUnsaved(item As SpeakerSignupItemOutlineView) As Boolean
        ' True when either linked item's IDOrDefault(Nothing) value is below zero; both sides are
        ' evaluated because Or does not short-circuit.
        Return item.Details.AgendaItem.IDOrDefault(Nothing) < 0 Or item.Details.MinutesItem.IDOrDefault(Nothing) < 0
    End Function
    <System.Runtime.CompilerServices.Extension>
    Public Function Sort(items As IEnumerable(Of SpeakerSignupItemOutlineView), agendaOrMinutes As MinuteTraqMisc.Enums.M2Table) As IEnumerable(Of SpeakerSignupItemOutlineView)
        ' Only agenda selects AgendaSort; every other value, agenda checkout options included,
        ' sorts by MinutesSort. Missing sort values count as 0, and OrderBy keeps ties in input
        ' order.
        If agendaOrMinutes = MinuteTraqMisc.Enums.M2Table.agenda Then
            Return items.OrderBy(Function(i) i.AgendaSort.GetValueOrDefault)
        Else
            Return items.OrderBy(Function(i) i.MinutesSort.GetValueOrDefault)
        End If
    End Function
End Module

End Namespace
