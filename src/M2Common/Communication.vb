''' <summary>
''' Wraps a LiteModel communication row bound to a DataPool through the EnhancedDataSet base,
''' exposing its ID, subject, details and nullable calendar start and end as read-only properties.
''' Load projects each row into a wrapper and materializes the results with ToArray, so the
''' projection runs once. Each property reads its column through PrimaryRow on every access.
''' </summary>
Public Class Communication : Inherits EnhancedDataSet
	Public Shared Function Load(ByVal oRows As IEnumerable(Of LiteModel.CommunicationRow), ByVal oData As DataPool) As IEnumerable(Of Communication)
		Return (From r In oRows Select New Communication(r, oData)).ToArray()
	End Function
	Public Sub New()
	End Sub
	Public Sub New(ByVal oRow As LiteModel.CommunicationRow, ByVal oPool As DataPool)
		MyBase.New(oRow, oPool)
	End Sub
	Private ReadOnly Property CommunicationRow() As LiteModel.CommunicationRow
		Get
			Return Me.PrimaryRow
		End Get
	End Property

	Public ReadOnly Property CommunicationID() As Integer
		Get
			Return Me.CommunicationRow.CommunicationID
		End Get
	End Property
	Public ReadOnly Property Subject() As String
		Get
			Return Me.CommunicationRow.Subject
		End Get
	End Property
	Public ReadOnly Property Details() As String
		Get
			Return Me.CommunicationRow.Details
		End Get
	End Property
	Public ReadOnly Property CalendarStart() As Date?
		Get
			Return Me.CommunicationRow.CalendarStart
		End Get
	End Property
	Public ReadOnly Property CalendarEnd() As Date?
		Get
			Return Me.CommunicationRow.CalendarEnd
		End Get
	End Property
End Class
