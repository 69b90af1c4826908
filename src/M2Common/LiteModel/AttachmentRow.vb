' Holds one attachment record, with file details, lock state, include settings and audit fields,
' each paired with an original copy for change detection. Every setter writes the current value
' and, while TrackChanges is off, the original as well, so populating a row leaves it unchanged.
' HasChangesEX walks all fields in declaration order and reports the first difference, and
' AcceptChanges copies every current value to its original to clear pending edits. Nullable
' columns expose an Is...Null property, and string columns use Is Nothing for the same test.
Option Compare Text

Namespace LiteModel
<Serializable()>
Public Class AttachmentRow
    Inherits LiteRow

    ''' <summary>
    ''' The key is a Long here, so SetNewID assigns the pool's number without any narrowing
    ''' conversion, and IDNumber returns it unchanged.
    ''' </summary>
    Private mAttachmentID As Long
    Private mAttachmentID_Original As Long
    Private mResolutionID As Integer
    Private mResolutionID_Original As Integer
    Private mSort As Short
    Private mSort_Original As Short
    Private mAttachmentTypeID As Byte
    Private mAttachmentTypeID_Original As Byte
    Private mAttachmentCategoryID As Nullable(Of Integer)
    Private mAttachmentCategoryID_Original As Nullable(Of Integer)
    Private mTitle As String
    Private mTitle_Original As String
    Private mFormalNumber As String
    Private mFormalNumber_Original As String
    Private mAttachmentVisibilityID As Byte
    Private mAttachmentVisibilityID_Original As Byte
    Private mIncludeAgendaID As Byte
    Private mIncludeAgendaID_Original As Byte
    Private mIncludeLetterID As Byte
    Private mIncludeLetterID_Original As Byte
    Private mIncludeRange As String
    Private mIncludeRange_Original As String
    Private mPath As String
    Private mPath_Original As String
    Private mFileFormat As String
    Private mFileFormat_Original As String
    ''' <summary>
    ''' Columns that may be empty use Nullable fields and are compared with Nullable.Equals; columns
    ''' such as Created and Updated are plain Date values and are always present.
    ''' </summary>
    Private mFileUpdated As Nullable(Of Date)
    Private mFileUpdated_Original As Nullable(Of Date)
    Private mFileSize As Nullable(Of Long)
    Private mFileSize_Original As Nullable(Of Long)
    Private mLocked As Nullable(Of Date)
    Private mLocked_Original As Nullable(Of Date)
    Private mLockedUserID As Nullable(Of Integer)
    Private mLockedUserID_Original As Nullable(Of Integer)
    Private mDepartmentID As Integer
    Private mDepartmentID_Original As Integer
    Private mRevisionNum As Short
    Private mRevisionNum_Original As Short
    ''' <summary>
    ''' Created and Updated hold a Date even on a fresh row, where the default value applies, so no
    ''' null test exists for them.
    ''' </summary>
    Private mCreated As Date
    Private mCreated_Original As Date
    Private mCreatedUserID As Integer
    Private mCreatedUserID_Original As Integer
    Private mUpdated As Date
    Private mUpdated_Original As Date
    Private mUpdatedUserID As Integer
    Private mUpdatedUserID_Original As Integer


    ''' <summary>
    ''' Setting the key through the property lets the TrackChanges rule decide whether the new key
    ''' counts as an edit.
    ''' </summary>
    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
        Me.AttachmentID = oPool.GetNextFreeNewRecordID(Of AttachmentRow)()
    End Sub

    Public Overrides ReadOnly Property IDNumber() As Long
        Get
            Return Me.mAttachmentID
        End Get
    End Property

    Public Overrides ReadOnly Property IDString() As String
        Get
            Return CType(Me.mAttachmentID, String)
        End Get
    End Property

    ''' <summary>
    ''' Any single differing field makes the whole row report changes, and the order of the checks
    ''' does not affect the result. Strings compare case-insensitively under Option Compare Text,
    ''' nullable values compare through Nullable.Equals, and the remaining numbers and dates compare
    ''' exactly.
    ''' </summary>
    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
        Get
            If Me.mAttachmentID <> Me.mAttachmentID_Original Then Return True
            If Me.mResolutionID <> Me.mResolutionID_Original Then Return True
            If Me.mSort <> Me.mSort_Original Then Return True
            If Me.mAttachmentTypeID <> Me.mAttachmentTypeID_Original Then Return True
            ' Nullable.Equals treats two empty values as equal and an empty value against a number
            ' as different: clearing a category of 3 to Nothing returns True here, whereas a
            ' lifted <> would yield Nothing and the If would skip it.
            If Not System.Nullable.Equals(Me.mAttachmentCategoryID, Me.mAttachmentCategoryID_Original) Then Return True
            ' Title, FormalNumber, IncludeRange, Path and FileFormat all compare without regard to
            ' case, so editing a Path from "Doc.PDF" to "doc.pdf" is not detected.
            If Me.mTitle <> Me.mTitle_Original Then Return True
            If Me.mFormalNumber <> Me.mFormalNumber_Original Then Return True
            If Me.mAttachmentVisibilityID <> Me.mAttachmentVisibilityID_Original Then Return True
            If Me.mIncludeAgendaID <> Me.mIncludeAgendaID_Original Then Return True
            If Me.mIncludeLetterID <> Me.mIncludeLetterID_Original Then Return True
            If Me.mIncludeRange <> Me.mIncludeRange_Original Then Return True
            If Me.mPath <> Me.mPath_Original Then Return True
            If Me.mFileFormat <> Me.mFileFormat_Original Then Return True
            If Not System.Nullable.Equals(Me.mFileUpdated, Me.mFileUpdated_Original) Then Return True
            If Not System.Nullable.Equals(Me.mFileSize, Me.mFileSize_Original) Then Return True
            ' Locked and LockedUserID are separate nullable fields, checked independently, so
            ' setting only one of them is still reported as a change.
            If Not System.Nullable.Equals(Me.mLocked, Me.mLocked_Original) Then Return True
            If Not System.Nullable.Equals(Me.mLockedUserID, Me.mLockedUserID_Original) Then Return True
            If Me.mDepartmentID <> Me.mDepartmentID_Original Then Return True
            If Me.mRevisionNum <> Me.mRevisionNum_Original Then Return True
            ' Dates compare to the exact tick, so even a change of a fraction of a second counts
            ' as an edit.
            If Me.mCreated <> Me.mCreated_Original Then Return True
            If Me.mCreatedUserID <> Me.mCreatedUserID_Original Then Return True
            If Me.mUpdated <> Me.mUpdated_Original Then Return True
            If Me.mUpdatedUserID <> Me.mUpdatedUserID_Original Then Return True
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Every field pair must appear here; a pair left out would keep HasChangesEX True after
    ''' acceptance whenever that field had been edited.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        Me.mAttachmentID_Original = Me.mAttachmentID
        Me.mResolutionID_Original = Me.mResolutionID
        Me.mSort_Original = Me.mSort
        Me.mAttachmentTypeID_Original = Me.mAttachmentTypeID
        Me.mAttachmentCategoryID_Original = Me.mAttachmentCategoryID
        Me.mTitle_Original = Me.mTitle
        Me.mFormalNumber_Original = Me.mFormalNumber
        Me.mAttachmentVisibilityID_Original = Me.mAttachmentVisibilityID
        Me.mIncludeAgendaID_Original = Me.mIncludeAgendaID
        Me.mIncludeLetterID_Original = Me.mIncludeLetterID
        Me.mIncludeRange_Original = Me.mIncludeRange
        Me.mPath_Original = Me.mPath
        Me.mFileFormat_Original = Me.mFileFormat
        Me.mFileUpdated_Original = Me.mFileUpdated
        Me.mFileSize_Original = Me.mFileSize
        Me.mLocked_Original = Me.mLocked
        Me.mLockedUserID_Original = Me.mLockedUserID
        Me.mDepartmentID_Original = Me.mDepartmentID
        Me.mRevisionNum_Original = Me.mRevisionNum
        Me.mCreated_Original = Me.mCreated
        Me.mCreatedUserID_Original = Me.mCreatedUserID
        Me.mUpdated_Original = Me.mUpdated
        Me.mUpdatedUserID_Original = Me.mUpdatedUserID
    End Sub


    Public Property AttachmentID() As Long
        Get
            Return Me.mAttachmentID
        End Get
        Set(ByVal Value As Long)
            ' With TrackChanges on, only the current value changes and the original stays for
            ' comparison; with it off, both are set and the row stays unchanged.
            Me.mAttachmentID = Value
            If Not Me.TrackChanges Then Me.mAttachmentID_Original = Value
        End Set
    End Property

    Public Property ResolutionID() As Integer
        Get
            Return Me.mResolutionID
        End Get
        Set(ByVal Value As Integer)
            Me.mResolutionID = Value
            If Not Me.TrackChanges Then Me.mResolutionID_Original = Value
        End Set
    End Property

    Public Property Sort() As Short
        Get
            Return Me.mSort
        End Get
        Set(ByVal Value As Short)
            Me.mSort = Value
            If Not Me.TrackChanges Then Me.mSort_Original = Value
        End Set
    End Property

    Public Property AttachmentTypeID() As Byte
        Get
            Return Me.mAttachmentTypeID
        End Get
        Set(ByVal Value As Byte)
            Me.mAttachmentTypeID = Value
            If Not Me.TrackChanges Then Me.mAttachmentTypeID_Original = Value
        End Set
    End Property

    Public Property AttachmentCategoryID() As Nullable(Of Integer)
        Get
            Return Me.mAttachmentCategoryID
        End Get
        Set(ByVal Value As Nullable(Of Integer))
            Me.mAttachmentCategoryID = Value
            If Not Me.TrackChanges Then Me.mAttachmentCategoryID_Original = Value
        End Set
    End Property

    ''' <summary>
    ''' True when no category is set; the category key is the only nullable integer key among this
    ''' row's links.
    ''' </summary>
    Public ReadOnly Property IsAttachmentCategoryIDNull As Boolean
        Get
            Return Not Me.mAttachmentCategoryID.HasValue
        End Get
    End Property

    Public Property Title() As String
        Get
            Return Me.mTitle
        End Get
        Set(ByVal Value As String)
            Me.mTitle = Value
            If Not Me.TrackChanges Then Me.mTitle_Original = Value
        End Set
    End Property

    Public Property FormalNumber() As String
        Get
            Return Me.mFormalNumber
        End Get
        Set(ByVal Value As String)
            Me.mFormalNumber = Value
            If Not Me.TrackChanges Then Me.mFormalNumber_Original = Value
        End Set
    End Property

    ''' <summary>
    ''' True only for a Nothing reference; a string of any length counts as set.
    ''' </summary>
    Public ReadOnly Property IsFormalNumberNull As Boolean
        Get
            Return Me.mFormalNumber Is Nothing
        End Get
    End Property

    Public Property AttachmentVisibilityID() As Byte
        Get
            Return Me.mAttachmentVisibilityID
        End Get
        Set(ByVal Value As Byte)
            Me.mAttachmentVisibilityID = Value
            If Not Me.TrackChanges Then Me.mAttachmentVisibilityID_Original = Value
        End Set
    End Property

    Public Property IncludeAgendaID() As Byte
        Get
            Return Me.mIncludeAgendaID
        End Get
        Set(ByVal Value As Byte)
            Me.mIncludeAgendaID = Value
            If Not Me.TrackChanges Then Me.mIncludeAgendaID_Original = Value
        End Set
    End Property

    Public Property IncludeLetterID() As Byte
        Get
            Return Me.mIncludeLetterID
        End Get
        Set(ByVal Value As Byte)
            Me.mIncludeLetterID = Value
            If Not Me.TrackChanges Then Me.mIncludeLetterID_Original = Value
        End Set
    End Property

    Public Property IncludeRange() As String
        Get
            Return Me.mIncludeRange
        End Get
        Set(ByVal Value As String)
            Me.mIncludeRange = Value
            If Not Me.TrackChanges Then Me.mIncludeRange_Original = Value
        End Set
    End Property

    Public ReadOnly Property IsIncludeRangeNull As Boolean
        Get
            Return Me.mIncludeRange Is Nothing
        End Get
    End Property

    Public Property Path() As String
        Get
            Return Me.mPath
        End Get
        Set(ByVal Value As String)
            Me.mPath = Value
            If Not Me.TrackChanges Then Me.mPath_Original = Value
        End Set
    End Property

    Public ReadOnly Property IsPathNull As Boolean
        Get
            Return Me.mPath Is Nothing
        End Get
    End Property

    Public Property FileFormat() As String
        Get
            Return Me.mFileFormat
        End Get
        Set(ByVal Value As String)
            Me.mFileFormat = Value
            If Not Me.TrackChanges Then Me.mFileFormat_Original = Value
        End Set
    End Property

    Public ReadOnly Property IsFileFormatNull As Boolean
        Get
            Return Me.mFileFormat Is Nothing
        End Get
    End Property

    Public Property FileUpdated() As Nullable(Of Date)
        Get
            Return Me.mFileUpdated
        End Get
        Set(ByVal Value As Nullable(Of Date))
            Me.mFileUpdated = Value
            If Not Me.TrackChanges Then Me.mFileUpdated_Original = Value
        End Set
    End Property

    Public ReadOnly Property IsFileUpdatedNull As Boolean
        Get
            Return Not Me.mFileUpdated.HasValue
        End Get
    End Property

    Public Property FileSize() As Nullable(Of Long)
        Get
            Return Me.mFileSize
        End Get
        Set(ByVal Value As Nullable(Of Long))
            Me.mFileSize = Value
            If Not Me.TrackChanges Then Me.mFileSize_Original = Value
        End Set
    End Property

    ''' <summary>
    ''' True when no size is recorded, which is different from a recorded size of 0.
    ''' </summary>
    Public ReadOnly Property IsFileSizeNull As Boolean
        Get
            Return Not Me.mFileSize.HasValue
        End Get
    End Property

    Public Property Locked() As Nullable(Of Date)
        Get
            Return Me.mLocked
        End Get
        Set(ByVal Value As Nullable(Of Date))
            Me.mLocked = Value
            If Not Me.TrackChanges Then Me.mLocked_Original = Value
        End Set
    End Property

    ''' <summary>
    ''' Reports only on the lock time; LockedUserID has its own null test and can differ.
    ''' </summary>
    Public ReadOnly Property IsLockedNull As Boolean
        Get
            Return Not Me.mLocked.HasValue
        End Get
    End Property

    Public Property LockedUserID() As Nullable(Of Integer)
        Get
            Return Me.mLockedUserID
        End Get
        Set(ByVal Value As Nullable(Of Integer))
            Me.mLockedUserID = Value
            If Not Me.TrackChanges Then Me.mLockedUserID_Original = Value
        End Set
    End Property

    Public ReadOnly Property IsLockedUserIDNull As Boolean
        Get
            Return Not Me.mLockedUserID.HasValue
        End Get
    End Property

    Public Property DepartmentID() As Integer
        Get
            Return Me.mDepartmentID
        End Get
        Set(ByVal Value As Integer)
            Me.mDepartmentID = Value
            If Not Me.TrackChanges Then Me.mDepartmentID_Original = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as Short, so revision numbers range from -32768 to 32767.
    ''' </summary>
    Public Property RevisionNum() As Short
        Get
            Return Me.mRevisionNum
        End Get
        Set(ByVal Value As Short)
            Me.mRevisionNum = Value
            If Not Me.TrackChanges Then Me.mRevisionNum_Original = Value
        End Set
    End Property

    Public Property Created() As Date
        Get
            Return Me.mCreated
        End Get
        Set(ByVal Value As Date)
            Me.mCreated = Value
            If Not Me.TrackChanges Then Me.mCreated_Original = Value
        End Set
    End Property

    Public Property CreatedUserID() As Integer
        Get
            Return Me.mCreatedUserID
        End Get
        Set(ByVal Value As Integer)
            Me.mCreatedUserID = Value
            If Not Me.TrackChanges Then Me.mCreatedUserID_Original = Value
        End Set
    End Property

    ''' <summary>
    ''' Updated is tracked like any other field, so setting it alone with TrackChanges on is enough
    ''' to make HasChangesEX return True.
    ''' </summary>
    Public Property Updated() As Date
        Get
            Return Me.mUpdated
        End Get
        Set(ByVal Value As Date)
            Me.mUpdated = Value
            If Not Me.TrackChanges Then Me.mUpdated_Original = Value
        End Set
    End Property

    Public Property UpdatedUserID() As Integer
        Get
            Return Me.mUpdatedUserID
        End Get
        Set(ByVal Value As Integer)
            Me.mUpdatedUserID = Value
            If Not Me.TrackChanges Then Me.mUpdatedUserID_Original = Value
        End Set
    End Property

End Class
End Namespace
