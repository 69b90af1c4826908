Option Compare Text

Imports System.Text.RegularExpressions

''' <summary>
''' An official file number: a sequence Number, packed into a 19-digit Long together with date
''' digits according to the file type's reset policy, then rendered with the type's format.
''' </summary>
Public Class FormalNumber

    Public Number As Long

    'calendar date and the operating year don't always match up.
    'when this file is opened on 4/1/14, then close of business for the operating year is 4/1/15.
    'for example, ordinances must go into the OY folder of the next fiscal year, not the entered on date year!
    Private mCalendarDate As DateTimeZ
    ''' <summary>
    ''' Must be 1-12, because OperatingYear builds a Date from it.
    ''' </summary>
    Private miOperatingYearMonth As Integer 'the month of the year that the operating year starts

    Private moLegiFileType As DB_1_0.LegiFileTypeRow
    Private moDept As DB_1_0.DepartmentRow

    Public ReadOnly Property CalendarDate() As DateTimeZ
        Get
            Return mCalendarDate
        End Get
    End Property

    Public ReadOnly Property OperatingYear() As Date
        Get
            ' With start month 8: March 2013 gives 8/1/2012, and September 2013 gives 8/1/2013.
            Dim dOperatingYear As New Date(CalendarDate.YearSafe, miOperatingYearMonth, 1) 'the year that this number corresponds to, based on the start month of the file. Files for the 2012-2013 operating year start 8/1/2012. THere is no month option.

            If CalendarDate.Month >= miOperatingYearMonth Then
                If dOperatingYear.Year > 1 Then
                    Return dOperatingYear
                Else
                    Return dOperatingYear
                End If
            Else
                'the operating year started at the date matching CalendarDate month for the previous calendar year. so what was the ACTUAL operating year?
                If dOperatingYear.Year > 1 Then
                    Return dOperatingYear.Date.AddYears(-1)
                Else
                    Return dOperatingYear
                End If
            End If

        End Get
    End Property

    Public Sub New(ByVal iOperatingYearStart As Integer, ByVal oLegiFileType As DB_1_0.LegiFileTypeRow, ByVal oDept As DB_1_0.DepartmentRow, ByVal oDate As DateTimeZ)
        Me.New(iOperatingYearStart, oLegiFileType, oDept, Nothing, oDate)
    End Sub

    Public Sub New(ByVal iOperatingYearMonth As Integer, ByVal oLegiFileType As DB_1_0.LegiFileTypeRow, ByVal oDept As DB_1_0.DepartmentRow, ByVal newValue As Long?, ByVal oDate As DateTimeZ)
        miOperatingYearMonth = iOperatingYearMonth
        moLegiFileType = oLegiFileType
        moDept = oDept
        mCalendarDate = oDate
        If newValue.HasValue Then
            Value = newValue.Value
        End If
    End Sub

    Public Sub New(ByVal iOperatingYearMonth As Integer, ByVal oResolution As DB_1_0.ResolutionRow, ByVal oDate As DateTimeZ)
        Me.New(iOperatingYearMonth, oResolution.LegiFileTypeRow, oResolution.DepartmentRowByDepartmentResolution, oDate)
        ' A stored number replaces the date that was passed in. If the number has no date, the
        ' date becomes 0/0/0.
        If Not oResolution.IsResolutionNumNull Then
            If Not oResolution.IsResolutionNumDateNull Then
                mCalendarDate = New DateTimeZ(oResolution.ResolutionNumDate)
            Else
                mCalendarDate = New DateTimeZ(0, 0, 0)
            End If

            ' Only the last 11 of the 19 digits hold the sequence. For example,
            ' 2014000000000000042 gives 42.
            Dim lngNumber As Long = Convert.ToInt64(oResolution.ResolutionNum.ToString.PadLeft(19, "0"c).Substring(8, 11))
            Number = lngNumber
        End If
    End Sub

    ''' <summary>
    ''' Layout is YYYYMMDD followed by an 11-digit sequence. For example, Daily policy, 2014-03-05,
    ''' number 42 gives 2014030500000000042. A sequence longer than 11 digits would run into the
    ''' date digits. Any other policy value gives the Number alone.
    ''' </summary>
    Public Property Value() As Long
        Get
            Dim lngVal As Long = Number

            Select Case moLegiFileType.FullNumResetPolicyID
                Case DB_1_0.enumFullNumResetPolicy.Yearly
                    lngVal += CalendarDate.Year * 1000000000000000
                Case DB_1_0.enumFullNumResetPolicy.Monthly
                    lngVal += CalendarDate.Year * 1000000000000000
                    lngVal += CalendarDate.Month * 10000000000000
                Case DB_1_0.enumFullNumResetPolicy.Daily
                    lngVal += CalendarDate.Year * 1000000000000000
                    lngVal += CalendarDate.Month * 10000000000000
                    lngVal += CalendarDate.Day * 100000000000
                Case DB_1_0.enumFullNumResetPolicy.OperatingYear
                    ' The year digits hold the operating year, not the calendar year, and the
                    ' month and day digits stay zero.
                    lngVal += OperatingYear.Year * 1000000000000000
            End Select

            Return lngVal

        End Get
        Private Set(ByVal value As Long)
            ' This is the reverse of the getter. A zero month or day is taken from the current
            ' date.
            Dim s As String = value.ToString.PadLeft(19, "0"c)

            'unless they chose none, the first 8 digits correspond to date. ignore the first two too....
            Dim iYear As Integer = Convert.ToInt32(s.Substring(0, 4))
            Dim iMonth As Integer = Convert.ToInt32(s.Substring(4, 2))
            Dim iDay As Integer = Convert.ToInt32(s.Substring(6, 2))

            Dim lngNum As Long = Convert.ToInt64(s.Substring(8, 11))


            If iMonth = 0 Then
                iMonth = mCalendarDate.Month
            End If
            If iDay = 0 Then
                iDay = mCalendarDate.Day
            End If

            'can get a valid date if there is 13 digits for year and month only.
            If value.ToString.Length >= 19 Then
                If moLegiFileType.FullNumResetPolicyID = DB_1_0.enumFullNumResetPolicy.OperatingYear Then
                    ' The month and day digits are ignored here; the date becomes the first day of
                    ' the operating year's start month.
                    mCalendarDate = New DateTimeZ(iYear, miOperatingYearMonth, 1) 'set date as 1 of the operating year.
                Else
                    mCalendarDate = New DateTimeZ(iYear, iMonth, iDay)
                End If
            End If


            Me.Number = lngNum
        End Set
    End Property

    Private ReadOnly Property Format() As String
        Get
            Return moLegiFileType.FullNumFormat
        End Get
    End Property

    Public Overrides Function ToString() As String
        'A valid Format contains only  numbers, letters and {}, labled PRE, DATE, YEAR, OPYEAR, OPSTART, OPEND, DEPT, and NUM.

        Dim sFormat As String = Format

        Dim sPrefix As String = ""
        If Not moLegiFileType.IsNumPrefixNull Then sPrefix = moLegiFileType.NumPrefix

        Dim mResult As Match
        ' The first placeholder found is replaced everywhere it appears, and each pass counts
        ' toward the limit of 20. An unknown label is left in place, so it is found again on each
        ' pass until the limit runs out.
        Dim iSafe As Integer = 20
        Do
            mResult = Regex.Match(sFormat, "\{[^\}]*\}", RegexOptions.IgnoreCase)
            If mResult Is Nothing OrElse Util.Empty(mResult.Value) Then Exit Do

            Dim i As Integer = mResult.Value.IndexOf(":")
            Dim sLabel As String
            Dim sArgs As String
            If i = -1 Then
                sLabel = mResult.Value.Trim("{"c, "}"c)
                sArgs = ""
            Else
                ' For example, "{NUM:0000}" gives label NUM and format "0000", so 42 prints as
                ' "0042".
                sLabel = mResult.Value.Substring(0, i).Trim("{"c, "}"c, ":"c)
                sArgs = mResult.Value.Substring(i).Trim("{"c, "}"c, ":"c)
            End If

            Select Case sLabel.ToUpper
                Case "PRE"
                    sFormat = sFormat.Replace(mResult.Value, sPrefix)

                Case "DATE", "YEAR"
                    ' DATE and YEAR default to a four-digit year. OPYEAR and OPSTART default to
                    ' two digits.
                    If Util.Empty(sArgs) Then sArgs = "yyyy"
                    sFormat = sFormat.Replace(mResult.Value, CalendarDate.ToString(sArgs))

                Case "OPYEAR", "OPSTART"
                    If Util.Empty(sArgs) Then sArgs = "yy"
                    sFormat = sFormat.Replace(mResult.Value, OperatingYear.ToString(sArgs))

                Case "OPEND"
                    If Util.Empty(sArgs) Then sArgs = "yy"
                    ' This is the year after the operating year. For example, operating year 2012
                    ' prints as "13".
                    sFormat = sFormat.Replace(mResult.Value, OperatingYear.AddYears(1).ToString(sArgs))

                Case "DEPT"
                    If moDept IsNot Nothing AndAlso Not moDept.IsInitialsNull Then
                        sFormat = sFormat.Replace(mResult.Value, moDept.Initials)
                    Else
                        ' "??" stands in for missing department initials, so the number still
                        ' renders.
                        sFormat = sFormat.Replace(mResult.Value, "??")
                    End If

                Case "NUM"
                    If Util.Empty(sArgs) Then
                        sFormat = sFormat.Replace(mResult.Value, CStr(Number))
                    Else
                        sFormat = sFormat.Replace(mResult.Value, Number.ToString(sArgs))
                    End If

                Case Else

            End Select

            iSafe -= 1
        Loop While (iSafe > 0)
        ' One pass over doubled dashes left by empty placeholders. For example, an empty prefix
        ' turns "{PRE}-{NUM}" into "-42", and the trim gives "42".
        sFormat = sFormat.Replace("--", "-")
        sFormat = sFormat.Trim("-"c)

        Return sFormat

    End Function

End Class
