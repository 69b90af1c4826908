''' <summary>
''' This class is designed to represent a single key/value pair
''' extracted from the Windows Media header.
''' </summary>
Public Class AttributeKeyValue
	Private m_Key As String

	Private m_Value As String

	''' <summary>
	''' The name of the attribute key.
	''' </summary>
	Public ReadOnly Property Key() As String
		Get
			Return m_Key
		End Get
	End Property

	''' <summary>
	''' The value of the attribute.
	''' </summary>
	Public ReadOnly Property Value() As String
		Get
			Return m_Value
		End Get
	End Property

	''' <summary>
	''' Creates an attribute key/value pair
	''' </summary>
	''' <param name="Key">Name of the key.</param>
	''' <param name="Value">Value of the key.</param>
	Public Sub New(ByVal Key As String, ByVal Value As String)
		' Both are trimmed, so leading and trailing spaces are lost. A key or value of Nothing
		' throws NullReferenceException.
		m_Key = Key.Trim
		m_Value = Value.Trim
	End Sub

End Class
