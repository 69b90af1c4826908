' Holds one in-memory record each for minutes item types, minutes item votes, minutes statuses,
' org group types, outline formats, projects, project types, public hearings and public hearing
' statuses. Each class keeps every column as a pair of fields, the current value and an _Original.
' A setter always writes the current value, and it also writes the original while TrackChanges is
' off, so those assignments never count as edits. HasChangesEX compares each pair and stops at the
' first mismatch, and AcceptChanges copies every current value into its original so the row is
' clean again. SetNewID asks a DataPool for the next free new-record ID for the row's own type and
' assigns it through the key property, and IDNumber and IDString return that key as a Long and as
' text. Because of Option Compare Text, every string comparison here ignores letter case,
' including the ones used for change detection.
Option Compare Text

Namespace LiteModel
    '''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''
    <Serializable()> Partial Public Class MinutesItemTypeRow
        Inherits LiteRow

#Region " data model "
        '''''''''''''''''''''''''''''''''''''''''
        Private mMinutesItemTypeID As Byte
        ''' <summary>
        ''' Each _Original field holds the value from the last AcceptChanges or from the last
        ''' assignment made with TrackChanges off. HasChangesEX measures edits against it, so it
        ''' must be updated only in those two places.
        ''' </summary>
        Private mMinutesItemTypeID_Original As Byte
        Private mMinutesItemTypeName As String
        Private mMinutesItemTypeName_Original As String
        Private mRequireVote As Boolean
        Private mRequireVote_Original As Boolean
        ''' <summary>
        ''' Nullable so the row can hold no template type at all. IsTemplateTypeIDNull reports that
        ''' case, and HasChangesEX compares the pair with Nullable.Equals rather than &lt;&gt;.
        ''' </summary>
        Private mTemplateTypeID As System.Nullable(Of Byte)
        Private mTemplateTypeID_Original As System.Nullable(Of Byte)

        ''' <summary>
        ''' autorecord ID set, because relationship is [MinutesItemTypeRow]
        ''' </summary>
        Public Overrides Sub SetNewID(oPool As DataPool)
            ' CByte narrows the pool's ID to this Byte key and raises OverflowException if the
            ' value is outside 0 to 255. The ID goes through the property setter, so with tracking
            ' on it differs from the original and the row then reports a change.
            MinutesItemTypeID = CByte(oPool.GetNextFreeNewRecordID(Of MinutesItemTypeRow))
        End Sub

        ''' <summary>
        ''' Widens the Byte key to Long so callers can treat keys of every row type the same way.
        ''' For example, ID 12 comes back as 12.
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                Return mMinutesItemTypeID
            End Get
        End Property
        ''' <summary>
        ''' The Byte is converted to its decimal text implicitly, so ID 7 gives "7", with no padding
        ''' and no type prefix.
        ''' </summary>
        Public Overrides ReadOnly Property IDString As String
            Get
                Return mMinutesItemTypeID
            End Get
        End Property
        ''' <summary>
        ''' Tests the four pairs in the order they are declared and returns True at the first pair
        ''' that differs. False comes back only when every current value matches its original.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                If mMinutesItemTypeID <> mMinutesItemTypeID_Original Then
                    Return True
                End If
                ' Under Option Compare Text this comparison ignores case, so editing "Motion" to
                ' "motion" is not a change. VB string comparison also treats Nothing and "" as
                ' equal, so that switch goes unseen too.
                If mMinutesItemTypeName <> mMinutesItemTypeName_Original Then
                    Return True
                End If
                If mRequireVote <> mRequireVote_Original Then
                    Return True
                End If
                ' Nullable.Equals is needed because <> on two Nullable values yields Nothing when
                ' either side is empty, and If treats Nothing as False. With it, an original of
                ' Nothing and a current value of 3 counts as a change, while Nothing and Nothing
                ' does not.
                If Not Nullable.Equals(mTemplateTypeID, mTemplateTypeID_Original) Then
                    Return True
                End If
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Makes the current values the new baseline. HasChangesEX then returns False until a
        ''' setter changes a value while TrackChanges is on. Any column added to the class must be
        ''' copied here as well, or it stays reported as changed.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mMinutesItemTypeID_Original = mMinutesItemTypeID
            mMinutesItemTypeName_Original = mMinutesItemTypeName
            mRequireVote_Original = mRequireVote
            mTemplateTypeID_Original = mTemplateTypeID
        End Sub
        '''''''''''''''''''''''''''''''''''''''''
        Public Property MinutesItemTypeID() As Byte
            Get
                Return mMinutesItemTypeID
            End Get
            Set(value As Byte)
                mMinutesItemTypeID = value
                ' With TrackChanges off the original is overwritten too, so the assignment is not
                ' seen as an edit. With it on, the original keeps the earlier value until
                ' AcceptChanges.
                If Not TrackChanges Then mMinutesItemTypeID_Original = value
            End Set
        End Property
        Public Property MinutesItemTypeName() As String
            Get
                Return mMinutesItemTypeName
            End Get
            Set(value As String)
                mMinutesItemTypeName = value
                If Not TrackChanges Then mMinutesItemTypeName_Original = value
            End Set
        End Property
        Public Property RequireVote() As Boolean
            Get
                Return mRequireVote
            End Get
            Set(value As Boolean)
                mRequireVote = value
                If Not TrackChanges Then mRequireVote_Original = value
            End Set
        End Property
        Public Property TemplateTypeID() As System.Nullable(Of Byte)
            Get
                Return mTemplateTypeID
            End Get
            Set(value As System.Nullable(Of Byte))
                mTemplateTypeID = value
                If Not TrackChanges Then mTemplateTypeID_Original = value
            End Set
        End Property
        ''' <summary>
        ''' True when TemplateTypeID holds no value. It reads the current field, not the original,
        ''' so it reflects unaccepted edits.
        ''' </summary>
        Public ReadOnly Property IsTemplateTypeIDNull() As Boolean
            Get
                Return Not mTemplateTypeID.HasValue
            End Get
        End Property
#End Region

    End Class

    '''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''
    <Serializable()> Partial Public Class MinutesItemVoteRow
        Inherits LiteRow

#Region " data model "
        '''''''''''''''''''''''''''''''''''''''''
        Private mMinutesItemVoteID As Long
        ''' <summary>
        ''' Same pairing as above: the original records the accepted vote ID that HasChangesEX
        ''' measures edits against.
        ''' </summary>
        Private mMinutesItemVoteID_Original As Long
        Private mMinutesItemID As Long
        Private mMinutesItemID_Original As Long
        Private mUserID As Integer
        Private mUserID_Original As Integer
        Private mVoteID As Byte
        Private mVoteID_Original As Byte
        Private mVoterRoleID As Byte
        Private mVoterRoleID_Original As Byte

        ''' <summary>
        ''' autorecord ID set, because relationship is [MinutesItemVoteRow]
        ''' </summary>
        Public Overrides Sub SetNewID(oPool As DataPool)
            ' Assigned without a narrowing conversion because this key is a Long, unlike the Byte
            ' and Short keys elsewhere in this file.
            MinutesItemVoteID = oPool.GetNextFreeNewRecordID(Of MinutesItemVoteRow)()
        End Sub

        ''' <summary>
        ''' The key is already a Long, so it is returned as it is.
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                Return mMinutesItemVoteID
            End Get
        End Property
        ''' <summary>
        ''' Long-to-String conversion gives plain decimal digits; for example, 1045 becomes "1045".
        ''' </summary>
        Public Overrides ReadOnly Property IDString As String
            Get
                Return mMinutesItemVoteID
            End Get
        End Property
        ''' <summary>
        ''' All five pairs are numeric, so each test is a plain value comparison, with no case
        ''' folding or Nothing handling involved.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                If mMinutesItemVoteID <> mMinutesItemVoteID_Original Then
                    Return True
                End If
                If mMinutesItemID <> mMinutesItemID_Original Then
                    Return True
                End If
                If mUserID <> mUserID_Original Then
                    Return True
                End If
                If mVoteID <> mVoteID_Original Then
                    Return True
                End If
                If mVoterRoleID <> mVoterRoleID_Original Then
                    Return True
                End If
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Copies all five current values. After this, a later change to any one of them is enough
        ''' for HasChangesEX to return True.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mMinutesItemVoteID_Original = mMinutesItemVoteID
            mMinutesItemID_Original = mMinutesItemID
            mUserID_Original = mUserID
            mVoteID_Original = mVoteID
            mVoterRoleID_Original = mVoterRoleID
        End Sub
        '''''''''''''''''''''''''''''''''''''''''
        Public Property MinutesItemVoteID() As Long
            Get
                Return mMinutesItemVoteID
            End Get
            Set(value As Long)
                mMinutesItemVoteID = value
                ' Setting the key with tracking off fixes both copies, which is how SetNewID's
                ' assignment stays invisible to change detection in that mode.
                If Not TrackChanges Then mMinutesItemVoteID_Original = value
            End Set
        End Property
        Public Property MinutesItemID() As Long
            Get
                Return mMinutesItemID
            End Get
            Set(value As Long)
                mMinutesItemID = value
                If Not TrackChanges Then mMinutesItemID_Original = value
            End Set
        End Property
        Public Property UserID() As Integer
            Get
                Return mUserID
            End Get
            Set(value As Integer)
                mUserID = value
                If Not TrackChanges Then mUserID_Original = value
            End Set
        End Property
        Public Property VoteID() As Byte
            Get
                Return mVoteID
            End Get
            Set(value As Byte)
                mVoteID = value
                ' The vote value follows the same rule: it is treated as an edit only while
                ' TrackChanges is on.
                If Not TrackChanges Then mVoteID_Original = value
            End Set
        End Property
        Public Property VoterRoleID() As Byte
            Get
                Return mVoterRoleID
            End Get
            Set(value As Byte)
                mVoterRoleID = value
                If Not TrackChanges Then mVoterRoleID_Original = value
            End Set
        End Property
#End Region

    End Class

    '''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''
    <Serializable()> Partial Public Class MinutesStatusRow
        Inherits LiteRow

#Region " data model "
        '''''''''''''''''''''''''''''''''''''''''
        Private mMinutesStatusID As Byte
        Private mMinutesStatusID_Original As Byte
        Private mMinutesStatusName As String
        Private mMinutesStatusName_Original As String

        ''' <summary>
        ''' autorecord ID set, because relationship is [MinutesStatusRow]
        ''' </summary>
        Public Overrides Sub SetNewID(oPool As DataPool)
            ' CByte again limits the status key to 0 to 255. A larger pool value raises
            ' OverflowException before any field is touched, because the conversion happens before
            ' the setter runs.
            MinutesStatusID = CByte(oPool.GetNextFreeNewRecordID(Of MinutesStatusRow))
        End Sub

        Public Overrides ReadOnly Property IDNumber As Long
            Get
                Return mMinutesStatusID
            End Get
        End Property
        Public Overrides ReadOnly Property IDString As String
            Get
                ' Implicit Byte-to-String conversion, so status 3 yields "3".
                Return mMinutesStatusID
            End Get
        End Property
        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                ' Compares the key first, so a changed ID short-circuits before the name is
                ' examined.
                If mMinutesStatusID <> mMinutesStatusID_Original Then
                    Return True
                End If
                ' The comparison is case-insensitive, so renaming "Approved" to "APPROVED" leaves
                ' HasChangesEX at False.
                If mMinutesStatusName <> mMinutesStatusName_Original Then
                    Return True
                End If
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Accepts both columns at once, so the row cannot end up with only one of them
        ''' rebaselined.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mMinutesStatusID_Original = mMinutesStatusID
            mMinutesStatusName_Original = mMinutesStatusName
        End Sub
        '''''''''''''''''''''''''''''''''''''''''
        Public Property MinutesStatusID() As Byte
            Get
                Return mMinutesStatusID
            End Get
            Set(value As Byte)
                mMinutesStatusID = value
                If Not TrackChanges Then mMinutesStatusID_Original = value
            End Set
        End Property
        Public Property MinutesStatusName() As String
            Get
                Return mMinutesStatusName
            End Get
            Set(value As String)
                mMinutesStatusName = value
                ' When tracking is on, the name's original stays at its accepted value, and that
                ' is what HasChangesEX tests against.
                If Not TrackChanges Then mMinutesStatusName_Original = value
            End Set
        End Property
#End Region

    End Class

    '''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''
    <Serializable()> Partial Public Class OrgGroupTypeRow
        Inherits LiteRow

#Region " data model "
        '''''''''''''''''''''''''''''''''''''''''
        Private mOrgGroupTypeID As Short
        ''' <summary>
        ''' Short key paired with its original, like the other keys in this file.
        ''' </summary>
        Private mOrgGroupTypeID_Original As Short
        Private mOrgGroupTypeName As String
        Private mOrgGroupTypeName_Original As String
        Private mInactive As Boolean
        Private mInactive_Original As Boolean

        ''' <summary>
        ''' autorecord ID set, because relationship is [OrgGroupTypeRow]
        ''' </summary>
        Public Overrides Sub SetNewID(oPool As DataPool)
            ' CShort narrows the pool's ID to this Short key and raises OverflowException outside
            ' -32768 to 32767.
            OrgGroupTypeID = CShort(oPool.GetNextFreeNewRecordID(Of OrgGroupTypeRow))
        End Sub

        Public Overrides ReadOnly Property IDNumber As Long
            Get
                Return mOrgGroupTypeID
            End Get
        End Property
        Public Overrides ReadOnly Property IDString As String
            Get
                ' VB identifiers are case-insensitive, so mOrgGroupTypeId is the same field as
                ' mOrgGroupTypeID. A Short of 40 converts to "40".
                Return mOrgGroupTypeId
            End Get
        End Property
        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                If mOrgGroupTypeID <> mOrgGroupTypeID_Original Then
                    Return True
                End If
                If mOrgGroupTypeName <> mOrgGroupTypeName_Original Then
                    Return True
                End If
                ' Inactive is a plain Boolean, so flipping it from False to True and back before
                ' AcceptChanges leaves the pair equal and reports no change.
                If mInactive <> mInactive_Original Then
                    Return True
                End If
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Rebaselines all three columns together. HasChangesEX depends on each pair being reset
        ''' here.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mOrgGroupTypeID_Original = mOrgGroupTypeID
            mOrgGroupTypeName_Original = mOrgGroupTypeName
            mInactive_Original = mInactive
        End Sub
        '''''''''''''''''''''''''''''''''''''''''
        Public Property OrgGroupTypeID() As Short
            Get
                Return mOrgGroupTypeID
            End Get
            Set(value As Short)
                mOrgGroupTypeID = value
                If Not TrackChanges Then mOrgGroupTypeID_Original = value
            End Set
        End Property
        Public Property OrgGroupTypeName() As String
            Get
                Return mOrgGroupTypeName
            End Get
            Set(value As String)
                mOrgGroupTypeName = value
                If Not TrackChanges Then mOrgGroupTypeName_Original = value
            End Set
        End Property
        Public Property Inactive() As Boolean
            Get
                Return mInactive
            End Get
            Set(value As Boolean)
                mInactive = value
                ' Writes the original too when tracking is off, so loading an inactive group does
                ' not mark it changed.
                If Not TrackChanges Then mInactive_Original = value
            End Set
        End Property
#End Region

    End Class

    '''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''
    <Serializable()> Partial Public Class OutlineFormatRow
        Inherits LiteRow

#Region " data model "
        '''''''''''''''''''''''''''''''''''''''''
        Private mOutlineFormatID As Byte
        Private mOutlineFormatID_Original As Byte
        Private mOutlineFormatName As String
        Private mOutlineFormatName_Original As String
        Private mExample As String
        Private mExample_Original As String

        ''' <summary>
        ''' autorecord ID set, because relationship is [OutlineFormatRow]
        ''' </summary>
        Public Overrides Sub SetNewID(oPool As DataPool)
            ' Byte key narrowed with CByte, which throws OverflowException for pool values outside
            ' 0 to 255.
            OutlineFormatID = CByte(oPool.GetNextFreeNewRecordID(Of OutlineFormatRow))
        End Sub

        Public Overrides ReadOnly Property IDNumber As Long
            Get
                Return mOutlineFormatID
            End Get
        End Property
        Public Overrides ReadOnly Property IDString As String
            Get
                ' Returns the Byte key as decimal text, for example "5".
                Return mOutlineFormatID
            End Get
        End Property
        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                If mOutlineFormatID <> mOutlineFormatID_Original Then
                    Return True
                End If
                ' Both the name and the example text are compared case-insensitively under Option
                ' Compare Text.
                If mOutlineFormatName <> mOutlineFormatName_Original Then
                    Return True
                End If
                ' An edit that only changes the case of letters in the example text is therefore
                ' not detected as a change.
                If mExample <> mExample_Original Then
                    Return True
                End If
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Copies all three current values into their originals, so a later HasChangesEX returns
        ''' False until the next tracked edit.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mOutlineFormatID_Original = mOutlineFormatID
            mOutlineFormatName_Original = mOutlineFormatName
            mExample_Original = mExample
        End Sub
        '''''''''''''''''''''''''''''''''''''''''
        Public Property OutlineFormatID() As Byte
            Get
                Return mOutlineFormatID
            End Get
            Set(value As Byte)
                mOutlineFormatID = value
                If Not TrackChanges Then mOutlineFormatID_Original = value
            End Set
        End Property
        Public Property OutlineFormatName() As String
            Get
                Return mOutlineFormatName
            End Get
            Set(value As String)
                mOutlineFormatName = value
                If Not TrackChanges Then mOutlineFormatName_Original = value
            End Set
        End Property
        Public Property Example() As String
            Get
                Return mExample
            End Get
            Set(value As String)
                mExample = value
                ' While TrackChanges is off, the example's original follows every assignment.
                If Not TrackChanges Then mExample_Original = value
            End Set
        End Property
#End Region

    End Class

    '''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''
    <Serializable()> Partial Public Class ProjectRow
        Inherits LiteRow

#Region " data model "
        '''''''''''''''''''''''''''''''''''''''''
        Private mProjectID As Integer
        Private mProjectID_Original As Integer
        Private mProjectName As String
        Private mProjectName_Original As String
        Private mProjectTypeID As Byte
        Private mProjectTypeID_Original As Byte
        ''' <summary>
        ''' Nullable so a project can have no department. IsDepartmentIDNull exposes that, and
        ''' change detection uses Nullable.Equals for this pair.
        ''' </summary>
        Private mDepartmentID As System.Nullable(Of Integer)
        Private mDepartmentID_Original As System.Nullable(Of Integer)
        Private mInactive As Boolean
        Private mInactive_Original As Boolean

        ''' <summary>
        ''' autorecord ID set, because relationship is [ProjectRow]
        ''' </summary>
        Public Overrides Sub SetNewID(oPool As DataPool)
            ' The Integer key takes the pool's ID without an explicit conversion, unlike the Byte
            ' and Short keys above.
            ProjectID = oPool.GetNextFreeNewRecordID(Of ProjectRow)()
        End Sub

        Public Overrides ReadOnly Property IDNumber As Long
            Get
                Return mProjectID
            End Get
        End Property
        Public Overrides ReadOnly Property IDString As String
            Get
                ' Integer-to-String conversion gives decimal digits, so project 2031 yields
                ' "2031".
                Return mProjectID
            End Get
        End Property
        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                If mProjectID <> mProjectID_Original Then
                    Return True
                End If
                If mProjectName <> mProjectName_Original Then
                    Return True
                End If
                If mProjectTypeID <> mProjectTypeID_Original Then
                    Return True
                End If
                ' Nullable.Equals also catches a value being cleared. An original of 5 and a
                ' current value of Nothing makes it return False, so True is returned here. A
                ' plain <> would yield Nothing, which If would treat as no change.
                If Not Nullable.Equals(mDepartmentID, mDepartmentID_Original) Then
                    Return True
                End If
                If mInactive <> mInactive_Original Then
                    Return True
                End If
                Return False
            End Get
        End Property
        ''' <summary>
        ''' All five columns, including the nullable department, are rebaselined here. A cleared
        ''' department stays cleared in the original.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mProjectID_Original = mProjectID
            mProjectName_Original = mProjectName
            mProjectTypeID_Original = mProjectTypeID
            mDepartmentID_Original = mDepartmentID
            mInactive_Original = mInactive
        End Sub
        '''''''''''''''''''''''''''''''''''''''''
        Public Property ProjectID() As Integer
            Get
                Return mProjectID
            End Get
            Set(value As Integer)
                mProjectID = value
                If Not TrackChanges Then mProjectID_Original = value
            End Set
        End Property
        Public Property ProjectName() As String
            Get
                Return mProjectName
            End Get
            Set(value As String)
                mProjectName = value
                If Not TrackChanges Then mProjectName_Original = value
            End Set
        End Property
        Public Property ProjectTypeID() As Byte
            Get
                Return mProjectTypeID
            End Get
            Set(value As Byte)
                mProjectTypeID = value
                If Not TrackChanges Then mProjectTypeID_Original = value
            End Set
        End Property
        Public Property DepartmentID() As System.Nullable(Of Integer)
            Get
                Return mDepartmentID
            End Get
            Set(value As System.Nullable(Of Integer))
                mDepartmentID = value
                If Not TrackChanges Then mDepartmentID_Original = value
            End Set
        End Property
        ''' <summary>
        ''' Reads the current department field, so it turns True as soon as DepartmentID is set to
        ''' Nothing, even before AcceptChanges.
        ''' </summary>
        Public ReadOnly Property IsDepartmentIDNull() As Boolean
            Get
                Return Not mDepartmentID.HasValue
            End Get
        End Property
        Public Property Inactive() As Boolean
            Get
                Return mInactive
            End Get
            Set(value As Boolean)
                mInactive = value
                ' With tracking off, both copies of Inactive move together, so the flag counts as
                ' unchanged.
                If Not TrackChanges Then mInactive_Original = value
            End Set
        End Property
#End Region

    End Class

    '''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''
    <Serializable()> Partial Public Class ProjectTypeRow
        Inherits LiteRow

#Region " data model "
        '''''''''''''''''''''''''''''''''''''''''
        Private mProjectTypeID As Byte
        Private mProjectTypeID_Original As Byte
        Private mProjectTypeName As String
        Private mProjectTypeName_Original As String

        ''' <summary>
        ''' autorecord ID set, because relationship is [ProjectTypeRow]
        ''' </summary>
        Public Overrides Sub SetNewID(oPool As DataPool)
            ' CByte restricts project type keys to 0 to 255 and raises OverflowException
            ' otherwise.
            ProjectTypeID = CByte(oPool.GetNextFreeNewRecordID(Of ProjectTypeRow))
        End Sub

        Public Overrides ReadOnly Property IDNumber As Long
            Get
                Return mProjectTypeID
            End Get
        End Property
        Public Overrides ReadOnly Property IDString As String
            Get
                ' The Byte key is converted implicitly to its decimal text.
                Return mProjectTypeID
            End Get
        End Property
        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                If mProjectTypeID <> mProjectTypeID_Original Then
                    Return True
                End If
                ' A name change is found only when it goes beyond letter case or a switch between
                ' Nothing and "".
                If mProjectTypeName <> mProjectTypeName_Original Then
                    Return True
                End If
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Copies both columns; the next HasChangesEX then compares against these values.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mProjectTypeID_Original = mProjectTypeID
            mProjectTypeName_Original = mProjectTypeName
        End Sub
        '''''''''''''''''''''''''''''''''''''''''
        Public Property ProjectTypeID() As Byte
            Get
                Return mProjectTypeID
            End Get
            Set(value As Byte)
                mProjectTypeID = value
                If Not TrackChanges Then mProjectTypeID_Original = value
            End Set
        End Property
        Public Property ProjectTypeName() As String
            Get
                Return mProjectTypeName
            End Get
            Set(value As String)
                mProjectTypeName = value
                ' The original keeps the accepted name while tracking is on, so the difference
                ' remains visible until AcceptChanges.
                If Not TrackChanges Then mProjectTypeName_Original = value
            End Set
        End Property
#End Region

    End Class

    '''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''
    <Serializable()> Partial Public Class PublicHearingRow
        Inherits LiteRow

#Region " data model "
        '''''''''''''''''''''''''''''''''''''''''
        Private mPublicHearingID As Integer
        Private mPublicHearingID_Original As Integer
        ''' <summary>
        ''' Nullable because a hearing may have no originating resolution. Its pair is compared with
        ''' Nullable.Equals so that a value being set or cleared is detected.
        ''' </summary>
        Private mOriginResolutionID As System.Nullable(Of Integer)
        Private mOriginResolutionID_Original As System.Nullable(Of Integer)
        Private mTitle As String
        Private mTitle_Original As String
        Private mShortTitle As String
        Private mShortTitle_Original As String
        Private mMeetingID As Integer
        Private mMeetingID_Original As Integer
        Private mPublicHearingStatusID As Byte
        Private mPublicHearingStatusID_Original As Byte

        ''' <summary>
        ''' autorecord ID set, because relationship is [PublicHearingRow]
        ''' </summary>
        Public Overrides Sub SetNewID(oPool As DataPool)
            ' The Integer key is assigned straight from the pool through the property, so tracking
            ' rules apply to it like any other column.
            PublicHearingID = oPool.GetNextFreeNewRecordID(Of PublicHearingRow)()
        End Sub

        Public Overrides ReadOnly Property IDNumber As Long
            Get
                Return mPublicHearingID
            End Get
        End Property
        Public Overrides ReadOnly Property IDString As String
            Get
                ' The hearing key as decimal text, for example 88 gives "88".
                Return mPublicHearingID
            End Get
        End Property
        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                If mPublicHearingID <> mPublicHearingID_Original Then
                    Return True
                End If
                ' Catches a value being set, cleared or changed. Nothing to 14 and 14 to 15 both
                ' return True, while Nothing to Nothing returns False.
                If Not Nullable.Equals(mOriginResolutionID, mOriginResolutionID_Original) Then
                    Return True
                End If
                ' Title and ShortTitle are checked separately, each ignoring case, so editing
                ' either one alone is enough to report a change.
                If mTitle <> mTitle_Original Then
                    Return True
                End If
                If mShortTitle <> mShortTitle_Original Then
                    Return True
                End If
                ' MeetingID is a non-nullable Integer, so a plain <> is sufficient here.
                If mMeetingID <> mMeetingID_Original Then
                    Return True
                End If
                If mPublicHearingStatusID <> mPublicHearingStatusID_Original Then
                    Return True
                End If
                Return False
            End Get
        End Property
        ''' <summary>
        ''' All six columns, including the nullable resolution ID and both titles, become the new
        ''' baseline.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mPublicHearingID_Original = mPublicHearingID
            mOriginResolutionID_Original = mOriginResolutionID
            mTitle_Original = mTitle
            mShortTitle_Original = mShortTitle
            mMeetingID_Original = mMeetingID
            mPublicHearingStatusID_Original = mPublicHearingStatusID
        End Sub
        '''''''''''''''''''''''''''''''''''''''''
        Public Property PublicHearingID() As Integer
            Get
                Return mPublicHearingID
            End Get
            Set(value As Integer)
                mPublicHearingID = value
                If Not TrackChanges Then mPublicHearingID_Original = value
            End Set
        End Property
        Public Property OriginResolutionID() As System.Nullable(Of Integer)
            Get
                Return mOriginResolutionID
            End Get
            Set(value As System.Nullable(Of Integer))
                mOriginResolutionID = value
                If Not TrackChanges Then mOriginResolutionID_Original = value
            End Set
        End Property
        ''' <summary>
        ''' Tests the current value, so the result turns True as soon as OriginResolutionID is
        ''' assigned Nothing.
        ''' </summary>
        Public ReadOnly Property IsOriginResolutionIDNull() As Boolean
            Get
                Return Not mOriginResolutionID.HasValue
            End Get
        End Property
        Public Property Title() As String
            Get
                Return mTitle
            End Get
            Set(value As String)
                mTitle = value
                If Not TrackChanges Then mTitle_Original = value
            End Set
        End Property
        Public Property ShortTitle() As String
            Get
                Return mShortTitle
            End Get
            Set(value As String)
                mShortTitle = value
                If Not TrackChanges Then mShortTitle_Original = value
            End Set
        End Property
        Public Property MeetingID() As Integer
            Get
                Return mMeetingID
            End Get
            Set(value As Integer)
                mMeetingID = value
                If Not TrackChanges Then mMeetingID_Original = value
            End Set
        End Property
        Public Property PublicHearingStatusID() As Byte
            Get
                Return mPublicHearingStatusID
            End Get
            Set(value As Byte)
                mPublicHearingStatusID = value
                ' Moving a hearing to another status counts as an edit only while TrackChanges is
                ' on.
                If Not TrackChanges Then mPublicHearingStatusID_Original = value
            End Set
        End Property
#End Region

    End Class

    '''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''
    <Serializable()> Partial Public Class PublicHearingStatusRow
        Inherits LiteRow

#Region " data model "
        '''''''''''''''''''''''''''''''''''''''''
        Private mPublicHearingStatusID As Byte
        Private mPublicHearingStatusID_Original As Byte
        Private mPublicHearingStatusName As String
        Private mPublicHearingStatusName_Original As String
        ''' <summary>
        ''' Sort is a Byte, so it holds values from 0 to 255, and a change of sort position alone is
        ''' enough for HasChangesEX to return True.
        ''' </summary>
        Private mSort As Byte
        Private mSort_Original As Byte
        Private mFinal As Boolean
        Private mFinal_Original As Boolean

        ''' <summary>
        ''' autorecord ID set, because relationship is [PublicHearingStatusRow]
        ''' </summary>
        Public Overrides Sub SetNewID(oPool As DataPool)
            ' CByte narrows the pool's ID for this Byte key and raises OverflowException outside 0
            ' to 255.
            PublicHearingStatusID = CByte(oPool.GetNextFreeNewRecordID(Of PublicHearingStatusRow))
        End Sub

        Public Overrides ReadOnly Property IDNumber As Long
            Get
                Return mPublicHearingStatusID
            End Get
        End Property
        Public Overrides ReadOnly Property IDString As String
            Get
                ' Implicit conversion gives the status key as decimal text.
                Return mPublicHearingStatusID
            End Get
        End Property
        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                If mPublicHearingStatusID <> mPublicHearingStatusID_Original Then
                    Return True
                End If
                If mPublicHearingStatusName <> mPublicHearingStatusName_Original Then
                    Return True
                End If
                ' Byte comparison of the current sort position against the accepted one.
                If mSort <> mSort_Original Then
                    Return True
                End If
                ' A change to the Final flag alone also marks the row as changed.
                If mFinal <> mFinal_Original Then
                    Return True
                End If
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Rebaselines all four columns together, so after this call the row reports no changes
        ''' until a tracked setter runs.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mPublicHearingStatusID_Original = mPublicHearingStatusID
            mPublicHearingStatusName_Original = mPublicHearingStatusName
            mSort_Original = mSort
            mFinal_Original = mFinal
        End Sub
        '''''''''''''''''''''''''''''''''''''''''
        Public Property PublicHearingStatusID() As Byte
            Get
                Return mPublicHearingStatusID
            End Get
            Set(value As Byte)
                mPublicHearingStatusID = value
                If Not TrackChanges Then mPublicHearingStatusID_Original = value
            End Set
        End Property
        Public Property PublicHearingStatusName() As String
            Get
                Return mPublicHearingStatusName
            End Get
            Set(value As String)
                mPublicHearingStatusName = value
                If Not TrackChanges Then mPublicHearingStatusName_Original = value
            End Set
        End Property
        Public Property Sort() As Byte
            Get
                Return mSort
            End Get
            Set(value As Byte)
                mSort = value
                If Not TrackChanges Then mSort_Original = value
            End Set
        End Property
        Public Property Final() As Boolean
            Get
                Return mFinal
            End Get
            Set(value As Boolean)
                mFinal = value
                ' With tracking off, both copies of Final are set together, so the assignment does
                ' not count as an edit.
                If Not TrackChanges Then mFinal_Original = value
            End Set
        End Property
#End Region

    End Class

End Namespace
