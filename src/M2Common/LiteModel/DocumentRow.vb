' Holds one editable document record (type, title, reference text, lookup, number, date and memo
' slots, file format and timestamps, plus creating and updating user IDs) together with a snapshot
' of each field's last accepted value. Each setter writes the field and, while the inherited
' TrackChanges flag is off, its snapshot as well, so freshly loaded values start out unchanged.
' HasChangesEX compares every field with its snapshot, AcceptChanges copies all current values
' into the snapshots, and SetNewID draws a fresh key from a DataPool. The Is...Null properties
' report absent values for the optional string and Nullable fields.
Option Compare Text


Namespace LiteModel
    <System.Serializable()> _
    Public Class DocumentRow
        Inherits LiteRow

        ''' <summary>
        ''' Int64 key; IDNumber returns it unchanged and IDString formats it, so 1234 becomes
        ''' "1234".
        ''' </summary>
        Private mDocumentID As Int64
        Private mDocumentID_Original As Int64

        Private mDocumentTypeID As Int16
        Private mDocumentTypeID_Original As Int16

        Private mTitle As String
        Private mTitle_Original As String

        Private mRefText1 As String
        Private mRefText1_Original As String

        Private mRefText2 As String
        Private mRefText2_Original As String

        Private mRefText3 As String
        Private mRefText3_Original As String

        ''' <summary>
        ''' Nullable slots use Nothing for an absent value; the matching Is...Null properties test
        ''' HasValue rather than comparing with zero, so a stored 0 counts as present.
        ''' </summary>
        Private mRefLookup1 As System.Nullable(Of Int32)
        Private mRefLookup1_Original As System.Nullable(Of Int32)

        Private mRefLookup2 As System.Nullable(Of Int32)
        Private mRefLookup2_Original As System.Nullable(Of Int32)

        Private mRefNum1 As System.Nullable(Of Int64)
        Private mRefNum1_Original As System.Nullable(Of Int64)

        Private mRefNum2 As System.Nullable(Of Int64)
        Private mRefNum2_Original As System.Nullable(Of Int64)

        Private mRefDate1 As System.Nullable(Of Date)
        Private mRefDate1_Original As System.Nullable(Of Date)

        Private mRefDate2 As System.Nullable(Of Date)
        Private mRefDate2_Original As System.Nullable(Of Date)

        Private mRefMemo1 As String
        Private mRefMemo1_Original As String

        Private mRefMemo2 As String
        Private mRefMemo2_Original As String

        Private mFileFormat As String
        Private mFileFormat_Original As String

        Private mFileUpdated As System.Nullable(Of Date)
        Private mFileUpdated_Original As System.Nullable(Of Date)

        ''' <summary>
        ''' Created and Updated are plain Date values with no null state; one never assigned holds
        ''' Date's default of midnight, 1 January 0001, which equals an unassigned snapshot and so
        ''' is not a change.
        ''' </summary>
        Private mCreated As Date
        Private mCreated_Original As Date

        Private mCreatedUserID As Int32
        Private mCreatedUserID_Original As Int32

        Private mUpdated As Date
        Private mUpdated_Original As Date

        Private mUpdatedUserID As Int32
        Private mUpdatedUserID_Original As Int32


        ''' <summary>
        ''' Assigns the pool's next free ID through the DocumentID setter, so with TrackChanges on
        ''' the key differs from its snapshot and HasChangesEX reports the row changed until
        ''' AcceptChanges runs.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            Me.DocumentID = oPool.GetNextFreeNewRecordID(Of DocumentRow)()
        End Sub

        Public Overrides ReadOnly Property IDNumber As Int64
            Get
                Return mDocumentID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString As String
            Get
                Return CType(mDocumentID, String)
            End Get
        End Property

        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                ' Returns True at the first field that differs from its snapshot and False only
                ' when all twenty match; a field added to the class needs a check here and a copy
                ' in AcceptChanges, or its edits go unnoticed.
                If mDocumentID <> mDocumentID_Original Then Return True
                If mDocumentTypeID <> mDocumentTypeID_Original Then Return True
                ' Under Option Compare Text this string comparison ignores case, and VB treats
                ' Nothing and "" as equal, so changing "invoice" to "Invoice" or Nothing to ""
                ' does not mark the row changed; the same holds for the RefText, RefMemo and
                ' FileFormat checks.
                If mTitle <> mTitle_Original Then Return True
                If mRefText1 <> mRefText1_Original Then Return True
                If mRefText2 <> mRefText2_Original Then Return True
                If mRefText3 <> mRefText3_Original Then Return True
                ' Nullable.Equals treats two Nothing values as equal and Nothing against any
                ' value, including 0, as different, so clearing RefLookup1 from 5 to Nothing is
                ' detected.
                If Not System.Nullable.Equals(mRefLookup1, mRefLookup1_Original) Then Return True
                If Not System.Nullable.Equals(mRefLookup2, mRefLookup2_Original) Then Return True
                If Not System.Nullable.Equals(mRefNum1, mRefNum1_Original) Then Return True
                If Not System.Nullable.Equals(mRefNum2, mRefNum2_Original) Then Return True
                If Not System.Nullable.Equals(mRefDate1, mRefDate1_Original) Then Return True
                If Not System.Nullable.Equals(mRefDate2, mRefDate2_Original) Then Return True
                If mRefMemo1 <> mRefMemo1_Original Then Return True
                If mRefMemo2 <> mRefMemo2_Original Then Return True
                If mFileFormat <> mFileFormat_Original Then Return True
                If Not System.Nullable.Equals(mFileUpdated, mFileUpdated_Original) Then Return True
                ' Date comparison is exact to the tick, so reassigning Created with only different
                ' milliseconds still registers as a change.
                If mCreated <> mCreated_Original Then Return True
                If mCreatedUserID <> mCreatedUserID_Original Then Return True
                If mUpdated <> mUpdated_Original Then Return True
                If mUpdatedUserID <> mUpdatedUserID_Original Then Return True
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Afterward every field equals its snapshot, so HasChangesEX is False until a setter runs
        ''' with TrackChanges on.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            Me.mDocumentID_Original = Me.mDocumentID
            Me.mDocumentTypeID_Original = Me.mDocumentTypeID
            Me.mTitle_Original = Me.mTitle
            Me.mRefText1_Original = Me.mRefText1
            Me.mRefText2_Original = Me.mRefText2
            Me.mRefText3_Original = Me.mRefText3
            Me.mRefLookup1_Original = Me.mRefLookup1
            Me.mRefLookup2_Original = Me.mRefLookup2
            Me.mRefNum1_Original = Me.mRefNum1
            Me.mRefNum2_Original = Me.mRefNum2
            Me.mRefDate1_Original = Me.mRefDate1
            Me.mRefDate2_Original = Me.mRefDate2
            Me.mRefMemo1_Original = Me.mRefMemo1
            Me.mRefMemo2_Original = Me.mRefMemo2
            Me.mFileFormat_Original = Me.mFileFormat
            Me.mFileUpdated_Original = Me.mFileUpdated
            Me.mCreated_Original = Me.mCreated
            Me.mCreatedUserID_Original = Me.mCreatedUserID
            Me.mUpdated_Original = Me.mUpdated
            Me.mUpdatedUserID_Original = Me.mUpdatedUserID
        End Sub


        Public Sub New()
        End Sub

        Public Property DocumentID() As Int64
            Get
                Return Me.mDocumentID
            End Get
            Set(ByVal Value As Int64)
                Me.mDocumentID = Value
                ' With tracking off the snapshot follows the value, which lets loading fill a row
                ' without marking it changed; every setter below repeats this.
                If Not TrackChanges Then Me.mDocumentID_Original = Value
            End Set
        End Property

        Public Property DocumentTypeID() As Int16
            Get
                Return Me.mDocumentTypeID
            End Get
            Set(ByVal Value As Int16)
                Me.mDocumentTypeID = Value
                If Not TrackChanges Then Me.mDocumentTypeID_Original = Value
            End Set
        End Property

        Public Property Title() As String
            Get
                Return Me.mTitle
            End Get
            Set(ByVal Value As String)
                Me.mTitle = Value
                If Not TrackChanges Then Me.mTitle_Original = Value
            End Set
        End Property

        Public Property RefText1() As String
            Get
                Return Me.mRefText1
            End Get
            Set(ByVal Value As String)
                Me.mRefText1 = Value
                If Not TrackChanges Then Me.mRefText1_Original = Value
            End Set
        End Property

        ''' <summary>
        ''' Only Nothing counts as null here; an empty string is reported as present, even though
        ''' HasChangesEX treats Nothing and "" as equal, so switching between them flips this result
        ''' without marking the row changed.
        ''' </summary>
        Public ReadOnly Property IsRefText1Null() As Boolean
            Get
                Return Me.mRefText1 Is Nothing
            End Get
        End Property

        Public Property RefText2() As String
            Get
                Return Me.mRefText2
            End Get
            Set(ByVal Value As String)
                Me.mRefText2 = Value
                If Not TrackChanges Then Me.mRefText2_Original = Value
            End Set
        End Property

        Public ReadOnly Property IsRefText2Null() As Boolean
            Get
                Return Me.mRefText2 Is Nothing
            End Get
        End Property

        Public Property RefText3() As String
            Get
                Return Me.mRefText3
            End Get
            Set(ByVal Value As String)
                Me.mRefText3 = Value
                If Not TrackChanges Then Me.mRefText3_Original = Value
            End Set
        End Property

        Public ReadOnly Property IsRefText3Null() As Boolean
            Get
                Return Me.mRefText3 Is Nothing
            End Get
        End Property

        Public Property RefLookup1() As System.Nullable(Of Int32)
            Get
                Return Me.mRefLookup1
            End Get
            Set(ByVal Value As System.Nullable(Of Int32))
                Me.mRefLookup1 = Value
                If Not TrackChanges Then Me.mRefLookup1_Original = Value
            End Set
        End Property

        Public ReadOnly Property IsRefLookup1Null() As Boolean
            Get
                Return Not Me.mRefLookup1.HasValue
            End Get
        End Property

        Public Property RefLookup2() As System.Nullable(Of Int32)
            Get
                Return Me.mRefLookup2
            End Get
            Set(ByVal Value As System.Nullable(Of Int32))
                Me.mRefLookup2 = Value
                If Not TrackChanges Then Me.mRefLookup2_Original = Value
            End Set
        End Property

        Public ReadOnly Property IsRefLookup2Null() As Boolean
            Get
                Return Not Me.mRefLookup2.HasValue
            End Get
        End Property

        Public Property RefNum1() As System.Nullable(Of Int64)
            Get
                Return Me.mRefNum1
            End Get
            Set(ByVal Value As System.Nullable(Of Int64))
                Me.mRefNum1 = Value
                If Not TrackChanges Then Me.mRefNum1_Original = Value
            End Set
        End Property

        Public ReadOnly Property IsRefNum1Null() As Boolean
            Get
                Return Not Me.mRefNum1.HasValue
            End Get
        End Property

        Public Property RefNum2() As System.Nullable(Of Int64)
            Get
                Return Me.mRefNum2
            End Get
            Set(ByVal Value As System.Nullable(Of Int64))
                Me.mRefNum2 = Value
                If Not TrackChanges Then Me.mRefNum2_Original = Value
            End Set
        End Property

        Public ReadOnly Property IsRefNum2Null() As Boolean
            Get
                Return Not Me.mRefNum2.HasValue
            End Get
        End Property

        ''' <summary>
        ''' Date slots are compared with Nullable.Equals, so two dates on the same day that differ
        ''' only in time of day still count as different.
        ''' </summary>
        Public Property RefDate1() As System.Nullable(Of Date)
            Get
                Return Me.mRefDate1
            End Get
            Set(ByVal Value As System.Nullable(Of Date))
                Me.mRefDate1 = Value
                If Not TrackChanges Then Me.mRefDate1_Original = Value
            End Set
        End Property

        Public ReadOnly Property IsRefDate1Null() As Boolean
            Get
                Return Not Me.mRefDate1.HasValue
            End Get
        End Property

        Public Property RefDate2() As System.Nullable(Of Date)
            Get
                Return Me.mRefDate2
            End Get
            Set(ByVal Value As System.Nullable(Of Date))
                Me.mRefDate2 = Value
                If Not TrackChanges Then Me.mRefDate2_Original = Value
            End Set
        End Property

        Public ReadOnly Property IsRefDate2Null() As Boolean
            Get
                Return Not Me.mRefDate2.HasValue
            End Get
        End Property

        Public Property RefMemo1() As String
            Get
                Return Me.mRefMemo1
            End Get
            Set(ByVal Value As String)
                Me.mRefMemo1 = Value
                If Not TrackChanges Then Me.mRefMemo1_Original = Value
            End Set
        End Property

        Public ReadOnly Property IsRefMemo1Null() As Boolean
            Get
                Return Me.mRefMemo1 Is Nothing
            End Get
        End Property

        Public Property RefMemo2() As String
            Get
                Return Me.mRefMemo2
            End Get
            Set(ByVal Value As String)
                Me.mRefMemo2 = Value
                If Not TrackChanges Then Me.mRefMemo2_Original = Value
            End Set
        End Property

        Public ReadOnly Property IsRefMemo2Null() As Boolean
            Get
                Return Me.mRefMemo2 Is Nothing
            End Get
        End Property

        ''' <summary>
        ''' FileFormat has no matching null test property, though as a String it can still hold
        ''' Nothing.
        ''' </summary>
        Public Property FileFormat() As String
            Get
                Return Me.mFileFormat
            End Get
            Set(ByVal Value As String)
                Me.mFileFormat = Value
                If Not TrackChanges Then Me.mFileFormat_Original = Value
            End Set
        End Property

        ''' <summary>
        ''' Unlike Updated, FileUpdated is Nullable, so a document without a file timestamp holds
        ''' Nothing and IsFileUpdatedNull returns True.
        ''' </summary>
        Public Property FileUpdated() As System.Nullable(Of Date)
            Get
                Return Me.mFileUpdated
            End Get
            Set(ByVal Value As System.Nullable(Of Date))
                Me.mFileUpdated = Value
                If Not TrackChanges Then Me.mFileUpdated_Original = Value
            End Set
        End Property

        Public ReadOnly Property IsFileUpdatedNull() As Boolean
            Get
                Return Not Me.mFileUpdated.HasValue
            End Get
        End Property

        ''' <summary>
        ''' Created and CreatedUserID accept reassignment like any other field; setting either after
        ''' AcceptChanges with TrackChanges on makes the row report changes.
        ''' </summary>
        Public Property Created() As Date
            Get
                Return Me.mCreated
            End Get
            Set(ByVal Value As Date)
                Me.mCreated = Value
                If Not TrackChanges Then Me.mCreated_Original = Value
            End Set
        End Property

        Public Property CreatedUserID() As Int32
            Get
                Return Me.mCreatedUserID
            End Get
            Set(ByVal Value As Int32)
                Me.mCreatedUserID = Value
                If Not TrackChanges Then Me.mCreatedUserID_Original = Value
            End Set
        End Property

        ''' <summary>
        ''' No member of this class sets Updated or UpdatedUserID; callers assign them, and with
        ''' tracking on each assignment to a new value counts as a change.
        ''' </summary>
        Public Property Updated() As Date
            Get
                Return Me.mUpdated
            End Get
            Set(ByVal Value As Date)
                Me.mUpdated = Value
                If Not TrackChanges Then Me.mUpdated_Original = Value
            End Set
        End Property

        ''' <summary>
        ''' An UpdatedUserID never assigned holds 0, which matches an unassigned snapshot.
        ''' </summary>
        Public Property UpdatedUserID() As Int32
            Get
                Return Me.mUpdatedUserID
            End Get
            Set(ByVal Value As Int32)
                Me.mUpdatedUserID = Value
                If Not TrackChanges Then Me.mUpdatedUserID_Original = Value
            End Set
        End Property

    End Class

End Namespace
