''' <summary>
''' Holds a year, month and day as plain integers, so it can carry parts that no real date allows,
''' such as all zeros. It becomes a real Date only when Date or ToString is called.
''' </summary>
Public Structure DateTimeZ
    Private miYear As Integer
    Private miMonth As Integer
    Private miDay As Integer

    Public ReadOnly Property [Date] As Date
        Get
            ' Math.Max raises each zero or negative part to 1, so (0,0,0) becomes 1/1/0001 instead
            ' of throwing. A part that is too large, such as month 13, still throws.
            Return New DateTime(Math.Max(Year, 1), Math.Max(Month, 1), Math.Max(Day, 1))
        End Get
    End Property

    Public Sub New(ByVal dDate As Date)
        miYear = dDate.Year
        miMonth = dDate.Month
        miDay = dDate.Day
    End Sub

    ''' <summary>
    ''' CInt converts each argument, so a numeric string or a boxed number is accepted. A value that
    ''' cannot be converted throws.
    ''' </summary>
    Public Sub New(ByVal iYear As Object, ByVal iMonth As Object, ByVal iDay As Object)
        miYear = CInt(iYear)
        miMonth = CInt(iMonth)
        miDay = CInt(iDay)
    End Sub


    Public ReadOnly Property Year() As Integer
        Get
            Return miYear
        End Get
    End Property

    ''' <summary>
    ''' Gives 1 in place of a zero or negative year, so it can be used directly to build a Date.
    ''' </summary>
    Public ReadOnly Property YearSafe() As Integer
        Get
            Return Math.Max(miYear, 1)
        End Get
    End Property

    Public ReadOnly Property Month() As Integer
        Get
            Return miMonth
        End Get
    End Property

    Public ReadOnly Property Day() As Integer
        Get
            Return miDay
        End Get
    End Property

    Public Function ToString(ByVal sFormat As String) As String
        Return [Date].ToString(sFormat)
    End Function

End Structure
