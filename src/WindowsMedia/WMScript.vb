''' <summary>
''' Represents a Windows Media script.
''' </summary>
Public Structure WMScript

	''' <summary>
	''' Cast to ULong when added; the SDK reads it in 100-nanosecond units.
	''' </summary>
	Public Time As Long

	Public [Type] As String

	Public Text As String

	Public Sub New(ByVal Time As Long, ByVal [Type] As String, ByVal Text As String)
		Me.Time = Time
		Me.Type = [Type]
		Me.Text = Text
	End Sub

End Structure
