Imports M2Common.Model.Abstraction

''' <summary>
''' Base class to convert text items passed around in the system (both integer, date, etc) to specific numbers used by the code.
''' </summary>
Public Class Identifier
    Private msText As String
    Public ReadOnly Property Text As String
        Get
            Return msText
        End Get
    End Property
    ''' <summary>
    ''' If possible, returns the text converted to an integer (aka 'long') number.
    ''' </summary>
    Public ReadOnly Property ID() As Long
        Get
            ' Text that is not a number gives 0, and callers treat 0 as "not found".
            Return Util.TryParseInteger(msText, 0)
        End Get
    End Property

    Public Sub New(sText As String)
        msText = sText
    End Sub

    Public Sub New(id As Long)
        msText = id.ToString
    End Sub

    ''' <summary>
    ''' Get the text as an enumerated value, then return the ID of that item
    ''' </summary>
    Public Function GetIDAsEnumeration(Of EnumType As Structure)() As Long
        Try
            ' Enum.Parse accepts a member name and also numeric text, so "5" gives 5 even when
            ' no member has that value.
            Return [Enum].Parse(GetType(EnumType), msText)
        Catch ex As Exception
            ' Parse failures, including Nothing or empty text, fall back to the numeric
            ' reading.
            Return ID
        End Try
    End Function

    Public Function GetIDFromName(oSQLExecutor As ISQLExecutor, sTable As String, sIDColumn As String, ParamArray sNameColumns As String()) As Long
        ' Each name column is compared to the same @Name parameter and the comparisons are
        ' joined with OR, so a match on any one column counts.
        Dim oCommand As New SqlClient.SqlCommand("SELECT " & sIDColumn & " FROM " + sTable + " WHERE " + Util.StringJoin(sNameColumns.Select(Function(sCol) sCol & " = @Name"), " OR "))
        oCommand.Parameters.AddWithValue("@Name", msText)
        Dim dt As DataTable = oSQLExecutor.SQLExec(oCommand)
        ' No matching row gives 0, the same as an unknown ID.
        If dt.Rows.Count = 0 Then
            Return 0
        Else
            ' With several matches the first row wins. Without an ORDER BY, which row that is
            ' has no fixed rule.
            Return dt.Rows(0).Item(0)
        End If
    End Function

    ''' <summary>
    ''' If possible, return the text as a date.
    ''' </summary>
    Public Function InterpretAsDate(Optional sText As String = "") As DateRange
        If Util.Empty(sText) Then sText = msText
        ' Splits at the first "~" into a start part and an end part. A leading or trailing "~"
        ' skips the split, so parsing falls through and returns Nothing.
        If sText.Contains("~") AndAlso Not sText.StartsWith("~") AndAlso Not sText.EndsWith("~") Then
            Dim oStartDate = InterpretAsDate(sText.Substring(0, sText.IndexOf("~")))
            Dim oEndDate = InterpretAsDate(sText.Substring(sText.IndexOf("~") + 1))
            If oStartDate IsNot Nothing AndAlso oEndDate IsNot Nothing Then
                ' Start comes from the first part and the exclusive end from the second. For
                ' example, "yyyy-3~yyyy-5" covers March through the end of May. If either half
                ' fails, the whole text is parsed and gives Nothing.
                Return New DateRange With {.StartDate = oStartDate.StartDate, .EndDate = oEndDate.EndDate}
            End If
        End If
        Dim dt As Date
        ' The full-date format is tried first. M and d accept one or two digits.
        If Date.TryParseExact(sText, "yyyy-M-d", Nothing, Globalization.DateTimeStyles.None, dt) Then
            ' EndDate is exclusive: a day runs to the next midnight, a month to the first of
            ' the next month, and a year to the next New Year.
            Return New DateRange With {.StartDate = dt, .EndDate = dt.AddDays(1)}
        ElseIf Date.TryParseExact(sText, "yyyy-M", Nothing, Globalization.DateTimeStyles.None, dt) Then
            Return New DateRange With {.StartDate = dt, .EndDate = dt.AddMonths(1)}
        ElseIf Date.TryParseExact(sText, "yyyy", Nothing, Globalization.DateTimeStyles.None, dt) Then
            Return New DateRange With {.StartDate = dt, .EndDate = dt.AddYears(1)}
        Else
            Return Nothing
        End If
    End Function

End Class
