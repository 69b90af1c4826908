' Holds a content file type, an Integer key and a name, with baselines that setters update only
' while TrackChanges is off. HasChangesEX compares the two pairs, and AcceptChanges resets them.
Option Compare Text

Namespace LiteModel
	<Serializable()>
	Public Class ContentFileTypeRow
		Inherits LiteRow

		Sub New()
		End Sub
		''' <summary>
		''' Assigns through the property, so the baseline ID follows only when TrackChanges is off.
		''' </summary>
		Public Overrides Sub SetNewID(oPool As DataPool)
			ContentFileTypeID = oPool.GetNextFreeNewRecordID(Of ContentFileTypeRow)()
		End Sub
		Public Overrides ReadOnly Property IDNumber() As Long
			Get
				Return mContentFileTypeID
			End Get
		End Property
		''' <summary>
		''' The Integer key becomes its decimal text, so 5 gives "5".
		''' </summary>
		Public Overrides ReadOnly Property IDString() As String
			Get
				Return mContentFileTypeID	'serial 'guid
			End Get
		End Property
		''' <summary>
		''' The name comparison ignores case, so "Minutes" and "MINUTES" are equal here.
		''' </summary>
		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get
				If mContentFileTypeID <> mContentFileTypeID_Original Then Return True
				If mContentFileTypeName <> mContentFileTypeName_Original Then Return True
				Return False
			End Get
		End Property
		Public Overrides Sub AcceptChanges()
			mContentFileTypeID_Original = mContentFileTypeID
			mContentFileTypeName_Original = mContentFileTypeName
		End Sub

		'--- fields -----------------------------------------------------------------

		Private mContentFileTypeID As Integer
		Private mContentFileTypeID_Original As Integer
		Public Property ContentFileTypeID() As Integer
			Get
				Return mContentFileTypeID
			End Get
			Set(ByVal value As Integer)
				mContentFileTypeID = value
				If Not TrackChanges Then mContentFileTypeID_Original = value
			End Set
		End Property

		Private mContentFileTypeName As String
		Private mContentFileTypeName_Original As String
		Public Property ContentFileTypeName() As String
			Get
				Return mContentFileTypeName
			End Get
			Set(ByVal value As String)
				mContentFileTypeName = value
				If Not TrackChanges Then mContentFileTypeName_Original = value
			End Set
		End Property

	End Class
End Namespace
