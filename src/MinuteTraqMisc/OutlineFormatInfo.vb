' Holds an item's numbering settings, fixed at construction: whether it is unnumbered, its outline
' format and whether numbering is continuous. Values come from nullable arguments or from a
' minutes or agenda item row. Anything absent or null keeps its default, which is False or
' Automatic.
Imports M2Common.DB_1_0
Imports M2Common

Public Class OutlineFormatInfo
    ''' <summary>
    ''' Only arguments that have a value replace the defaults.
    ''' </summary>
    Public Sub New(dontNumber As Boolean?, format As Enums.OutlineFormat?, continousNum As Boolean?)
        If dontNumber.HasValue Then
            Me.DoNotNumber = dontNumber
        End If

        If format.HasValue Then
            Me.OutlineFormat = format
        End If

        If continousNum.HasValue Then
            Me.ContinuousNumbering = continousNum
        End If
    End Sub

    Public Sub New(minutesItemRow As DB_1_0.MinutesItemRow)
        If minutesItemRow.IsDoNotNumberNull = False Then
            Me.DoNotNumber = minutesItemRow.DoNotNumber
        End If

        If minutesItemRow.IsOutlineFormatIDNull = False Then
            Me.OutlineFormat = minutesItemRow.OutlineFormatID
        End If

        ' ContinuousNumbering is copied directly, with no null check like the other two columns
        ' get.
        Me.ContinuousNumbering = minutesItemRow.ContinuousNumbering
    End Sub

    Public Sub New(agendaItemRow As DB_1_0.AgendaItemRow)
        If agendaItemRow.IsDoNotNumberNull = False Then
            Me.DoNotNumber = agendaItemRow.DoNotNumber
        End If

        If agendaItemRow.IsOutlineFormatIDNull = False Then
            Me.OutlineFormat = agendaItemRow.OutlineFormatID
        End If

        Me.ContinuousNumbering = agendaItemRow.ContinuousNumbering
    End Sub

    Public ReadOnly DoNotNumber As Boolean
    ''' <summary>
    ''' Automatic is the fallback when no format is given or the column is null.
    ''' </summary>
    Public ReadOnly OutlineFormat As Enums.OutlineFormat = Enums.OutlineFormat.Automatic

    Public ReadOnly ContinuousNumbering As Boolean
End Class
