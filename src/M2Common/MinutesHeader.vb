''' <summary>
''' Wraps a LiteModel minutes row bound to a DataPool through the EnhancedDataSet base, exposing its
''' ID and the nullable generated, finalized and web upload timestamps as read-only properties. Load
''' maps rows to wrappers and materializes them with ToArray, and each property reads PrimaryRow on
''' access.
''' </summary>
Public Class MinutesHeader : Inherits EnhancedDataSet
	Public Shared Function Load(ByVal oRows As IEnumerable(Of LiteModel.MinutesRow), ByVal oData As DataPool) As IEnumerable(Of MinutesHeader)
		Return (From r In oRows Select New MinutesHeader(r, oData)).ToArray()
	End Function
	Public Sub New()
	End Sub
	Public Sub New(ByVal oRow As LiteModel.MinutesRow, ByVal oPool As DataPool)
		MyBase.New(oRow, oPool)
	End Sub
	Private ReadOnly Property MinutesRow() As LiteModel.MinutesRow
		Get
			Return Me.PrimaryRow
		End Get
	End Property

	Public ReadOnly Property MinutesID() As Integer
		Get
			Return Me.MinutesRow.MinutesID
		End Get
	End Property
	Public ReadOnly Property Generated() As Date?
		Get
			Return Me.MinutesRow.Generated
		End Get
	End Property
	Public ReadOnly Property Finalized() As Date?
		Get
			Return Me.MinutesRow.Finalized
		End Get
	End Property
	Public ReadOnly Property WebUpload() As Date?
		Get
			Return Me.MinutesRow.WebUpload
		End Get
	End Property
End Class
