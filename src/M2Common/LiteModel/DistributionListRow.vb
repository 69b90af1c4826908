' Holds one distribution list record as a tracked row: each of its five columns is stored as a
' current and an original value. Setters also write the original while TrackChanges is off,
' HasChangesEX compares the pairs, and AcceptChanges resets the originals to the current values.
' SetNewID takes a fresh ID from a DataPool keyed by this row type. Option Compare Text makes the
' name comparison case-insensitive.
Option Compare Text

Namespace LiteModel

    <Serializable()> Public Class DistributionListRow
        Inherits LiteRow
        Private mDistributionListID As Integer
        Private mDistributionListID_Original As Integer
        Private mDistributionListName As String
        Private mDistributionListName_Original As String
        Private mAllowWebSignup As Boolean
        Private mAllowWebSignup_Original As Boolean
        Private mOwnerDepartmentID As Integer?
        Private mOwnerDepartmentID_Original As Integer?
        Private mInactive As Boolean
        Private mInactive_Original As Boolean

        Public Sub New()
        End Sub
        ''' <summary>
        ''' Assigns through the property, so the new ID is tracked as a change only when
        ''' TrackChanges is on.
        ''' </summary>
        Public Overrides Sub SetNewID(oPool As DataPool)
            DistributionListID = oPool.[GetNextFreeNewRecordID](Of DistributionListRow)()
        End Sub
        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                Return mDistributionListID
            End Get
        End Property
        ''' <summary>
        ''' Converts the Integer ID implicitly, so list 15 gives "15".
        ''' </summary>
        Public Overrides ReadOnly Property IDString() As String
            Get
                Return mDistributionListID
            End Get
        End Property

        ''' <summary>
        ''' Returns True at the first differing pair. Under Option Compare Text a name change only
        ''' in case, such as "Board" to "BOARD", is not seen. Nullable.Equals catches a move between
        ''' Nothing and a department ID that &lt;&gt; would miss.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If mDistributionListID <> mDistributionListID_Original Then Return True
                If mDistributionListName <> mDistributionListName_Original Then Return True
                If mAllowWebSignup <> mAllowWebSignup_Original Then Return True
                If Not Nullable.Equals(mOwnerDepartmentID, mOwnerDepartmentID_Original) Then Return True
                If mInactive <> mInactive_Original Then Return True
                Return False
            End Get
        End Property
        Public Overrides Sub AcceptChanges()
            mDistributionListID_Original = mDistributionListID
            mDistributionListName_Original = mDistributionListName
            mAllowWebSignup_Original = mAllowWebSignup
            mOwnerDepartmentID_Original = mOwnerDepartmentID
            mInactive_Original = mInactive
        End Sub
        Public Property DistributionListID() As Integer
            Get
                Return mDistributionListID
            End Get
            Set(ByVal value As Integer)
                mDistributionListID = value
                If Not TrackChanges Then mDistributionListID_Original = value
            End Set
        End Property
        Public Property DistributionListName() As String
            Get
                Return mDistributionListName
            End Get
            Set(ByVal value As String)
                mDistributionListName = value
                If Not TrackChanges Then mDistributionListName_Original = value
            End Set
        End Property
        ''' <summary>
        ''' Plain Boolean, so any switch between True and False counts as a change when tracked.
        ''' </summary>
        Public Property AllowWebSignup() As Boolean
            Get
                Return mAllowWebSignup
            End Get
            Set(ByVal value As Boolean)
                mAllowWebSignup = value
                If Not TrackChanges Then mAllowWebSignup_Original = value
            End Set
        End Property
        ''' <summary>
        ''' Nothing means no owning department is set, and IsOwnerDepartmentIDNull reports that case
        ''' by reading HasValue.
        ''' </summary>
        Public Property OwnerDepartmentID() As Integer?
            Get
                Return mOwnerDepartmentID
            End Get
            Set(ByVal value As Integer?)
                mOwnerDepartmentID = value
                If Not TrackChanges Then mOwnerDepartmentID_Original = value
            End Set
        End Property
        Public ReadOnly Property IsOwnerDepartmentIDNull() As Boolean
            Get
                Return Not mOwnerDepartmentID.HasValue
            End Get
        End Property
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
