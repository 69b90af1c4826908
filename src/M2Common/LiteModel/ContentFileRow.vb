' Holds one content file record: an Integer key, a ContentFileTypeID, a title, a file format, an
' optional FileUpdated time and an Inactive flag. Each field keeps an _Original baseline that
' setters update only while TrackChanges is off. HasChangesEX compares the pairs, and
' AcceptChanges copies current into baseline. SetNewID draws the key from a DataPool. Option
' Compare Text makes string checks ignore case.
Option Compare Text

Namespace LiteModel
	<Serializable()>
	Public Class ContentFileRow
		Inherits LiteRow

		Sub New()
		End Sub
		''' <summary>
		''' Uses the ContentFileID property, so with TrackChanges on, the new ID counts as a pending
		''' change until AcceptChanges.
		''' </summary>
		Public Overrides Sub SetNewID(oPool As DataPool)
			ContentFileID = oPool.GetNextFreeNewRecordID(Of ContentFileRow)()
		End Sub
		Public Overrides ReadOnly Property IDNumber() As Long
			Get
				Return mContentFileID
			End Get
		End Property
		Public Overrides ReadOnly Property IDString() As String
			Get
				Return mContentFileID	'serial 'guid
			End Get
		End Property
		''' <summary>
		''' Stops at the first differing field. The title and format compare without regard to case,
		''' so "pdf" and "PDF" count as the same format.
		''' </summary>
		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get
				If mContentFileID <> mContentFileID_Original Then Return True
				If mContentFileTypeID <> mContentFileTypeID_Original Then Return True
				If mContentFileTitle <> mContentFileTitle_Original Then Return True
				If mFileFormat <> mFileFormat_Original Then Return True
				If mFileUpdated <> mFileUpdated_Original Then Return True
				If mInactive <> mInactive_Original Then Return True
				Return False
			End Get
		End Property
		''' <summary>
		''' Copies all six current values to their baselines; any field added must appear here and
		''' in HasChangesEX.
		''' </summary>
		Public Overrides Sub AcceptChanges()
			mContentFileID_Original = mContentFileID
			mContentFileTypeID_Original = mContentFileTypeID
			mContentFileTitle_Original = mContentFileTitle
			mFileFormat_Original = mFileFormat
			mFileUpdated_Original = mFileUpdated
			mInactive_Original = mInactive
		End Sub

		'--- fields -----------------------------------------------------------------

		Private mContentFileID As Integer
		Private mContentFileID_Original As Integer
		Public Property ContentFileID() As Integer
			Get
				Return mContentFileID
			End Get
			Set(ByVal value As Integer)
				mContentFileID = value
				' The baseline follows only while TrackChanges is off, and every setter here
				' follows this rule.
				If Not TrackChanges Then mContentFileID_Original = value
			End Set
		End Property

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

		''' <summary>
		''' Unlike the nullable fields, the title has no Is...Null check, and Nothing and "" are
		''' equal in HasChangesEX.
		''' </summary>
		Private mContentFileTitle As String
		Private mContentFileTitle_Original As String
		Public Property ContentFileTitle() As String
			Get
				Return mContentFileTitle
			End Get
			Set(ByVal value As String)
				mContentFileTitle = value
				If Not TrackChanges Then mContentFileTitle_Original = value
			End Set
		End Property

		Private mFileFormat As String
		Private mFileFormat_Original As String
		Public Property FileFormat() As String
			Get
				Return mFileFormat
			End Get
			Set(ByVal value As String)
				mFileFormat = value
				If Not TrackChanges Then mFileFormat_Original = value
			End Set
		End Property

		Private mFileUpdated As System.Nullable(Of DateTime)
		Private mFileUpdated_Original As System.Nullable(Of DateTime)
		Public Property FileUpdated() As System.Nullable(Of DateTime)
			Get
				Return mFileUpdated
			End Get
			Set(ByVal value As System.Nullable(Of DateTime))
				mFileUpdated = value
				If Not TrackChanges Then mFileUpdated_Original = value
			End Set
		End Property
		''' <summary>
		''' True when no FileUpdated time is stored.
		''' </summary>
		Public ReadOnly Property IsFileUpdatedNull() As Boolean
			Get
				Return Not mFileUpdated.HasValue
			End Get
		End Property

		Private mInactive As Boolean
		Private mInactive_Original As Boolean
		Public Property Inactive() As Boolean
			Get
				Return mInactive
			End Get
			Set(ByVal value As Boolean)
				mInactive = value
				If Not TrackChanges Then mInactive_Original = value
			End Set
		End Property

	End Class
End Namespace
