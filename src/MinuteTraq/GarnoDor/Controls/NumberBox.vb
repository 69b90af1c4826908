' Provides a text box that accepts only numbers between MinValue and MaxValue and keeps its Text
' formatted from Value. OnKeyPress drops characters listed in InvalidChars and any minus sign that
' is not a leading sign. OnKeyDown turns arrow, plus and minus keys into Increment steps of
' SpinIncrementValue. OnValidating cleans the typed text, reads it as hex when the format starts
' with X, checks the range and stores it in Value. The Value setter then rebuilds Text through
' RefreshText. NumberFormat must hold a non-empty string before Value or Text are refreshed,
' because the format code indexes its first character.
Option Compare Text
Option Explicit On
Option Strict On

Imports System.ComponentModel

Namespace GarnoDor.Controls
	''' -----------------------------------------------------------------------------
	''' Project	 : MinuteTraq.GarnoDor.Controls
	''' Class	 : NumberBox
	''' 
	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Text box for entering numbers within a range.
	''' </summary>
	''' -----------------------------------------------------------------------------
	Public Class NumberBox
		Inherits TextBoxBase

		Public Sub New()
			MyBase.New()

			Me.Appearance.TextHAlign = Infragistics.Win.HAlign.Right

			' MinValue is set before MaxValue while mdMaxValue is still 0; -Decimal.MaxValue is
			' not above 0, so MaxValue is not changed as a side effect.
			Me.MinValue = -Decimal.MaxValue
			Me.MaxValue = Decimal.MaxValue
			' Setting this gives msNumberFormat a first character before anything calls
			' RefreshText or OnNumberFormatChanged, which both read msNumberFormat.Chars(0).
			Me.NumberFormat = "g"
			Me.SpinIncrementValue = 1D
			' Digits, '.', '-' and space are not in this list, so they can still be typed. '+' is
			' blocked here, yet the plus keys still step the value through OnKeyDown.
			Me.InvalidChars = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ`~!@#$%^&*()_=+|\}]{[""';/?><,"
		End Sub

		Public Event NumberFormatChanged(ByVal sender As Object, ByVal e As EventArgs)
		Public Event MinValueChanged(ByVal sender As Object, ByVal e As EventArgs)
		Public Event MaxValueChanged(ByVal sender As Object, ByVal e As EventArgs)
		Public Event SpinIncrementValueChanged(ByVal sender As Object, ByVal e As EventArgs)
		Public Event InvalidCharsChanged(ByVal sender As Object, ByVal e As EventArgs)

		Private msNumberFormat As String
		Private mdMinValue As Decimal
		Private mdMaxValue As Decimal
		''' <summary>
		''' This holds a Decimal despite its prefix, so fractional steps such as 0.25 work.
		''' </summary>
		Private miSpinIncrementValue As Decimal
		Private msInvalidChars As String

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Lowest Value allowed to be entered.
		''' </summary>
		''' -----------------------------------------------------------------------------
		<Category("Behavior"), DefaultValue(-Decimal.MaxValue), Description("Lowest Value allowed to be entered.")> _
		Public Property MinValue() As Decimal
			Get
				Return mdMinValue
			End Get
			Set(ByVal Value As Decimal)
				mdMinValue = Value
				' Raising the minimum above the maximum pulls the maximum up to match, so Min <=
				' Max always holds. For example, with Min 0 and Max 10, setting Min to 20 makes
				' Max 20. The nested MaxValue setter then sees 20 < 20 as false and does not
				' recurse.
				If Value > mdMaxValue Then
					Me.MaxValue = Value
				End If
				OnMinValueChanged()
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Highest Value allowed to be entered.
		''' </summary>
		''' -----------------------------------------------------------------------------
		<Category("Behavior"), DefaultValue(Decimal.MaxValue), Description("Highest Value allowed to be entered.")> _
		Public Property MaxValue() As Decimal
			Get
				Return mdMaxValue
			End Get
			Set(ByVal Value As Decimal)
				mdMaxValue = Value
				' This mirrors MinValue: lowering the maximum below the minimum pulls the minimum
				' down with it.
				If Value < mdMinValue Then
					Me.MinValue = Value
				End If
				OnMaxValueChanged()
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Used when the plus, minus and up and down arrows are used.
		''' </summary>
		''' -----------------------------------------------------------------------------
		<Category("Behavior"), DefaultValue(1), Description("Used when the plus, minus and up and down arrows are used.")> _
		Public Property SpinIncrementValue() As Decimal
			Get
				Return miSpinIncrementValue
			End Get
			Set(ByVal Value As Decimal)
				miSpinIncrementValue = Value
				OnSpinIncrementValueChanged()
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Prevents the typing of these keys.
		''' </summary>
		''' -----------------------------------------------------------------------------
		<Category("Behavior"), DefaultValue("abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ`~!@#$%^&*()_=+|\}]{[""';/?><,"), Description("Prevents the typing of these keys.")> _
		Public Property InvalidChars() As String
			Get
				Return msInvalidChars
			End Get
			Set(ByVal Value As String)
				msInvalidChars = Value
				OnInvalidCharsChanged()
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Format string used when the Value is set.
		''' </summary>
		''' -----------------------------------------------------------------------------
		<Category("Appearance"), DefaultValue("g"), Description("Format string used when the Value is set.")> _
		Public Property NumberFormat() As String
			Get
				Return msNumberFormat
			End Get
			Set(ByVal Value As String)
				Value = Value.Trim
				' A blank or all-space format falls back to "g", so Chars(0) always has a
				' character to read.
				If Value.Length = 0 Then
					Value = "g"
				End If
				msNumberFormat = Value
				OnNumberFormatChanged()
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Actual Number value.
		''' </summary>
		''' -----------------------------------------------------------------------------
		<Category("Data"), Bindable(True), TypeConverter("System.ComponentModel.StringConverter"), Description("Actual Number value.")> _
		Public Overrides Property Value() As Object
			Get
				Return MyBase.Value
			End Get
			Set(ByVal Value As Object)
				' A numeric string such as "12.5" passes through unchanged, so Value may hold a
				' string rather than a number. Anything non-numeric, including "", becomes DBNull.
				If Not IsNumeric(Value) Then Value = DBNull.Value
				MyBase.Value = Value
				RefreshText()
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Actual value as a Decimal.
		''' </summary>
		''' -----------------------------------------------------------------------------
		<Browsable(False), Bindable(False), [ReadOnly](True), Description("Actual value as a Decimal.")> _
		Public Property ValueDecimal() As Decimal
			Get
				' CDec accepts either a stored number or a numeric string. The other typed getters
				' work the same way.
				Return CDec(M2Common.Util.Nz(Value, 0))
			End Get
			Set(ByVal Value As Decimal)
				' The setter goes through Value, so Text is reformatted here too.
				Me.Value = Value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Actual value as a Double.
		''' </summary>
		''' -----------------------------------------------------------------------------
		<Browsable(False), Bindable(False), [ReadOnly](True), Description("Actual value as a Double.")> _
		Public Property ValueDouble() As Double
			Get
				Return CDbl(M2Common.Util.Nz(Value, 0))
			End Get
			Set(ByVal Value As Double)
				Me.Value = Value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Actual value as a Single.
		''' </summary>
		''' -----------------------------------------------------------------------------
		<Browsable(False), Bindable(False), [ReadOnly](True), Description("Actual value as a Single.")> _
		Public Property ValueSingle() As Single
			Get
				Return CSng(M2Common.Util.Nz(Value, 0))
			End Get
			Set(ByVal Value As Single)
				Me.Value = Value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Actual value as a Int64.
		''' </summary>
		''' -----------------------------------------------------------------------------
		<Browsable(False), Bindable(False), [ReadOnly](True), Description("Actual value as a Int64.")> _
		Public Property ValueInt64() As Long
			Get
				Return CLng(M2Common.Util.Nz(Value, 0))
			End Get
			Set(ByVal Value As Long)
				Me.Value = Value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Actual value as a Int32.
		''' </summary>
		''' -----------------------------------------------------------------------------
		<Browsable(False), Bindable(False), [ReadOnly](True), Description("Actual value as a Int32.")> _
		Public Property ValueInt32() As Integer
			Get
				' CInt rounds to the nearest even integer, so 2.5 reads as 2 and 3.5 as 4. Values
				' outside Int32 range throw OverflowException.
				Return CInt(M2Common.Util.Nz(Value, 0))
			End Get
			Set(ByVal Value As Integer)
				Me.Value = Value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Actual value as a Int16.
		''' </summary>
		''' -----------------------------------------------------------------------------
		<Browsable(False), Bindable(False), [ReadOnly](True), Description("Actual value as a Int16.")> _
		Public Property ValueInt16() As Short
			Get
				Return CShort(M2Common.Util.Nz(Value, 0))
			End Get
			Set(ByVal Value As Short)
				Me.Value = Value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Actual value as a Byte.
		''' </summary>
		''' -----------------------------------------------------------------------------
		<Browsable(False), Bindable(False), [ReadOnly](True), Description("Actual value as a Byte.")> _
		Public Property ValueByte() As Byte
			Get
				' CByte throws OverflowException for values outside 0 to 255, for example 300.
				Return CByte(M2Common.Util.Nz(Value, 0))
			End Get
			Set(ByVal Value As Byte)
				Me.Value = Value
			End Set
		End Property

		Public ReadOnly Property ValueNullableLong() As Long?
			Get
				' An empty box gives Nothing instead of the 0 that ValueInt64 would report.
				If IsEmpty Then Return Nothing
				Return ValueInt64
			End Get
		End Property

		Protected Sub OnMinValueChanged()
			RaiseEvent MinValueChanged(Me, New EventArgs)
		End Sub

		Protected Sub OnMaxValueChanged()
			RaiseEvent MaxValueChanged(Me, New EventArgs)
		End Sub

		Protected Sub OnSpinIncrementValueChanged()
			RaiseEvent SpinIncrementValueChanged(Me, New EventArgs)
		End Sub

		Protected Sub OnInvalidCharsChanged()
			RaiseEvent InvalidCharsChanged(Me, New EventArgs)
		End Sub

		Protected Sub OnNumberFormatChanged()
			' D and X format codes only work on integers, so Value is converted with CInt first.
			' For example, 255 with "X" gives "FF" and 7 with "D4" gives "0007". Any other code
			' formats the value as a Decimal.
			Select Case msNumberFormat.Chars(0)
				Case "D"c, "X"c
					If IsNumeric(Value) Then Text = CInt(Value).ToString(msNumberFormat) Else Text = String.Empty
				Case Else
					If IsNumeric(Value) Then Text = CDec(Value).ToString(msNumberFormat) Else Text = String.Empty
			End Select

			RaiseEvent NumberFormatChanged(Me, New EventArgs)
		End Sub

		Protected Overrides Sub OnValueChanged(ByVal args As EventArgs)
			MyBase.OnValueChanged(args)
		End Sub

		Protected Sub RefreshText()
			If IsNumeric(Value) Then
				' This uses the same format choice as OnNumberFormatChanged, but it runs on every
				' Value assignment.
				Select Case msNumberFormat.Chars(0)
					Case "D"c, "X"c
						Text = CInt(Value).ToString(msNumberFormat)
					Case Else
						Text = CDec(Value).ToString(msNumberFormat)
				End Select
			Else
				Text = String.Empty
			End If

			' Selecting all text after each refresh lets the next keystroke replace the whole
			' number.
			SelectAll()
		End Sub

		Protected Function PrepNumberString() As String
			' This removes grouping commas, spaces, the current culture's currency symbol and plus
			' signs before parsing. With "$" as the symbol, " +$1,234 " becomes "1234".
			Return Text.Trim.Replace(",", "").Replace(" ", "").Replace(Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencySymbol, "").Replace("+", "")
		End Function

		Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
			Dim msText As String = PrepNumberString()
			Dim miHex As Integer

			' In hex format the shown text is read back as hex, so "10" becomes 16.
			If msNumberFormat.Chars(0) = "X"c AndAlso Integer.TryParse(msText, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.CurrentCulture, miHex) Then
				' The hex text is replaced by its decimal form so the checks below and the Value
				' setter see an ordinary number. If the hex parse fails, the text is left as it
				' is.
				msText = miHex.ToString()
			End If

			' Empty text skips every check and is stored below as "", which the Value setter turns
			' into DBNull.
			If msText.Length <> 0 Then
				If Not IsNumeric(msText) Then
					MsgBox("This value is Not a Number.", MsgBoxStyle.Exclamation, "Invalid Number")
					e.Cancel = True
					Exit Sub
				Else
					Dim ddOut As Decimal

					' Text that IsNumeric accepts but Decimal.TryParse rejects also shows the
					' range message. For example, with Min 0 and Max 10, "12" is rejected and
					' Cancel keeps focus in the box.
					If (Not Decimal.TryParse(msText, ddOut)) OrElse
						(ddOut < mdMinValue OrElse ddOut > mdMaxValue) Then
						MsgBox("This value must be between " & mdMinValue & " and " & mdMaxValue & ".", MsgBoxStyle.Exclamation, "Number Out of Range")
						e.Cancel = True
						Exit Sub
					End If
				End If
			End If

			' The cleaned string, not a Decimal, is stored, so Value keeps the string form.
			Me.Value = msText
			RefreshText()

			MyBase.OnValidating(e)
		End Sub

		<Browsable(False), Bindable(False)> _
		Public Overrides Property Text() As String
			Get
				Return MyBase.Text
			End Get
			Set(ByVal Value As String)
				MyBase.Text = Value
			End Set
		End Property

		Private Sub Increment(ByVal Inc As Decimal)
			' Value is first synced with whatever is typed. Unreadable text starts from 0 when 0
			' is in range, otherwise from the nearer bound.
			If IsNumeric(PrepNumberString) Then
				Me.Value = PrepNumberString()
			Else
				If (mdMinValue <= 0 AndAlso mdMaxValue >= 0) Then
					Me.Value = 0
				ElseIf mdMinValue > 0 Then
					Me.Value = mdMinValue
				Else
					Me.Value = mdMaxValue
				End If
			End If

			Dim val As Decimal
			' ValueDecimal reads the Value just stored above.
			val = ValueDecimal + Inc

			' Checking incrementation if at ends.
			If (Inc <= 0) Then
				' Going Past Min
				If (val < mdMinValue) Then
					Exit Sub
				End If

				' Going Past Max
				If (val > mdMaxValue) Then
					val = mdMaxValue
				End If
			Else
				' Going Past Max
				If (val > mdMaxValue) Then
					Exit Sub
				End If

				' Going Past Min
				If (val < mdMinValue) Then
					val = mdMinValue
				End If
			End If

			' Final Check
			If (Inc <= 0) And (val < mdMinValue) Then Exit Sub
			' With a step of 0 both checks apply, and an in-range value is simply reassigned.
			If (Inc >= 0) And (val > mdMaxValue) Then Exit Sub

			Me.Value = val
		End Sub

		Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
			MyBase.OnKeyDown(e)
			' The base handler runs even when read-only; only the stepping is suppressed.
			If MyBase.ReadOnly Then Exit Sub

			Select Case e.KeyCode
				Case Windows.Forms.Keys.Up, Windows.Forms.Keys.Add, Windows.Forms.Keys.Oemplus
					Me.Increment(miSpinIncrementValue)
				Case Windows.Forms.Keys.Down
					Me.Increment(-miSpinIncrementValue)
				' A minus key steps down only when text is selected or the caret is past the
				' start. At the start it is left to OnKeyPress so it can be typed as a leading
				' sign.
				Case Windows.Forms.Keys.Subtract, Windows.Forms.Keys.OemMinus
					If Me.SelectionLength > 0 OrElse Me.SelectionStart > 0 Then
						Me.Increment(-miSpinIncrementValue)
					End If
			End Select
		End Sub

		Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
			' Characters in InvalidChars are swallowed. A '-' is swallowed unless the caret is at
			' position 0 with nothing selected, matching the check in OnKeyDown.
			If msInvalidChars.IndexOf(e.KeyChar) >= 0 Then
				e.Handled = True
			ElseIf e.KeyChar = "-" Then
				If Me.SelectionLength > 0 OrElse Me.SelectionStart > 0 Then
					e.Handled = True
				End If
			End If

			' The base handler is called after Handled is set, so it sees the decision made above.
			MyBase.OnKeyPress(e)
		End Sub

	End Class

End Namespace
