''' <summary>
''' Wraps a LiteModel public hearing row, passed with its DataPool to the EnhancedDataSet base, and
''' exposes its ID, title and short title as read-only properties. Load builds one wrapper per input
''' row and copies the results into an array, so the LINQ projection is not deferred.
''' </summary>
Public Class PublicHearing : Inherits EnhancedDataSet
	Public Shared Function Load(ByVal oRows As IEnumerable(Of LiteModel.PublicHearingRow), ByVal oData As DataPool) As IEnumerable(Of PublicHearing)
		Return (From r In oRows Select New PublicHearing(r, oData)).ToArray()
	End Function
	Public Sub New()
	End Sub
	Public Sub New(ByVal oRow As LiteModel.PublicHearingRow, ByVal oPool As DataPool)
		MyBase.New(oRow, oPool)
	End Sub
	Private ReadOnly Property PublicHearingRow() As LiteModel.PublicHearingRow
		Get
			Return Me.PrimaryRow
		End Get
	End Property

	Public ReadOnly Property PublicHearingID() As Integer
		Get
			Return Me.PublicHearingRow.PublicHearingID
		End Get
	End Property
	Public ReadOnly Property Title() As String
		Get
			Return Me.PublicHearingRow.Title
		End Get
	End Property
	Public ReadOnly Property ShortTitle() As String
		Get
			Return Me.PublicHearingRow.ShortTitle
		End Get
	End Property
End Class
