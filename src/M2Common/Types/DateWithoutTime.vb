Imports System.Globalization

''' <summary>
''' A calendar date without a time of day. Its text form is "yyyy-MM-dd", which New(String) reads
''' back; it converts to a Date at midnight.
''' </summary>
<Serializable>
Public Structure DateWithoutTime

    Private ReadOnly mDate As Date

    Public Sub New(ByVal value As Date)
        mDate = value.Date
    End Sub

    ''' <summary>
    ''' Reads a date in invariant form ("2024-03-05", "2024-03-05T10:00:00", "03/05/2024"); any
    ''' time of day is dropped.
    ''' </summary>
    Public Sub New(ByVal text As String)
        mDate = Date.Parse(text, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces).Date
    End Sub

    Public ReadOnly Property [Date] As Date
        Get
            Return mDate
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return mDate.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
    End Function

    Public Overloads Function ToString(ByVal format As String) As String
        Return mDate.ToString(format)
    End Function

    Public Shared Widening Operator CType(ByVal value As DateWithoutTime) As Date
        Return value.mDate
    End Operator

    Public Shared Narrowing Operator CType(ByVal value As Date) As DateWithoutTime
        Return New DateWithoutTime(value)
    End Operator

End Structure
