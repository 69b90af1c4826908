' Holds one row class for each of nine tables, and each class tracks whether its row has been
' edited since the last baseline. Every column keeps a current field and an _Original twin. Each
' setter writes the current field, and while TrackChanges is False it writes the twin as well, so
' values loaded before tracking starts become the baseline rather than an edit. HasChangesEX tests
' the columns in order and returns True at the first mismatch. AcceptChanges copies every current
' value onto its twin, and SetNewID asks the DataPool for the next free ID of that row type and
' assigns it through the key property. Option Compare Text here makes every string <> in the
' change checks ignore case.
Option Compare Text
Option Explicit On

Namespace LiteModel
#Region "MediaRouting Table"


    <Serializable()> _
    Partial Public Class MediaRoutingRow
        Inherits LiteRow

        ''' <summary>
        ''' Each column is a pair: the m field is what callers read and write, and the _Original
        ''' field is the baseline that HasChangesEX compares against and AcceptChanges refreshes.
        ''' Adding a column needs both fields, a test in HasChangesEX, a copy in AcceptChanges and a
        ''' setter with the TrackChanges line. If any of these is left out, that column's edits
        ''' either go unreported or are never cleared.
        ''' </summary>
        Private mMediaRoutingID As Integer
        Private mMediaRoutingID_Original As Integer
        ''' <summary>
        ''' A nullable Short, so "no encoder" is kept apart from 0. The pair is compared with
        ''' Nullable.Equals because &lt;&gt; on nullables does not give a plain Boolean.
        ''' </summary>
        Private mMediaEncoderID As Short?
        Private mMediaEncoderID_Original As Short?
        Private mMediaServerTypeID As Byte
        Private mMediaServerTypeID_Original As Byte
        Private mPrioritySort As Byte
        Private mPrioritySort_Original As Byte
        ''' <summary>
        ''' Subnet, Mask and MediaURL may each hold Nothing. In this class only MediaURL has an
        ''' IsNull test.
        ''' </summary>
        Private mSubnet As String
        Private mSubnet_Original As String
        Private mMask As String
        Private mMask_Original As String
        Private mMediaURL As String
        Private mMediaURL_Original As String
        Private mDestinationEncoderID As Short?
        Private mDestinationEncoderID_Original As Short?
        Private mAutoDetected As Boolean
        Private mAutoDetected_Original As Boolean
        Private mInactive As Boolean
        Private mInactive_Original As Boolean
#Region "Constructors"
        '/ <summary>
        '/   Initializes an instance
        '/ </summary>
        Public Sub New()
        End Sub
#End Region

        ''' <summary>
        ''' Stores the pool's next free ID through the MediaRoutingID property rather than the
        ''' field, so the setter's TrackChanges rule applies. With tracking on, a new ID that
        ''' differs from the old one makes HasChangesEX True until AcceptChanges runs.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            MediaRoutingID = oPool.GetNextFreeNewRecordID(Of MediaRoutingRow)()
        End Sub
        ''' <summary>
        ''' Returns an ID unique within this table used for distingishing records.
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                ' Widens the Integer key to Long so every row type reports its ID through one
                ' type. For example, 42 becomes 42L with nothing lost.
                Return CLng(mMediaRoutingID)
            End Get
        End Property
        ''' <summary>
        ''' Returns a string version of ID Number
        ''' </summary>
        Public Overrides ReadOnly Property IDString As String
            Get
                ' Converts the same key used by IDNumber to text, so ID 42 gives "42". Both
                ' properties always describe the same value.
                Return CStr(mMediaRoutingID)
            End Get
        End Property
        ''' <summary>
        ''' Checks the main row values to see if any have changed
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                'Tests each column for changes
                If mMediaRoutingID <> mMediaRoutingID_Original Then Return True
                ' Nullable.Equals counts two Nothing values as equal and Nothing against a value
                ' as different. For example, Nothing to 5 is a change, while Nothing to Nothing is
                ' not. A plain <> would yield Nothing when either side is empty, and If would
                ' treat that as False, so a null-to-value edit would be missed.
                If Not System.Nullable.Equals(mMediaEncoderID, mMediaEncoderID_Original) Then Return True
                ' Byte columns compare by value, so setting 3 back to 3 is not a change even with
                ' tracking on.
                If mMediaServerTypeID <> mMediaServerTypeID_Original Then Return True
                If mPrioritySort <> mPrioritySort_Original Then Return True
                ' Under Option Compare Text this test ignores case, so changing Subnet from "abc"
                ' to "ABC" is not reported. VB string comparison also treats Nothing and "" as
                ' equal, so moving between them is not reported either.
                If mSubnet <> mSubnet_Original Then Return True
                If mMask <> mMask_Original Then Return True
                ' MediaURL follows the same case-insensitive rule, so an edit that only changes
                ' letter case leaves the row looking unchanged.
                If mMediaURL <> mMediaURL_Original Then Return True
                ' Same nullable rule as MediaEncoderID. Clearing a set DestinationEncoderID to
                ' Nothing counts as a change.
                If Not System.Nullable.Equals(mDestinationEncoderID, mDestinationEncoderID_Original) Then Return True
                If mAutoDetected <> mAutoDetected_Original Then Return True
                If mInactive <> mInactive_Original Then Return True
                ' Reached only when every column matches its baseline. The order of the tests
                ' affects how soon a change is found, not the result.
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Resets the original values to the current values, effectively cancelling changes.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            ' Copies each current value onto its twin and leaves the current values untouched, so
            ' edits are kept and become the new baseline rather than being undone. Afterwards
            ' HasChangesEX returns False until a setter runs with TrackChanges True.
            mMediaRoutingID_Original = mMediaRoutingID
            mMediaEncoderID_Original = mMediaEncoderID
            mMediaServerTypeID_Original = mMediaServerTypeID
            mPrioritySort_Original = mPrioritySort
            mSubnet_Original = mSubnet
            mMask_Original = mMask
            mMediaURL_Original = mMediaURL
            mDestinationEncoderID_Original = mDestinationEncoderID
            mAutoDetected_Original = mAutoDetected
            ' This must stay in step with HasChangesEX. A column tested there but not copied here
            ' would keep reporting a change after acceptance.
            mInactive_Original = mInactive
        End Sub
        ''' <summary>
        ''' This is usually the Autoincrement key but doesn't have to be. 
        ''' Use SetNewID or GetNextFreeRecordID to set.
        ''' </summary>
        Public Property MediaRoutingID() As Integer
            Get
                Return mMediaRoutingID
            End Get
            Set(ByVal Value As Integer)
                mMediaRoutingID = Value
                ' When TrackChanges is False the baseline moves with the value, so loading data is
                ' not counted as an edit. When it is True only the current value moves, and the
                ' difference is what HasChangesEX detects.
                If TrackChanges = False Then mMediaRoutingID_Original = Value
            End Set
        End Property
        Public Property MediaEncoderID() As Short?
            Get
                Return mMediaEncoderID
            End Get
            Set(ByVal Value As Short?)
                mMediaEncoderID = Value
                ' Nothing is accepted here and stored as the no-value state, which
                ' IsMediaEncoderIDNull then reports.
                If TrackChanges = False Then mMediaEncoderID_Original = Value
            End Set
        End Property
        ''' <summary>
        ''' Tests value to see if it is null
        ''' </summary>
        Public ReadOnly Property IsMediaEncoderIDNull() As Boolean
            Get
                ' True only when the nullable holds no value, so a stored 0 counts as not null.
                Return Not mMediaEncoderID.HasValue
            End Get
        End Property
        Public Property MediaServerTypeID() As Byte
            Get
                Return mMediaServerTypeID
            End Get
            Set(ByVal Value As Byte)
                mMediaServerTypeID = Value
                ' There is no range check: any Byte from 0 to 255 is stored as given.
                If TrackChanges = False Then mMediaServerTypeID_Original = Value
            End Set
        End Property
        Public Property PrioritySort() As Byte
            Get
                Return mPrioritySort
            End Get
            Set(ByVal Value As Byte)
                mPrioritySort = Value
                ' PrioritySort is a Byte, so values from 0 to 255 can be stored. Anything wider
                ' must be converted by the caller before it reaches this setter.
                If TrackChanges = False Then mPrioritySort_Original = Value
            End Set
        End Property
        Public Property Subnet() As String
            Get
                Return mSubnet
            End Get
            Set(ByVal Value As String)
                mSubnet = Value
                ' The string is stored as given, without trimming or case changes. Later
                ' comparisons are case-insensitive, though.
                If TrackChanges = False Then mSubnet_Original = Value
            End Set
        End Property
        Public Property Mask() As String
            Get
                Return mMask
            End Get
            Set(ByVal Value As String)
                mMask = Value
                ' Same tracking rule as the other columns. An assignment made while TrackChanges
                ' is False is invisible to HasChangesEX.
                If TrackChanges = False Then mMask_Original = Value
            End Set
        End Property
        Public Property MediaURL() As String
            Get
                Return mMediaURL
            End Get
            Set(ByVal Value As String)
                mMediaURL = Value
                ' Nothing is allowed here; IsMediaURLNull tests for it.
                If TrackChanges = False Then mMediaURL_Original = Value
            End Set
        End Property
        ''' <summary>
        ''' Tests value to see if it is null
        ''' </summary>
        Public ReadOnly Property IsMediaURLNull() As Boolean
            Get
                ' Checks for Nothing only, so an empty string reports False here. The <> test in
                ' HasChangesEX, however, treats "" and Nothing as equal.
                Return (mMediaURL Is Nothing)
            End Get
        End Property
        Public Property DestinationEncoderID() As Short?
            Get
                Return mDestinationEncoderID
            End Get
            Set(ByVal Value As Short?)
                mDestinationEncoderID = Value
                ' Works like MediaEncoderID: Nothing is stored as the no-value state and compared
                ' with Nullable.Equals.
                If TrackChanges = False Then mDestinationEncoderID_Original = Value
            End Set
        End Property
        ''' <summary>
        ''' Tests value to see if it is null
        ''' </summary>
        Public ReadOnly Property IsDestinationEncoderIDNull() As Boolean
            Get
                ' True only when no value is held. A DestinationEncoderID of 0 is a value.
                Return Not mDestinationEncoderID.HasValue
            End Get
        End Property
        Public Property AutoDetected() As Boolean
            Get
                Return mAutoDetected
            End Get
            Set(ByVal Value As Boolean)
                mAutoDetected = Value
                ' Boolean columns compare directly in HasChangesEX, so flipping to True and back
                ' to False before checking leaves no change.
                If TrackChanges = False Then mAutoDetected_Original = Value
            End Set
        End Property
        Public Property Inactive() As Boolean
            Get
                Return mInactive
            End Get
            Set(ByVal Value As Boolean)
                mInactive = Value
                ' Inactive is tracked like every other column, so setting it with tracking on
                ' marks the whole row changed.
                If TrackChanges = False Then mInactive_Original = Value
            End Set
        End Property

    End Class

#End Region
#Region "MediaServerType Table"


    <Serializable()> _
    Partial Public Class MediaServerTypeRow
        Inherits LiteRow

        ''' <summary>
        ''' The key is a Byte here, so IDs for this table can only run from 0 to 255.
        ''' </summary>
        Private mMediaServerTypeID As Byte
        Private mMediaServerTypeID_Original As Byte
        Private mMediaServerTypeName As String
        Private mMediaServerTypeName_Original As String
#Region "Constructors"
        '/ <summary>
        '/   Initializes an instance
        '/ </summary>
        Public Sub New()
        End Sub
#End Region

        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ' The pool's result passes through CByte before reaching the Byte key. A value above
            ' 255 or below 0 raises OverflowException here rather than wrapping; for example, 256
            ' fails instead of becoming 0.
            MediaServerTypeID = CByte(oPool.GetNextFreeNewRecordID(Of MediaServerTypeRow)())
        End Sub
        ''' <summary>
        ''' Returns an ID unique within this table used for distingishing records.
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                ' A Byte widens to Long without loss, so key 7 reports as 7L.
                Return CLng(mMediaServerTypeID)
            End Get
        End Property
        ''' <summary>
        ''' Returns a string version of ID Number
        ''' </summary>
        Public Overrides ReadOnly Property IDString As String
            Get
                ' CStr of a Byte gives its decimal digits, for example 7 becomes "7".
                Return CStr(mMediaServerTypeID)
            End Get
        End Property
        ''' <summary>
        ''' Checks the main row values to see if any have changed
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                'Tests each column for changes
                If mMediaServerTypeID <> mMediaServerTypeID_Original Then Return True
                ' The name comparison ignores case under Option Compare Text, so renaming "Live"
                ' to "LIVE" is not reported as a change.
                If mMediaServerTypeName <> mMediaServerTypeName_Original Then Return True
                ' A row counts as unchanged only when both the ID and the name match their
                ' baselines.
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Resets the original values to the current values, effectively cancelling changes.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            ' Commits both columns as the new baseline without undoing anything.
            mMediaServerTypeID_Original = mMediaServerTypeID
            mMediaServerTypeName_Original = mMediaServerTypeName
        End Sub
        ''' <summary>
        ''' This is usually the Autoincrement key but doesn't have to be. 
        ''' Use SetNewID or GetNextFreeRecordID to set.
        ''' </summary>
        Public Property MediaServerTypeID() As Byte
            Get
                Return mMediaServerTypeID
            End Get
            Set(ByVal Value As Byte)
                mMediaServerTypeID = Value
                ' With TrackChanges False the assigned key also becomes the baseline, so
                ' HasChangesEX does not see a new ID as an edit.
                If TrackChanges = False Then mMediaServerTypeID_Original = Value
            End Set
        End Property
        Public Property MediaServerTypeName() As String
            Get
                Return mMediaServerTypeName
            End Get
            Set(ByVal Value As String)
                mMediaServerTypeName = Value
                ' The name is stored exactly as passed, including Nothing, which the change test
                ' treats as equal to "".
                If TrackChanges = False Then mMediaServerTypeName_Original = Value
            End Set
        End Property

    End Class


#End Region
#Region "MediaStatus Table"


    <Serializable()> _
    Partial Public Class MediaStatusRow
        Inherits LiteRow

        ''' <summary>
        ''' The key is a Byte, so only 256 distinct status IDs (0 to 255) can exist in this table.
        ''' </summary>
        Private mMediaStatusID As Byte
        Private mMediaStatusID_Original As Byte
        Private mMediaStatusName As String
        Private mMediaStatusName_Original As String
#Region "Constructors"
        '/ <summary>
        '/   Initializes an instance
        '/ </summary>
        Public Sub New()
        End Sub
#End Region

        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ' CByte raises OverflowException if the pool returns a number outside 0 to 255. That
            ' stops the row from silently taking a wrapped ID.
            MediaStatusID = CByte(oPool.GetNextFreeNewRecordID(Of MediaStatusRow)())
        End Sub
        ''' <summary>
        ''' Returns an ID unique within this table used for distingishing records.
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                ' Widens the Byte key to Long for the shared IDNumber contract.
                Return CLng(mMediaStatusID)
            End Get
        End Property
        ''' <summary>
        ''' Returns a string version of ID Number
        ''' </summary>
        Public Overrides ReadOnly Property IDString As String
            Get
                ' Gives the key's decimal text, for example 12 becomes "12".
                Return CStr(mMediaStatusID)
            End Get
        End Property
        ''' <summary>
        ''' Checks the main row values to see if any have changed
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                'Tests each column for changes
                If mMediaStatusID <> mMediaStatusID_Original Then Return True
                ' Case is ignored here under Option Compare Text, and Nothing equals "", so
                ' neither kind of edit is reported.
                If mMediaStatusName <> mMediaStatusName_Original Then Return True
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Resets the original values to the current values, effectively cancelling changes.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            ' Makes both current values the baseline, after which HasChangesEX returns False.
            mMediaStatusID_Original = mMediaStatusID
            mMediaStatusName_Original = mMediaStatusName
        End Sub
        ''' <summary>
        ''' This is usually the Autoincrement key but doesn't have to be. 
        ''' Use SetNewID or GetNextFreeRecordID to set.
        ''' </summary>
        Public Property MediaStatusID() As Byte
            Get
                Return mMediaStatusID
            End Get
            Set(ByVal Value As Byte)
                mMediaStatusID = Value
                ' The baseline is copied only while TrackChanges is False. Once tracking is on,
                ' later assignments show up as changes.
                If TrackChanges = False Then mMediaStatusID_Original = Value
            End Set
        End Property
        Public Property MediaStatusName() As String
            Get
                Return mMediaStatusName
            End Get
            Set(ByVal Value As String)
                mMediaStatusName = Value
                ' The name is stored as passed; no check for empty text or Nothing is made.
                If TrackChanges = False Then mMediaStatusName_Original = Value
            End Set
        End Property

    End Class


#End Region
#Region "MediaVaultStatus Table"


    <Serializable()> _
    Partial Public Class MediaVaultStatusRow
        Inherits LiteRow

        ''' <summary>
        ''' A Byte key again, which limits this table's IDs to the range 0 to 255.
        ''' </summary>
        Private mMediaVaultStatusID As Byte
        Private mMediaVaultStatusID_Original As Byte
        Private mMediaVaultStatusName As String
        Private mMediaVaultStatusName_Original As String
#Region "Constructors"
        '/ <summary>
        '/   Initializes an instance
        '/ </summary>
        Public Sub New()
        End Sub
#End Region

        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ' The same CByte narrowing as the other Byte-keyed rows: a pool value such as 300
            ' throws OverflowException instead of being stored.
            MediaVaultStatusID = CByte(oPool.GetNextFreeNewRecordID(Of MediaVaultStatusRow)())
        End Sub
        ''' <summary>
        ''' Returns an ID unique within this table used for distingishing records.
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                ' Widens the Byte key to Long without loss.
                Return CLng(mMediaVaultStatusID)
            End Get
        End Property
        ''' <summary>
        ''' Returns a string version of ID Number
        ''' </summary>
        Public Overrides ReadOnly Property IDString As String
            Get
                ' Decimal text of the key, for example 5 becomes "5".
                Return CStr(mMediaVaultStatusID)
            End Get
        End Property
        ''' <summary>
        ''' Checks the main row values to see if any have changed
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                'Tests each column for changes
                If mMediaVaultStatusID <> mMediaVaultStatusID_Original Then Return True
                ' A case-insensitive compare: "Stored" versus "stored" counts as unchanged.
                If mMediaVaultStatusName <> mMediaVaultStatusName_Original Then Return True
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Resets the original values to the current values, effectively cancelling changes.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            ' Copies both current values onto their twins, so the row reads as unedited
            ' afterwards.
            mMediaVaultStatusID_Original = mMediaVaultStatusID
            mMediaVaultStatusName_Original = mMediaVaultStatusName
        End Sub
        ''' <summary>
        ''' This is usually the Autoincrement key but doesn't have to be. 
        ''' Use SetNewID or GetNextFreeRecordID to set.
        ''' </summary>
        Public Property MediaVaultStatusID() As Byte
            Get
                Return mMediaVaultStatusID
            End Get
            Set(ByVal Value As Byte)
                mMediaVaultStatusID = Value
                ' Baseline follows the key while TrackChanges is False.
                If TrackChanges = False Then mMediaVaultStatusID_Original = Value
            End Set
        End Property
        Public Property MediaVaultStatusName() As String
            Get
                Return mMediaVaultStatusName
            End Get
            Set(ByVal Value As String)
                mMediaVaultStatusName = Value
                ' Stored as passed; the IsNull-style test that some string columns get is not
                ' provided for this name.
                If TrackChanges = False Then mMediaVaultStatusName_Original = Value
            End Set
        End Property

    End Class


#End Region
#Region "Meeting Table"


    <Serializable()> _
    Partial Public Class MeetingRow
        Inherits LiteRow

        ''' <summary>
        ''' The meeting row mixes Integer keys, a Byte status and two non-nullable Dates, each
        ''' paired with an _Original baseline.
        ''' </summary>
        Private mMeetingID As Integer
        Private mMeetingID_Original As Integer
        ''' <summary>
        ''' Date is a value type here, so it can never be Nothing and always holds some date and
        ''' time.
        ''' </summary>
        Private mMeetingDate As Date
        Private mMeetingDate_Original As Date
        Private mResolutionDueDate As Date
        Private mResolutionDueDate_Original As Date
        Private mMeetingTypeID As Integer
        Private mMeetingTypeID_Original As Integer
        Private mMeetingLocationID As Integer
        Private mMeetingLocationID_Original As Integer
        Private mMeetingStatusID As Byte
        Private mMeetingStatusID_Original As Byte
        Private mDepartmentID As Integer
        Private mDepartmentID_Original As Integer
#Region "Constructors"
        '/ <summary>
        '/   Initializes an instance
        '/ </summary>
        Public Sub New()
        End Sub
#End Region

        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ' The pool's ID goes straight into the Integer key without narrowing, unlike the
            ' Byte-keyed rows, which use CByte.
            MeetingID = oPool.GetNextFreeNewRecordID(Of MeetingRow)()
        End Sub
        ''' <summary>
        ''' Returns an ID unique within this table used for distingishing records.
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                ' Widens the Integer key to Long for IDNumber.
                Return CLng(mMeetingID)
            End Get
        End Property
        ''' <summary>
        ''' Returns a string version of ID Number
        ''' </summary>
        Public Overrides ReadOnly Property IDString As String
            Get
                ' Decimal text of the key, for example 1001 becomes "1001".
                Return CStr(mMeetingID)
            End Get
        End Property
        ''' <summary>
        ''' Checks the main row values to see if any have changed
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                'Tests each column for changes
                If mMeetingID <> mMeetingID_Original Then Return True
                ' Date <> compares the full date and time, so moving a meeting from 09:00 to 10:00
                ' on the same day counts as a change.
                If mMeetingDate <> mMeetingDate_Original Then Return True
                ' Same full date-and-time comparison as MeetingDate.
                If mResolutionDueDate <> mResolutionDueDate_Original Then Return True
                If mMeetingTypeID <> mMeetingTypeID_Original Then Return True
                If mMeetingLocationID <> mMeetingLocationID_Original Then Return True
                ' The status is a Byte, compared by value.
                If mMeetingStatusID <> mMeetingStatusID_Original Then Return True
                If mDepartmentID <> mDepartmentID_Original Then Return True
                ' Returns False only when all seven columns match their baselines.
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Resets the original values to the current values, effectively cancelling changes.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            ' Copies all seven columns. The change check and this copy must list the same columns.
            mMeetingID_Original = mMeetingID
            mMeetingDate_Original = mMeetingDate
            mResolutionDueDate_Original = mResolutionDueDate
            mMeetingTypeID_Original = mMeetingTypeID
            mMeetingLocationID_Original = mMeetingLocationID
            mMeetingStatusID_Original = mMeetingStatusID
            mDepartmentID_Original = mDepartmentID
        End Sub
        ''' <summary>
        ''' This is usually the Autoincrement key but doesn't have to be. 
        ''' Use SetNewID or GetNextFreeRecordID to set.
        ''' </summary>
        Public Property MeetingID() As Integer
            Get
                Return mMeetingID
            End Get
            Set(ByVal Value As Integer)
                mMeetingID = Value
                ' While TrackChanges is False, the key and its baseline move together.
                If TrackChanges = False Then mMeetingID_Original = Value
            End Set
        End Property
        Public Property MeetingDate() As Date
            Get
                Return mMeetingDate
            End Get
            Set(ByVal Value As Date)
                mMeetingDate = Value
                ' Stores the full Date value, time part included; HasChangesEX compares that whole
                ' value.
                If TrackChanges = False Then mMeetingDate_Original = Value
            End Set
        End Property
        Public Property ResolutionDueDate() As Date
            Get
                Return mResolutionDueDate
            End Get
            Set(ByVal Value As Date)
                mResolutionDueDate = Value
                ' Same rule as MeetingDate: any difference in time of day is a change once
                ' tracking is on.
                If TrackChanges = False Then mResolutionDueDate_Original = Value
            End Set
        End Property
        Public Property MeetingTypeID() As Integer
            Get
                Return mMeetingTypeID
            End Get
            Set(ByVal Value As Integer)
                mMeetingTypeID = Value
                ' A plain Integer; no check is made that it refers to an existing meeting type.
                If TrackChanges = False Then mMeetingTypeID_Original = Value
            End Set
        End Property
        Public Property MeetingLocationID() As Integer
            Get
                Return mMeetingLocationID
            End Get
            Set(ByVal Value As Integer)
                mMeetingLocationID = Value
                ' Stored as given; the tracking rule is the same as for the other columns.
                If TrackChanges = False Then mMeetingLocationID_Original = Value
            End Set
        End Property
        Public Property MeetingStatusID() As Byte
            Get
                Return mMeetingStatusID
            End Get
            Set(ByVal Value As Byte)
                mMeetingStatusID = Value
                ' A Byte status; the range is limited to 0 to 255 by the type itself.
                If TrackChanges = False Then mMeetingStatusID_Original = Value
            End Set
        End Property
        Public Property DepartmentID() As Integer
            Get
                Return mDepartmentID
            End Get
            Set(ByVal Value As Integer)
                mDepartmentID = Value
                ' Follows the shared setter pattern; with tracking off the value becomes the
                ' baseline at once.
                If TrackChanges = False Then mDepartmentID_Original = Value
            End Set
        End Property

    End Class


#End Region
#Region "MeetingLocation Table"


    <Serializable()> _
    Partial Public Class MeetingLocationRow
        Inherits LiteRow

        ''' <summary>
        ''' Address parts are separate strings, each compared case-insensitively, and the nullable
        ''' encoder ID uses Nullable.Equals.
        ''' </summary>
        Private mMeetingLocationID As Integer
        Private mMeetingLocationID_Original As Integer
        Private mMeetingLocationName As String
        Private mMeetingLocationName_Original As String
        ''' <summary>
        ''' Of these address strings only Address2 has an IsNull test.
        ''' </summary>
        Private mAddress1 As String
        Private mAddress1_Original As String
        Private mAddress2 As String
        Private mAddress2_Original As String
        Private mAddressCity As String
        Private mAddressCity_Original As String
        Private mAddressState As String
        Private mAddressState_Original As String
        Private mAddressPostal As String
        Private mAddressPostal_Original As String
        ''' <summary>
        ''' A nullable Short, so a location can have no encoder, which is distinct from encoder 0.
        ''' </summary>
        Private mMediaEncoderID As Short?
        Private mMediaEncoderID_Original As Short?
        Private mInactive As Boolean
        Private mInactive_Original As Boolean
#Region "Constructors"
        '/ <summary>
        '/   Initializes an instance
        '/ </summary>
        Public Sub New()
        End Sub
#End Region

        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ' Stores the pool's next free ID through the key property, so the TrackChanges rule
            ' applies to it.
            MeetingLocationID = oPool.GetNextFreeNewRecordID(Of MeetingLocationRow)()
        End Sub
        ''' <summary>
        ''' Returns an ID unique within this table used for distingishing records.
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                ' Widens the Integer key to Long.
                Return CLng(mMeetingLocationID)
            End Get
        End Property
        ''' <summary>
        ''' Returns a string version of ID Number
        ''' </summary>
        Public Overrides ReadOnly Property IDString As String
            Get
                ' Decimal text of the key.
                Return CStr(mMeetingLocationID)
            End Get
        End Property
        ''' <summary>
        ''' Checks the main row values to see if any have changed
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                'Tests each column for changes
                If mMeetingLocationID <> mMeetingLocationID_Original Then Return True
                ' Case is ignored for the name and every address part below, so "main st" to "Main
                ' St" is not reported.
                If mMeetingLocationName <> mMeetingLocationName_Original Then Return True
                If mAddress1 <> mAddress1_Original Then Return True
                If mAddress2 <> mAddress2_Original Then Return True
                If mAddressCity <> mAddressCity_Original Then Return True
                If mAddressState <> mAddressState_Original Then Return True
                ' The postal code is compared as text, so leading zeros and spacing matter but
                ' letter case does not.
                If mAddressPostal <> mAddressPostal_Original Then Return True
                ' Nothing to a value, or a value to Nothing, counts as a change; two Nothing
                ' values do not.
                If Not System.Nullable.Equals(mMediaEncoderID, mMediaEncoderID_Original) Then Return True
                If mInactive <> mInactive_Original Then Return True
                ' Reached only when all nine columns match.
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Resets the original values to the current values, effectively cancelling changes.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            ' Commits every column, including the nullable encoder and the Inactive flag, as the
            ' new baseline.
            mMeetingLocationID_Original = mMeetingLocationID
            mMeetingLocationName_Original = mMeetingLocationName
            mAddress1_Original = mAddress1
            mAddress2_Original = mAddress2
            mAddressCity_Original = mAddressCity
            mAddressState_Original = mAddressState
            mAddressPostal_Original = mAddressPostal
            mMediaEncoderID_Original = mMediaEncoderID
            mInactive_Original = mInactive
        End Sub
        ''' <summary>
        ''' This is usually the Autoincrement key but doesn't have to be. 
        ''' Use SetNewID or GetNextFreeRecordID to set.
        ''' </summary>
        Public Property MeetingLocationID() As Integer
            Get
                Return mMeetingLocationID
            End Get
            Set(ByVal Value As Integer)
                mMeetingLocationID = Value
                ' The baseline is copied while TrackChanges is False.
                If TrackChanges = False Then mMeetingLocationID_Original = Value
            End Set
        End Property
        Public Property MeetingLocationName() As String
            Get
                Return mMeetingLocationName
            End Get
            Set(ByVal Value As String)
                mMeetingLocationName = Value
                ' Stored as given, without normalising case or spaces.
                If TrackChanges = False Then mMeetingLocationName_Original = Value
            End Set
        End Property
        Public Property Address1() As String
            Get
                Return mAddress1
            End Get
            Set(ByVal Value As String)
                mAddress1 = Value
                ' Same pattern as the other address strings.
                If TrackChanges = False Then mAddress1_Original = Value
            End Set
        End Property
        Public Property Address2() As String
            Get
                Return mAddress2
            End Get
            Set(ByVal Value As String)
                mAddress2 = Value
                ' Nothing is allowed here; IsAddress2Null tests for it.
                If TrackChanges = False Then mAddress2_Original = Value
            End Set
        End Property
        ''' <summary>
        ''' Tests value to see if it is null
        ''' </summary>
        Public ReadOnly Property IsAddress2Null() As Boolean
            Get
                ' Checks for Nothing only, so an Address2 of "" reports False here even though the
                ' change test equates it with Nothing.
                Return (mAddress2 Is Nothing)
            End Get
        End Property
        Public Property AddressCity() As String
            Get
                Return mAddressCity
            End Get
            Set(ByVal Value As String)
                mAddressCity = Value
                ' A city is stored as passed.
                If TrackChanges = False Then mAddressCity_Original = Value
            End Set
        End Property
        Public Property AddressState() As String
            Get
                Return mAddressState
            End Get
            Set(ByVal Value As String)
                mAddressState = Value
                ' A state is stored as passed; no length or format check is made.
                If TrackChanges = False Then mAddressState_Original = Value
            End Set
        End Property
        Public Property AddressPostal() As String
            Get
                Return mAddressPostal
            End Get
            Set(ByVal Value As String)
                mAddressPostal = Value
                ' The postal code is stored as text, not as a number.
                If TrackChanges = False Then mAddressPostal_Original = Value
            End Set
        End Property
        Public Property MediaEncoderID() As Short?
            Get
                Return mMediaEncoderID
            End Get
            Set(ByVal Value As Short?)
                mMediaEncoderID = Value
                ' Nothing stores the no-value state that IsMediaEncoderIDNull reports.
                If TrackChanges = False Then mMediaEncoderID_Original = Value
            End Set
        End Property
        ''' <summary>
        ''' Tests value to see if it is null
        ''' </summary>
        Public ReadOnly Property IsMediaEncoderIDNull() As Boolean
            Get
                ' True only when no encoder value is held.
                Return Not mMediaEncoderID.HasValue
            End Get
        End Property
        Public Property Inactive() As Boolean
            Get
                Return mInactive
            End Get
            Set(ByVal Value As Boolean)
                mInactive = Value
                ' Tracked like the other columns; flipping it with tracking on marks the row
                ' changed.
                If TrackChanges = False Then mInactive_Original = Value
            End Set
        End Property

    End Class


#End Region
#Region "MeetingSegment Table"


    <Serializable()> _
    Partial Public Class MeetingSegmentRow
        Inherits LiteRow

        ''' <summary>
        ''' Four tracked columns: the Integer key, an Integer type reference, a name and the
        ''' Inactive flag.
        ''' </summary>
        Private mMeetingSegmentID As Integer
        Private mMeetingSegmentID_Original As Integer
        ''' <summary>
        ''' A plain Integer, so a segment always carries some MeetingTypeID, with 0 as the default.
        ''' </summary>
        Private mMeetingTypeID As Integer
        Private mMeetingTypeID_Original As Integer
        Private mMeetingSegmentName As String
        Private mMeetingSegmentName_Original As String
        Private mInactive As Boolean
        Private mInactive_Original As Boolean
#Region "Constructors"
        '/ <summary>
        '/   Initializes an instance
        '/ </summary>
        Public Sub New()
        End Sub
#End Region

        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ' The pool supplies the next free ID and the key setter applies the tracking rule.
            MeetingSegmentID = oPool.GetNextFreeNewRecordID(Of MeetingSegmentRow)()
        End Sub
        ''' <summary>
        ''' Returns an ID unique within this table used for distingishing records.
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                ' Widens the Integer key to Long.
                Return CLng(mMeetingSegmentID)
            End Get
        End Property
        ''' <summary>
        ''' Returns a string version of ID Number
        ''' </summary>
        Public Overrides ReadOnly Property IDString As String
            Get
                ' Decimal text of the key.
                Return CStr(mMeetingSegmentID)
            End Get
        End Property
        ''' <summary>
        ''' Checks the main row values to see if any have changed
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                'Tests each column for changes
                If mMeetingSegmentID <> mMeetingSegmentID_Original Then Return True
                ' Integer columns compare by value.
                If mMeetingTypeID <> mMeetingTypeID_Original Then Return True
                ' Case-insensitive: renaming "Opening" to "opening" is not reported.
                If mMeetingSegmentName <> mMeetingSegmentName_Original Then Return True
                If mInactive <> mInactive_Original Then Return True
                ' Returns False only when all four columns match.
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Resets the original values to the current values, effectively cancelling changes.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            ' Copies all four columns so that HasChangesEX returns False afterwards.
            mMeetingSegmentID_Original = mMeetingSegmentID
            mMeetingTypeID_Original = mMeetingTypeID
            mMeetingSegmentName_Original = mMeetingSegmentName
            mInactive_Original = mInactive
        End Sub
        ''' <summary>
        ''' This is usually the Autoincrement key but doesn't have to be. 
        ''' Use SetNewID or GetNextFreeRecordID to set.
        ''' </summary>
        Public Property MeetingSegmentID() As Integer
            Get
                Return mMeetingSegmentID
            End Get
            Set(ByVal Value As Integer)
                mMeetingSegmentID = Value
                ' With tracking off the key becomes its own baseline.
                If TrackChanges = False Then mMeetingSegmentID_Original = Value
            End Set
        End Property
        Public Property MeetingTypeID() As Integer
            Get
                Return mMeetingTypeID
            End Get
            Set(ByVal Value As Integer)
                mMeetingTypeID = Value
                ' Stored without checking that the type exists.
                If TrackChanges = False Then mMeetingTypeID_Original = Value
            End Set
        End Property
        Public Property MeetingSegmentName() As String
            Get
                Return mMeetingSegmentName
            End Get
            Set(ByVal Value As String)
                mMeetingSegmentName = Value
                ' Stored as passed, including Nothing.
                If TrackChanges = False Then mMeetingSegmentName_Original = Value
            End Set
        End Property
        Public Property Inactive() As Boolean
            Get
                Return mInactive
            End Get
            Set(ByVal Value As Boolean)
                mInactive = Value
                ' Same tracking rule as the other Boolean columns.
                If TrackChanges = False Then mInactive_Original = Value
            End Set
        End Property

    End Class


#End Region
#Region "MeetingStatus Table"


    <Serializable()> _
    Partial Public Class MeetingStatusRow
        Inherits LiteRow

        ''' <summary>
        ''' The key and Sort are Bytes, the name is a string and Final is a Boolean flag.
        ''' </summary>
        Private mMeetingStatusID As Byte
        Private mMeetingStatusID_Original As Byte
        Private mMeetingStatusName As String
        Private mMeetingStatusName_Original As String
        ''' <summary>
        ''' A Byte, so the Sort value ranges from 0 to 255.
        ''' </summary>
        Private mSort As Byte
        Private mSort_Original As Byte
        ''' <summary>
        ''' A Boolean with no null state; it defaults to False.
        ''' </summary>
        Private mFinal As Boolean
        Private mFinal_Original As Boolean
#Region "Constructors"
        '/ <summary>
        '/   Initializes an instance
        '/ </summary>
        Public Sub New()
        End Sub
#End Region

        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ' CByte narrows the pool's result, and a value outside 0 to 255 raises
            ' OverflowException here.
            MeetingStatusID = CByte(oPool.GetNextFreeNewRecordID(Of MeetingStatusRow)())
        End Sub
        ''' <summary>
        ''' Returns an ID unique within this table used for distingishing records.
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                ' Widens the Byte key to Long.
                Return CLng(mMeetingStatusID)
            End Get
        End Property
        ''' <summary>
        ''' Returns a string version of ID Number
        ''' </summary>
        Public Overrides ReadOnly Property IDString As String
            Get
                ' Decimal text of the key.
                Return CStr(mMeetingStatusID)
            End Get
        End Property
        ''' <summary>
        ''' Checks the main row values to see if any have changed
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                'Tests each column for changes
                If mMeetingStatusID <> mMeetingStatusID_Original Then Return True
                ' Case is ignored and Nothing equals "", as with every string column in this file.
                If mMeetingStatusName <> mMeetingStatusName_Original Then Return True
                ' Sort compares by value, so reassigning the same number is not a change.
                If mSort <> mSort_Original Then Return True
                If mFinal <> mFinal_Original Then Return True
                ' Returns False only when all four columns match.
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Resets the original values to the current values, effectively cancelling changes.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            ' Commits all four current values as the baseline.
            mMeetingStatusID_Original = mMeetingStatusID
            mMeetingStatusName_Original = mMeetingStatusName
            mSort_Original = mSort
            mFinal_Original = mFinal
        End Sub
        ''' <summary>
        ''' This is usually the Autoincrement key but doesn't have to be. 
        ''' Use SetNewID or GetNextFreeRecordID to set.
        ''' </summary>
        Public Property MeetingStatusID() As Byte
            Get
                Return mMeetingStatusID
            End Get
            Set(ByVal Value As Byte)
                mMeetingStatusID = Value
                ' The baseline follows the key while TrackChanges is False.
                If TrackChanges = False Then mMeetingStatusID_Original = Value
            End Set
        End Property
        Public Property MeetingStatusName() As String
            Get
                Return mMeetingStatusName
            End Get
            Set(ByVal Value As String)
                mMeetingStatusName = Value
                ' Stored exactly as given.
                If TrackChanges = False Then mMeetingStatusName_Original = Value
            End Set
        End Property
        Public Property Sort() As Byte
            Get
                Return mSort
            End Get
            Set(ByVal Value As Byte)
                mSort = Value
                ' Any Byte is accepted; nothing here keeps Sort values unique.
                If TrackChanges = False Then mSort_Original = Value
            End Set
        End Property
        Public Property Final() As Boolean
            Get
                Return mFinal
            End Get
            Set(ByVal Value As Boolean)
                mFinal = Value
                ' Tracked like the other flags.
                If TrackChanges = False Then mFinal_Original = Value
            End Set
        End Property

    End Class


#End Region
#Region "MeetingType Table"


    <Serializable()> _
    Partial Public Class MeetingTypeRow
        Inherits LiteRow

        ''' <summary>
        ''' Mixes Integer keys, nullable Integers, Booleans and a Byte array. Only the array is
        ''' compared by reference rather than by value.
        ''' </summary>
        Private mMeetingTypeID As Integer
        Private mMeetingTypeID_Original As Integer
        Private mMeetingGroupID As Integer
        Private mMeetingGroupID_Original As Integer
        Private mMeetingTypeName As String
        Private mMeetingTypeName_Original As String
        ''' <summary>
        ''' A nullable Integer, so no template set is kept apart from ID 0.
        ''' </summary>
        Private mTemplateSetID As Integer?
        Private mTemplateSetID_Original As Integer?
        ''' <summary>
        ''' A Byte array whose change test uses reference identity, so what counts as an edit
        ''' depends on whether the array object is replaced.
        ''' </summary>
        Private mDefaultOutline As Byte()
        Private mDefaultOutline_Original As Byte()
        Private mPublicMeeting As Boolean
        Private mPublicMeeting_Original As Boolean
        Private mReviewMeeting As Boolean
        Private mReviewMeeting_Original As Boolean
        Private mRecordedMeeting As Boolean
        Private mRecordedMeeting_Original As Boolean
        ''' <summary>
        ''' A nullable Integer; its change test uses Nullable.Equals.
        ''' </summary>
        Private mVotePassBasisID As Integer?
        Private mVotePassBasisID_Original As Integer?
        Private mInactive As Boolean
        Private mInactive_Original As Boolean
#Region "Constructors"
        '/ <summary>
        '/   Initializes an instance
        '/ </summary>
        Public Sub New()
        End Sub
#End Region

        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ' The pool's ID goes straight into the Integer key, and the setter's tracking rule
            ' applies.
            MeetingTypeID = oPool.GetNextFreeNewRecordID(Of MeetingTypeRow)()
        End Sub
        ''' <summary>
        ''' Returns an ID unique within this table used for distingishing records.
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                ' Widens the Integer key to Long.
                Return CLng(mMeetingTypeID)
            End Get
        End Property
        ''' <summary>
        ''' Returns a string version of ID Number
        ''' </summary>
        Public Overrides ReadOnly Property IDString As String
            Get
                ' Decimal text of the key.
                Return CStr(mMeetingTypeID)
            End Get
        End Property
        ''' <summary>
        ''' Checks the main row values to see if any have changed
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                'Tests each column for changes
                If mMeetingTypeID <> mMeetingTypeID_Original Then Return True
                If mMeetingGroupID <> mMeetingGroupID_Original Then Return True
                ' Case-insensitive, so changing only letter case in the name is not reported.
                If mMeetingTypeName <> mMeetingTypeName_Original Then Return True
                ' Nothing to a value is a change; Nothing to Nothing is not.
                If Not System.Nullable.Equals(mTemplateSetID, mTemplateSetID_Original) Then Return True
                ' Compares array references, not contents. Assigning a new array with identical
                ' bytes is reported as a change, while editing bytes inside the same array is not.
                If mDefaultOutline IsNot mDefaultOutline_Original Then Return True
                If mPublicMeeting <> mPublicMeeting_Original Then Return True
                If mReviewMeeting <> mReviewMeeting_Original Then Return True
                If mRecordedMeeting <> mRecordedMeeting_Original Then Return True
                ' Same nullable rule as TemplateSetID.
                If Not System.Nullable.Equals(mVotePassBasisID, mVotePassBasisID_Original) Then Return True
                If mInactive <> mInactive_Original Then Return True
                ' Returns False only when all ten columns match.
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Resets the original values to the current values, effectively cancelling changes.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mMeetingTypeID_Original = mMeetingTypeID
            mMeetingGroupID_Original = mMeetingGroupID
            mMeetingTypeName_Original = mMeetingTypeName
            mTemplateSetID_Original = mTemplateSetID
            ' Copies the array reference, so afterwards the current and baseline fields point to
            ' the same array and in-place edits show in both.
            mDefaultOutline_Original = mDefaultOutline
            mPublicMeeting_Original = mPublicMeeting
            mReviewMeeting_Original = mReviewMeeting
            mRecordedMeeting_Original = mRecordedMeeting
            mVotePassBasisID_Original = mVotePassBasisID
            ' This must list the same columns as HasChangesEX, or the omitted column keeps
            ' reporting a change.
            mInactive_Original = mInactive
        End Sub
        ''' <summary>
        ''' This is usually the Autoincrement key but doesn't have to be. 
        ''' Use SetNewID or GetNextFreeRecordID to set.
        ''' </summary>
        Public Property MeetingTypeID() As Integer
            Get
                Return mMeetingTypeID
            End Get
            Set(ByVal Value As Integer)
                mMeetingTypeID = Value
                ' With TrackChanges False the key becomes its own baseline.
                If TrackChanges = False Then mMeetingTypeID_Original = Value
            End Set
        End Property
        Public Property MeetingGroupID() As Integer
            Get
                Return mMeetingGroupID
            End Get
            Set(ByVal Value As Integer)
                mMeetingGroupID = Value
                ' A plain Integer with no existence check.
                If TrackChanges = False Then mMeetingGroupID_Original = Value
            End Set
        End Property
        Public Property MeetingTypeName() As String
            Get
                Return mMeetingTypeName
            End Get
            Set(ByVal Value As String)
                mMeetingTypeName = Value
                ' Stored as passed.
                If TrackChanges = False Then mMeetingTypeName_Original = Value
            End Set
        End Property
        Public Property TemplateSetID() As Integer?
            Get
                Return mTemplateSetID
            End Get
            Set(ByVal Value As Integer?)
                mTemplateSetID = Value
                ' Nothing stores the no-value state reported by IsTemplateSetIDNull.
                If TrackChanges = False Then mTemplateSetID_Original = Value
            End Set
        End Property
        ''' <summary>
        ''' Tests value to see if it is null
        ''' </summary>
        Public ReadOnly Property IsTemplateSetIDNull() As Boolean
            Get
                ' True only when no value is held; 0 counts as a value.
                Return Not mTemplateSetID.HasValue
            End Get
        End Property
        Public Property DefaultOutline() As Byte()
            Get
                Return mDefaultOutline
            End Get
            Set(ByVal Value As Byte())
                mDefaultOutline = Value
                ' Stores the caller's array reference without copying, so later changes the caller
                ' makes to that array also change this row's data without being reported.
                If TrackChanges = False Then mDefaultOutline_Original = Value
            End Set
        End Property
        ''' <summary>
        ''' Tests value to see if it is null
        ''' </summary>
        Public ReadOnly Property IsDefaultOutlineNull() As Boolean
            Get
                ' Checks for Nothing only, so a zero-length array reports False.
                Return (mDefaultOutline Is Nothing)
            End Get
        End Property
        Public Property PublicMeeting() As Boolean
            Get
                Return mPublicMeeting
            End Get
            Set(ByVal Value As Boolean)
                mPublicMeeting = Value
                ' Tracked like the other Boolean columns.
                If TrackChanges = False Then mPublicMeeting_Original = Value
            End Set
        End Property
        Public Property ReviewMeeting() As Boolean
            Get
                Return mReviewMeeting
            End Get
            Set(ByVal Value As Boolean)
                mReviewMeeting = Value
                ' Tracked like the other Boolean columns.
                If TrackChanges = False Then mReviewMeeting_Original = Value
            End Set
        End Property
        Public Property RecordedMeeting() As Boolean
            Get
                Return mRecordedMeeting
            End Get
            Set(ByVal Value As Boolean)
                mRecordedMeeting = Value
                ' Tracked like the other Boolean columns.
                If TrackChanges = False Then mRecordedMeeting_Original = Value
            End Set
        End Property
        Public Property VotePassBasisID() As Integer?
            Get
                Return mVotePassBasisID
            End Get
            Set(ByVal Value As Integer?)
                mVotePassBasisID = Value
                ' Nothing is accepted and reported by IsVotePassBasisIDNull.
                If TrackChanges = False Then mVotePassBasisID_Original = Value
            End Set
        End Property
        ''' <summary>
        ''' Tests value to see if it is null
        ''' </summary>
        Public ReadOnly Property IsVotePassBasisIDNull() As Boolean
            Get
                ' True only when no value is held.
                Return Not mVotePassBasisID.HasValue
            End Get
        End Property
        Public Property Inactive() As Boolean
            Get
                Return mInactive
            End Get
            Set(ByVal Value As Boolean)
                mInactive = Value
                ' Tracked like every other column; with tracking on, setting it marks the row
                ' changed.
                If TrackChanges = False Then mInactive_Original = Value
            End Set
        End Property

    End Class


#End Region
End Namespace
