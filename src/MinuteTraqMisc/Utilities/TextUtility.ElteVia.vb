Namespace Utilities
    ''' <summary>
    ''' Text helpers for short display forms (022 ElteVia's department and vacancy models).
    ''' </summary>
    Public NotInheritable Class TextUtility

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Cuts text longer than maxLength to maxLength characters and adds the suffix:
        ''' ("Standing Committee", 15, "...") gives "Standing Commit...". Shorter text and Nothing
        ''' come back unchanged.
        ''' </summary>
        Public Shared Function CutText(text As String, maxLength As Integer, suffix As String) As String
            Return M2Common.Util.TrimLongString(text, Math.Max(0, maxLength), suffix)
        End Function

        ''' <summary>
        ''' A number of months in words, whole years as years: 24 gives "2 Years", 18 gives
        ''' "1 Year 6 Months", 1 gives "1 Month". shortForm writes "2 Yrs", "6 Mos".
        ''' </summary>
        Public Shared Function GetMonthsToYears(months As Integer, shortForm As Boolean) As String
            Dim iYears As Integer = months \ 12
            Dim iMonths As Integer = months Mod 12
            Dim oParts As New List(Of String)
            If iYears > 0 Then oParts.Add(iYears & " " & Unit(iYears, If(shortForm, "Yr", "Year")))
            If iMonths > 0 OrElse iYears = 0 Then oParts.Add(iMonths & " " & Unit(iMonths, If(shortForm, "Mo", "Month")))
            Return String.Join(" ", oParts)
        End Function

        Private Shared Function Unit(count As Integer, singular As String) As String
            Return If(count = 1, singular, singular & "s")
        End Function

    End Class
End Namespace
