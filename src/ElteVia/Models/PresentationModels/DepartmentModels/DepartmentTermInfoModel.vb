' Holds a department's term rules and turns them into one sentence of display text through
' TermInfo. TermInfo checks the fields in a fixed order: duration first, then the unlimited flag,
' then the maximum term count with its lifetime and break options.
Imports MinuteTraqMisc.Utilities

Namespace Models.PresentationModels.DepartmentModels
    Public Class DepartmentTermInfoModel
        Private ReadOnly mTermDuration As Integer?
        Private ReadOnly mMaximumNumberOfTerms As Integer?
        Private ReadOnly mTermBreakMonth As Integer?
        Private ReadOnly mNotLimited As Boolean
        Private ReadOnly mIsLifeTime As Boolean
        Friend Sub New()
        End Sub

        Public ReadOnly Property TermInfo As String
            Get
                Dim termInfoText As New Text.StringBuilder()
                ' Without a duration no text is produced at all, whatever the other fields hold.
                If Not mTermDuration.HasValue Then
                    Return String.Empty
                End If
                termInfoText.Append(TextUtility.GetMonthsToYears(mTermDuration.Value, False) & " Terms")
                ' NotLimited is checked before the maximum, so it wins even when a maximum is also
                ' stored.
                If mNotLimited Then
                    Return termInfoText.Append(", unlimited number of Terms.").ToString
                End If
                If mMaximumNumberOfTerms.HasValue Then
                    termInfoText.AppendFormat(", limited to {0} ", mMaximumNumberOfTerms.Value)
                    ' Lifetime returns before the break text, so mTermBreakMonth is ignored for
                    ' lifetime limits; a maximum of 1 drops the plural s, giving ", limited to 1
                    ' Term for Lifetime."
                    If mIsLifeTime Then
                        Return termInfoText.Append("Term" & If(mMaximumNumberOfTerms.Value = 1, String.Empty, "s") & " for Lifetime.").ToString()
                    End If
                    termInfoText.Append("Consecutive Term" & If(mMaximumNumberOfTerms.Value = 1, String.Empty, "s"))
                    ' Break text is reached only when a maximum exists; with a duration but
                    ' neither a maximum nor NotLimited, the result is just the duration, " Terms"
                    ' and a period.
                    If mTermBreakMonth.HasValue Then
                        termInfoText.AppendFormat(", then {0} break", TextUtility.GetMonthsToYears(mTermBreakMonth.Value, False))
                    End If
                End If
                Return termInfoText.Append(".").ToString()
            End Get
        End Property

        Public ReadOnly Property TermDuration As Integer?
            Get
                Return Me.mTermDuration
            End Get
        End Property
        Public ReadOnly Property MaximumNumberOfTerms As Integer?
            Get
                Return Me.mMaximumNumberOfTerms
            End Get
        End Property
        Public ReadOnly Property TermBreakMonth As Integer?
            Get
                Return Me.mTermBreakMonth
            End Get
        End Property
        Public ReadOnly Property NotLimited As Boolean
            Get
                Return Me.mNotLimited
            End Get
        End Property
        Public ReadOnly Property IsLifeTime As Boolean
            Get
                Return Me.mIsLifeTime
            End Get
        End Property
    End Class
End Namespace
