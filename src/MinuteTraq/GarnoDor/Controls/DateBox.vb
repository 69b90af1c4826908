' A text-entry date and time editor built on TextBoxBase. It keeps the last committed date in
' mdValue and shows it through DateFormat, and it holds "no value" as a date of zero ticks. Typed
' text becomes a date only on validation: ParseDate splits the text into a date part and a time
' part, fills a missing part from the current value and expands digit shortcuts, then Value
' commits the result and rewrites Text in the chosen format. Arrow and plus/minus keys step the
' value by SpinIncrement units. A visible calendar button opens a six-month picker hosted in a
' hidden drop-down button, and the picked day is merged back into Value. The calendar buttons are
' built only in OnEndInit, so ShowCalendarButton must be set before initialization ends. Option
' Compare Text makes the = string comparisons in this class case-insensitive.
Option Compare Text

Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports System.ComponentModel

Namespace GarnoDor.Controls
    Public Class DateBox
        Inherits TextBoxBase

        ''' <summary>
        ''' Shown only inside the drop-down; its CalendarInfo is captured into moCalendarInfo in the
        ''' constructor so that its events can be handled.
        ''' </summary>
        Private WithEvents moCalendar As UltraMonthViewMulti = New UltraMonthViewMulti()
        Private WithEvents moCalendarInfo As UltraCalendarInfo
        ''' <summary>
        ''' The button the user clicks; it opens moDropDown, which stays hidden and only hosts
        ''' moCalendar.
        ''' </summary>
        Private WithEvents moFakeCalendar As EditorButton
        Private moDropDown As DropDownEditorButton
        Private msDateFormat As String
        ''' <summary>
        ''' Last committed date; zero ticks (#1/1/0001#) stands for no value, and Text is then left
        ''' empty.
        ''' </summary>
        Private mdValue As Date
        Private miSpinIncrement As SpinIncrement
        Private miSpinIncrementValue As Int32
        ''' <summary>
        ''' Characters refused in OnKeyPress; it must not be Nothing, since OnKeyPress calls IndexOf
        ''' on it.
        ''' </summary>
        Private msInvalidChars As String
        Private mfShowCalendarButton As Boolean

        Public Sub New()
            Me.Width = 92
            moCalendar.BorderStyle = UIElementBorderStyle.RaisedSoft
            moCalendar.MonthDimensions = New Size(3, 2)
            moCalendarInfo = moCalendar.CalendarInfo
            moCalendar.CalendarInfo.SelectTypeDay = SelectType.Single
            moCalendar.CalendarLook.ViewStyle = ViewStyle.Office2007
            ' Three months per scroll step; moCalendar_MouseWheel doubles this to page the whole 3
            ' x 2 grid at once.
            moCalendar.ScrollChange = 3

            ' Set while no value exists yet, so OnDateFormatChanged only clears the text here.
            Me.DateFormat = "d"
            Me.SpinIncrement = SpinIncrement.Day
            Me.SpinIncrementValue = 1
            ' Digits, '/', ':', '.', space and the letters a, m and p (in either case) are not in
            ' the list, so dates, times and AM/PM can still be typed; '-' is handled separately in
            ' OnKeyPress.
            Me.InvalidChars = "bcdefghijklnoqrstuvwxyzBCDEFGHIJKLNOQRSTUVWXYZ`~!@#$%^&*()_=+|\}]{[""';?><,*"
            Me.ShowCalendarButton = True
        End Sub

        Protected Overrides Sub OnEndInit()
            ' Skipped at design time; buttons already named FakeCalendar or DropDown are reused
            ' rather than added a second time.
            If Not Me.DesignMode Then
                If Me.ShowCalendarButton Then
                    If Me.ButtonsRight.Exists("FakeCalendar") Then moFakeCalendar = Me.ButtonsRight("FakeCalendar")
                    If moFakeCalendar Is Nothing Then
                        moFakeCalendar = New EditorButton("FakeCalendar")
                        moFakeCalendar.Appearance.Image = MTCUtil.StandardUtil.GetEmbeddedIcon("Calendar.ico").ToBitmap
                        moFakeCalendar.Appearance.ImageHAlign = HAlign.Center
                        moFakeCalendar.ButtonStyle = UIElementButtonStyle.Office2007RibbonButton
                        Me.ButtonsRight.Add(moFakeCalendar)
                    End If

                    If Me.ButtonsRight.Exists("DropDown") Then moDropDown = Me.ButtonsRight("DropDown")
                    If moDropDown Is Nothing Then
                        moDropDown = New DropDownEditorButton("DropDown")
                        ' Hidden because it only hosts and opens the calendar; the user clicks
                        ' moFakeCalendar instead.
                        moDropDown.Visible = False
                        Me.ButtonsRight.Add(moDropDown)
                    End If
                    moDropDown.Control = moCalendar
                End If
            End If

            MyBase.OnEndInit()
        End Sub

        <Description("Format string used when the Value is set.")> _
        <Category("Appearance")> _
        <DefaultValue("d")> _
        Public Property DateFormat() As String
            Get
                Return msDateFormat
            End Get
            Set(ByVal Value As String)
                msDateFormat = Value
                OnDateFormatChanged()
            End Set
        End Property

        Public Event DateFormatChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Protected Sub OnDateFormatChanged()
            ' Re-renders the held value in the new format; with no value the text is cleared.
            If mdValue.Ticks = 0 Then Me.Text = String.Empty Else Me.Text = mdValue.ToString(msDateFormat)
            Me.SelectAll()
            RaiseEvent DateFormatChanged(Me, New EventArgs)
        End Sub

        <Description("Used when the plus, minus and up and down arrows are used.")> _
        <Category("Behavior")> _
        <DefaultValue(GetType(SpinIncrement), "Day")> _
        Public Property SpinIncrement() As SpinIncrement
            Get
                Return miSpinIncrement
            End Get
            Set(ByVal Value As SpinIncrement)
                miSpinIncrement = Value
                OnSpinIncrementChanged()
            End Set
        End Property

        Public Event SpinIncrementChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Protected Sub OnSpinIncrementChanged()
            RaiseEvent SpinIncrementChanged(Me, New EventArgs)
        End Sub

        <Description("Used when the plus, minus and up and down arrows are used.")> _
        <Category("Behavior")> _
        <DefaultValue(1)> _
        Public Property SpinIncrementValue() As Int32
            Get
                Return miSpinIncrementValue
            End Get
            Set(ByVal Value As Int32)
                miSpinIncrementValue = Value
                OnSpinIncrementValueChanged()
            End Set
        End Property

        Public Event SpinIncrementValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Protected Sub OnSpinIncrementValueChanged()
            RaiseEvent SpinIncrementValueChanged(Me, New EventArgs)
        End Sub

        <Description("Determines if the calendar button should be shown.")> _
        <Category("Appearance")> _
        <DefaultValue(True)> _
        Public Property ShowCalendarButton() As Boolean
            Get
                Return mfShowCalendarButton
            End Get
            Set(ByVal Value As Boolean)
                mfShowCalendarButton = Value
                OnShowCalendarButtonChanged()
            End Set
        End Property

        Public Event ShowCalendarButtonChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Protected Sub OnShowCalendarButtonChanged()
            RaiseEvent ShowCalendarButtonChanged(Me, New EventArgs)
        End Sub

        <Description("Prevents the typing of these keys.")> _
        <Category("Behavior")> _
        <DefaultValue("bcdefghijklnoqrstuvwxyzBCDEFGHIJKLNOQRSTUVWXYZ`~!@#$%^&*()_=+|\}]{[""';?><,*")> _
        Public Property InvalidChars() As String
            Get
                Return msInvalidChars
            End Get
            Set(ByVal Value As String)
                msInvalidChars = Value
                OnInvalidCharsChanged()
            End Set
        End Property

        Public Event InvalidCharsChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Protected Sub OnInvalidCharsChanged()
            RaiseEvent InvalidCharsChanged(Me, New EventArgs)
        End Sub

        Public Overrides Property Value() As Object
            Get
                Return MyBase.Value
            End Get
            Set(ByVal Value As Object)
                MyBase.Value = Value
                ' Anything that is not a date, including the empty string from OnValidating,
                ' resets mdValue to zero ticks.
                If IsDate(MyBase.Value) Then mdValue = CDate(MyBase.Value) Else mdValue = #1/1/0001#
                ' Keeps the shown text in DateFormat: with "d" in an en-US culture, 3/15/2024 2:30
                ' PM shows as 3/15/2024 while mdValue keeps the time.
                If mdValue.Ticks = 0 Then Me.Text = String.Empty Else Me.Text = mdValue.ToString(msDateFormat)
                MyBase.SelectAll()
            End Set
        End Property

        <Browsable(False)> _
        <Bindable(False)> _
        <Description("Actual Date value as a DateTime.")> _
        <DefaultValue(GetType(Date), "")> _
        Public Property ValueDateTime() As Date
            Get
                Return mdValue
            End Get
            Set(ByVal Value As Date)
                ' Routed through Value so that mdValue and the shown text change together.
                Me.Value = Value
            End Set
        End Property

        Public ReadOnly Property ValueDateTimeNullable() As Date?
            Get
                ' Nothing when the base reports the box empty; otherwise the committed value, not
                ' the typed text.
                If Me.IsEmpty Then
                    Return Nothing
                Else
                    Return Me.ValueDateTime
                End If
            End Get
        End Property

        ''' <summary>
        ''' Parses the current text without committing it and without throwing, and returns dDefault
        ''' when the text is empty or does not parse; the default 1/2/0001 is one day after the
        ''' zero-tick "no value" date.
        ''' </summary>
        Public Function GetDateTime(Optional ByVal dDefault As Date = #1/2/0001#) As Date
            Dim nullable As Date? = ParseDate(False)
            If nullable Is Nothing Then
                Return dDefault
            Else
                Return nullable.Value
            End If
        End Function

        Protected Overrides Sub OnValueChanged(ByVal args As System.EventArgs)
            MyBase.OnValueChanged(args)
        End Sub

        ''' <summary>
        ''' Expands digit-only dates: "0315" becomes "03/15", "031524" becomes "03/15/24" and
        ''' "03152024" becomes "03/15/2024"; other lengths and non-numeric text pass through
        ''' unchanged.
        ''' </summary>
        Protected Function PrepDateString(ByVal str As String) As String
            str = str.Trim()
            If IsNumeric(str) Then
                Select Case str.Length
                    Case 4
                        str = str.Insert(2, "/")
                    Case 6, 8
                        str = str.Insert(2, "/").Insert(5, "/")
                End Select
            End If
            Return str
        End Function

        ''' <summary>
        ''' Dots become colons and a trailing A or P gets an M. When there is no colon and at least
        ''' three leading digits, a colon goes before the last two of them, so "930" becomes "9:30"
        ''' and "1045p" becomes "10:45pM".
        ''' </summary>
        Protected Function PrepTimeString(ByVal str As String) As String
            Dim idx As Int32

            str = str.Trim().Replace(".", ":")
            If Microsoft.VisualBasic.Right(str, 1) = "A" Or Microsoft.VisualBasic.Right(str, 1) = "P" Then str &= "M"

            'if no colon was found then just insert one
            If str.IndexOf(":") < 0 Then
                'find the first non-numeric character from the left.
                'if at least three digits were found then insert the colon two chars to the left of it.
                Do While idx < str.Length AndAlso IsNumeric(str(idx))
                    idx += 1
                Loop
                If idx >= 3 Then str = str.Insert(idx - 2, ":")
            End If
            Return str
        End Function

        ''' <summary>
        ''' Text that is only a date keeps the held time of day, and text that is only a time keeps
        ''' the held date. Empty text gives Nothing; invalid text throws when
        ''' fThrowExceptionIfInvalid is set and otherwise gives Nothing.
        ''' </summary>
        Private Function ParseDate(ByVal fThrowExceptionIfInvalid As Boolean) As Date?
            Dim idx As Int32
            Dim sDate As String = String.Empty
            Dim sTime As String = String.Empty

            ' Double spaces are collapsed before the first space is used to split the date from
            ' the time.
            sDate = Me.Text.Trim.Replace("  ", " ")
            If sDate.Length = 0 Then Return Nothing
            ' The box's own text (its value written with DateFormat) stands for that value, in a
            ' day-first culture too.
            If mdValue.Ticks > 0 AndAlso Me.Text = mdValue.ToString(msDateFormat) Then Return mdValue

            ' idx marks the split: the text before it is the date and the text after it the time,
            ' with -1 meaning all time and Length meaning all date.
            idx = sDate.IndexOf(" ")
            If idx < 0 Then
                ' With no space, an "a", "p" or ":" after the first character marks a bare time
                ' such as "9:30" or "930p", and a "/" marks a bare date. Digits alone are read as
                ' a date unless DateFormat contains neither M nor d.
                If sDate.IndexOf("a", StringComparison.OrdinalIgnoreCase) > 0 OrElse sDate.IndexOf("p", StringComparison.OrdinalIgnoreCase) > 0 OrElse sDate.IndexOf(":") > 0 Then
                    idx = -1
                ElseIf sDate.IndexOf("/") > 0 Then
                    idx = sDate.Length
                Else
                    If Me.DateFormat.IndexOf("M") < 0 AndAlso Me.DateFormat.IndexOf("d") < 0 Then
                        idx = -1
                    Else
                        idx = sDate.Length
                    End If
                End If
            ElseIf idx > 0 AndAlso sDate.Length > idx + 1 AndAlso Not Char.IsDigit(sDate.Chars(idx + 1)) Then
                idx = -1
            End If
            If idx < sDate.Length Then
                sTime = sDate.Substring(idx + 1)
            Else
                ' Date only: the held time of day, if any, is carried over so that editing the
                ' date keeps the time.
                If Me.ValueDateTime.TimeOfDay.Ticks > 0 Then
                    sTime = Me.ValueDateTime.TimeOfDay.ToString()
                Else
                    sTime = String.Empty
                End If
            End If
            If idx >= 0 Then
                sDate = sDate.Substring(0, idx)
            Else
                ' Time only: the held date is reused, written as invariant yyyy-MM-dd so the
                ' IsDate check below reads it in any culture.
                If Me.ValueDateTime.Date.Ticks > 0 Then
                    sDate = Me.ValueDateTime.Date.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
                Else
                    sDate = String.Empty
                End If
            End If

            sTime = PrepTimeString(sTime)
            sDate = PrepDateString(sDate)

            If (sDate.Length = 0 OrElse IsDate(sDate)) AndAlso (sTime.Length = 0 OrElse IsDate(sTime)) Then
                'merge the time and date and parse it to insure
                'the time is not "lost" when showing the date only.
                If sDate.Length > 0 Then sDate = CStr(CDate(sDate))
                If sTime.Length > 0 Then sTime = CStr(CDate(sTime))
                Return Date.Parse((sDate & " " & sTime).Trim)
            Else
                If fThrowExceptionIfInvalid Then
                    Throw New Exception("The date is formatted wrong or is out of range.")
                Else
                    Return Nothing
                End If
            End If
        End Function

        Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
            Try
                Dim nullable As Date? = ParseDate(True)
                ' Empty text clears the value; otherwise the parsed date is committed through
                ' Value, which reformats the text.
                If nullable Is Nothing Then Value = String.Empty Else Value = CStr(nullable.Value)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Invalid Date")
                ' Cancelling keeps focus in the box until the text parses or is cleared.
                e.Cancel = True
            End Try
            MyBase.OnValidating(e)
        End Sub

        <Browsable(False)> _
        <Bindable(False)> _
        Public Overrides Property Text() As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal Value As String)
                ' Any other string is ignored without error.
                If Value.Length = 0 OrElse IsDate(Value) Then MyBase.Text = Value
            End Set
        End Property

        Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
            MyBase.OnKeyDown(e)
            If Not Me.ReadOnly Then
                Select Case e.KeyCode
                    ' Up, plus and keypad plus step forward by SpinIncrementValue units; the
                    ' matching minus keys step back.
                    Case Keys.Up, Keys.Add, Keys.Oemplus
                        Increment(1)
                    Case Keys.Down, Keys.Subtract, Keys.OemMinus
                        Increment(-1)
                End Select
            End If
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
            If msInvalidChars.IndexOf(e.KeyChar) >= 0 Then
                e.Handled = True
            ElseIf CStr(e.KeyChar) = "-" AndAlso Me.miSpinIncrement <> SpinIncrement.None Then
                e.Handled = True
            End If

            MyBase.OnKeyPress(e)
        End Sub

        Private Sub Increment(ByVal Direction As Int32)
            Dim sTime As String = Me.Text
            Dim dTime As Date

            ' Steps from the typed text when it reads as a date, so uncommitted edits are kept;
            ' otherwise it steps from the committed value.
            If IsDate(sTime) Then dTime = CDate(sTime) Else dTime = Me.ValueDateTime

            ' With no value, the first step lands on today instead of moving from 1/1/0001.
            If dTime.Ticks = 0 Then
                Me.ValueDateTime = Today
            Else
                ' For example, Week with SpinIncrementValue 2 and Direction -1 subtracts 14 days;
                ' SpinIncrement.None matches no case and leaves the value alone.
                Select Case Me.miSpinIncrement
                    Case SpinIncrement.Second
                        Me.ValueDateTime = dTime.AddSeconds(Me.miSpinIncrementValue * Direction)
                    Case SpinIncrement.Minute
                        Me.ValueDateTime = dTime.AddMinutes(Me.miSpinIncrementValue * Direction)
                    Case SpinIncrement.Hour
                        Me.ValueDateTime = dTime.AddHours(Me.miSpinIncrementValue * Direction)
                    Case SpinIncrement.Day
                        Me.ValueDateTime = dTime.AddDays(Me.miSpinIncrementValue * Direction)
                    Case SpinIncrement.Week
                        Me.ValueDateTime = dTime.AddDays(Me.miSpinIncrementValue * 7 * Direction)
                    Case SpinIncrement.Month
                        Me.ValueDateTime = dTime.AddMonths(Me.miSpinIncrementValue * Direction)
                    Case SpinIncrement.Year
                        Me.ValueDateTime = dTime.AddYears(Me.miSpinIncrementValue * Direction)
                End Select
            End If
        End Sub

        Private Sub moCalendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles moCalendar.Click
        End Sub

        Public Sub DropDownCalendar(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
            If Not Me.ReadOnly Then
                ' Opens on the held date; an empty box clears any earlier selection so that no day
                ' shows as chosen.
                If Not Me.IsEmpty Then moCalendarInfo.ActiveDay = moCalendarInfo.GetDay(Me.ValueDateTime, True)
                If Me.IsEmpty Then moCalendarInfo.SelectedDateRanges.Clear()
                moDropDown.DropDown()
            End If
        End Sub

        Private Sub moFakeCalendar_Click(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles moFakeCalendar.Click
            DropDownCalendar(Me, e)
        End Sub

        Private Sub moCalendarInfo_AfterSelectedDateRangeChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles moCalendarInfo.AfterSelectedDateRangeChange
            If moCalendarInfo.SelectedDateRanges.Count > 0 Then
                ' Only the last day of the first range is used, in line with the single-day
                ' selection set in the constructor.
                moCalendarInfo.ActiveDay = moCalendarInfo.SelectedDateRanges(0).LastDay
                ' Passes the picked day and the held value to DateTimeMerge, then commits the
                ' result through Value, which also rewrites Text.
                Me.Value = M2Common.Util.DateTimeMerge(moCalendarInfo.ActiveDay.Date, Me.ValueDateTime)
            End If
        End Sub

        Private Sub moCalendar_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles moCalendar.MouseUp
            ' Closes only when a day was hit, so clicks elsewhere in the picker leave it open.
            If moCalendar.GetDayFromPoint(e.X, e.Y) IsNot Nothing Then moDropDown.CloseUp()
        End Sub

        Private Sub moCalendarInfo_InitializeDay(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.InitializeDayEventArgs) Handles moCalendarInfo.InitializeDay
            If Not Me.IsEmpty AndAlso Date.Compare(e.Day.Date, Me.ValueDateTime) = 0 Then
                'no reason to add the day to the selection, the 
                'AfterSelectedDateRangeChange event handles that exact case.
            End If
        End Sub

        Private Sub moCalendar_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles moCalendar.MouseWheel
            Dim Direction As Int32

            If e.Delta > 0 Then
                ' A positive Delta (wheel up) scrolls by -6 months (ScrollChange 3 x 2) and a
                ' negative Delta by +6, paging one full 3 x 2 grid.
                Direction = -2
            Else
                Direction = 2
            End If

            moCalendar.Scroll(moCalendar.ScrollChange * Direction)
        End Sub
    End Class

End Namespace
