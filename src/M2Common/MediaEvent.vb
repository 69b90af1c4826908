''' <summary>
''' Wraps a LiteModel media event row, handed with a DataPool to the EnhancedDataSet base, and
''' exposes its columns through read-only properties that read PrimaryRow on each access. Load turns
''' a row sequence into wrappers and copies them into an array with ToArray, so the projection runs
''' once rather than on each enumeration. EventType resolves the type row on every call by passing
''' MediaEventTypeID to Data.GetRow. GetFullName builds a display name from three parts separated by
''' " - ": the event date formatted with the caller's format string, that type row's name, and the
''' title.
''' </summary>
Public Class MediaEvent : Inherits EnhancedDataSet
	Public Shared Function Load(ByVal oRows As IEnumerable(Of LiteModel.MediaEventRow), ByVal oData As DataPool) As IEnumerable(Of MediaEvent)
		Return (From r In oRows Select New MediaEvent(r, oData)).ToArray()
	End Function
	Public Sub New()
	End Sub
	Public Sub New(ByVal oRow As LiteModel.MediaEventRow, ByVal oPool As DataPool)
		MyBase.New(oRow, oPool)
	End Sub
	Private ReadOnly Property MediaEventRow() As LiteModel.MediaEventRow
		Get
			Return Me.PrimaryRow
		End Get
	End Property

	Public ReadOnly Property MediaEventID() As Integer
		Get
			Return Me.MediaEventRow.MediaEventID
		End Get
	End Property
	Public ReadOnly Property MediaEventTypeID() As Short
		Get
			Return Me.MediaEventRow.MediaEventTypeID
		End Get
	End Property
	Public ReadOnly Property EventDate() As Date
		Get
			Return Me.MediaEventRow.EventDate
		End Get
	End Property
	Public ReadOnly Property Title() As String
		Get
			Return Me.MediaEventRow.Title
		End Get
	End Property
	Public ReadOnly Property Description() As String
		Get
			Return Me.MediaEventRow.Description
		End Get
	End Property
	Public ReadOnly Property ContentURL() As String
		Get
			Return Me.MediaEventRow.ContentURL
		End Get
	End Property
	Public ReadOnly Property FileFormat() As String
		Get
			Return Me.MediaEventRow.FileFormat
		End Get
	End Property
	Public ReadOnly Property FileUpdated() As Date?
		Get
			Return Me.MediaEventRow.FileUpdated
		End Get
	End Property
	Public ReadOnly Property FileSize() As Long?
		Get
			Return Me.MediaEventRow.FileSize
		End Get
	End Property

	Public ReadOnly Property EventType() As LiteModel.MediaEventTypeRow
		Get
			Return Data.GetRow(Of LiteModel.MediaEventTypeRow)(MediaEventTypeID)
		End Get
	End Property

	Public Function GetFullName(ByVal sDateFormat As String) As String
		Return EventDate.ToString(sDateFormat) & " - " & EventType.MediaEventTypeName & " - " & Title
	End Function
End Class
