Option Compare Text

Imports M2Common.LiteModel

Namespace LiteModel
    ''' <summary>
    ''' Class to hold one row of Snapshot data. Designed to be used inside a DataSet
    ''' </summary>
    <Serializable()> Public Class SnapshotRow
        Inherits LiteRow

        ''' <summary>
        ''' Each column keeps a current value and an _Original copy. HasChangesEX compares the pairs
        ''' and AcceptChanges copies current over original. As private fields of a Serializable
        ''' class, both copies are written when the row is serialized, so a pending change is kept.
        ''' </summary>
        Private mSnapshotID As Integer
        Private mSnapshotID_Original As Integer
        Private mFileFormat As String
        Private mFileFormat_Original As String
        Private mFileUpdated As Nullable(Of DateTime)
        Private mFileUpdated_Original As Nullable(Of DateTime)
        Private mCreated As DateTime
        Private mCreated_Original As DateTime
        Private mAttachmentID As Nullable(Of Int64)
        Private mAttachmentID_Original As Nullable(Of Int64)
        Private mCommunicationID As Nullable(Of Integer)
        Private mCommunicationID_Original As Nullable(Of Integer)
        Private mResolutionID As Nullable(Of Integer)
        Private mResolutionID_Original As Nullable(Of Integer)

        ''' <summary>
        ''' Assures new record of SnapshotRow has a new value for SnapshotID from the associated data pool
        ''' </summary>
        ''' <param name="oPool">The data pool which assigns a new ID to the SnapshotRow</param>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ' Assigns through the SnapshotID property, not the field, so the TrackChanges rule
            ' applies. With tracking off, the original takes the new ID too. With tracking on, the
            ' row reports a change until AcceptChanges is called.
            Me.SnapshotID = oPool.GetNextFreeNewRecordID(Of SnapshotRow)()
            Return
        End Sub

        ''' <summary>
        ''' Returns the user-visible original ID value for the given table
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber() As System.Int64
            Get
                ' Returns the current ID, not mSnapshotID_Original, so an unaccepted ID edit shows
                ' here at once. The Integer widens to Int64 without loss, e.g. 1234 stays 1234.
                Return Me.mSnapshotID
            End Get
        End Property


        ''' <summary>
        ''' Returns the string-version of the public ID
        ''' </summary>
        Public Overrides ReadOnly Property IDString() As System.String
            Get
                ' Built from the current field, like IDNumber, so both always agree.
                Return CStr(Me.mSnapshotID)
            End Get
        End Property


        ''' <summary>
        ''' Compares the orginal values to the current values, and returns true if any values have changed.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                ' Returns at the first column that differs. The order changes only which check
                ' ends the scan, not the result.
                If Me.mSnapshotID <> Me.mSnapshotID_Original Then Return True
                ' String.Equals compares ordinally, so changing "PDF" to "pdf" is reported, and a
                ' change between Nothing and "" is reported too, in line with IsFileFormatNull.
                If Not String.Equals(Me.mFileFormat, Me.mFileFormat_Original) Then Return True
                ' Nullable.Equals reports a change when exactly one side has a value, or when
                ' both sides hold dates and the dates differ.
                If Not Nullable.Equals(Me.mFileUpdated, Me.mFileUpdated_Original) Then Return True
                ' DateTime equality compares ticks only, so the same clock value with a different
                ' Kind is not reported as a change.
                If Me.mCreated <> Me.mCreated_Original Then Return True
                ' Nullable.Equals reports a change when the values differ, e.g. 5 against 7, and
                ' also a change from or to no value.
                If Not Nullable.Equals(Me.mAttachmentID, Me.mAttachmentID_Original) Then Return True
                ' Same Nullable.Equals rule as the AttachmentID check.
                If Not Nullable.Equals(Me.mCommunicationID, Me.mCommunicationID_Original) Then Return True
                ' Same Nullable.Equals rule as the AttachmentID check.
                If Not Nullable.Equals(Me.mResolutionID, Me.mResolutionID_Original) Then Return True
                Return False
            End Get
        End Property


        ''' <summary>
        ''' Sets the original value to the value, for each column in the row
        ''' </summary>
        Public Overrides Sub AcceptChanges()

            ' After these copies, HasChangesEX returns False until a setter changes a value while
            ' TrackChanges is on. A column added to this class needs a line here and one in
            ' HasChangesEX. Otherwise its edits are never reported or never accepted.
            Me.mSnapshotID_Original = Me.mSnapshotID
            Me.mFileFormat_Original = Me.mFileFormat
            Me.mFileUpdated_Original = Me.mFileUpdated
            Me.mCreated_Original = Me.mCreated
            Me.mAttachmentID_Original = Me.mAttachmentID
            Me.mCommunicationID_Original = Me.mCommunicationID
            Me.mResolutionID_Original = Me.mResolutionID

        End Sub

        ''' <summary>
        ''' Accessor for the SnapshotID property
        ''' </summary>
        Public Property SnapshotID() As Integer
            Get
                Return Me.mSnapshotID
            End Get
            Set(ByVal Value As Integer)
                Me.mSnapshotID = Value
                ' Values set while TrackChanges is False become the baseline, so they are not
                ' reported as changes. With tracking on, only the current value moves and the
                ' original keeps the accepted value.
                If (Not Me.TrackChanges) Then
                    Me.mSnapshotID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the FileFormat property
        ''' </summary>
        Public Property FileFormat() As String
            Get
                Return Me.mFileFormat
            End Get
            Set(ByVal Value As String)
                Me.mFileFormat = Value
                If (Not Me.TrackChanges) Then
                    Me.mFileFormat_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the IsFileFormatNull property
        ''' </summary>
        ''' <remarks>
        ''' Returns True if the FileFormat property is NULL. Useful for database updates, without SQL NULL / VB value collisions
        ''' </remarks>
        Public ReadOnly Property IsFileFormatNull() As Boolean
            Get
                ' Only Nothing counts as null here, so an empty string is not null. HasChangesEX
                ' also tells Nothing and "" apart.
                Return mFileFormat Is Nothing
            End Get
        End Property


        ''' <summary>
        ''' Accessor for the FileUpdated property
        ''' </summary>
        Public Property FileUpdated() As Nullable(Of DateTime)
            Get
                Return Me.mFileUpdated
            End Get
            Set(ByVal Value As Nullable(Of DateTime))
                Me.mFileUpdated = Value
                If (Not Me.TrackChanges) Then
                    Me.mFileUpdated_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the IsFileUpdatedNull property
        ''' </summary>
        ''' <remarks>
        ''' Returns True if the FileUpdated property is NULL. Useful for database updates, without SQL NULL / VB value collisions
        ''' </remarks>
        Public ReadOnly Property IsFileUpdatedNull() As Boolean
            Get
                Return (Not Me.mFileUpdated.HasValue)
            End Get
        End Property


        ''' <summary>
        ''' Accessor for the Created property
        ''' </summary>
        Public Property Created() As DateTime
            Get
                Return Me.mCreated
            End Get
            Set(ByVal Value As DateTime)
                Me.mCreated = Value
                If (Not Me.TrackChanges) Then
                    Me.mCreated_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the AttachmentID property
        ''' </summary>
        Public Property AttachmentID() As Nullable(Of Int64)
            Get
                Return Me.mAttachmentID
            End Get
            Set(ByVal Value As Nullable(Of Int64))
                Me.mAttachmentID = Value
                If (Not Me.TrackChanges) Then
                    Me.mAttachmentID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the IsAttachmentIDNull property
        ''' </summary>
        ''' <remarks>
        ''' Returns True if the AttachmentID property is NULL. Useful for database updates, without SQL NULL / VB value collisions
        ''' </remarks>
        Public ReadOnly Property IsAttachmentIDNull() As Boolean
            Get
                Return (Not Me.mAttachmentID.HasValue)
            End Get
        End Property


        ''' <summary>
        ''' Accessor for the CommunicationID property
        ''' </summary>
        Public Property CommunicationID() As Nullable(Of Integer)
            Get
                Return Me.mCommunicationID
            End Get
            Set(ByVal Value As Nullable(Of Integer))
                Me.mCommunicationID = Value
                If (Not Me.TrackChanges) Then
                    Me.mCommunicationID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the IsCommunicationIDNull property
        ''' </summary>
        ''' <remarks>
        ''' Returns True if the CommunicationID property is NULL. Useful for database updates, without SQL NULL / VB value collisions
        ''' </remarks>
        Public ReadOnly Property IsCommunicationIDNull() As Boolean
            Get
                Return (Not Me.mCommunicationID.HasValue)
            End Get
        End Property


        ''' <summary>
        ''' Accessor for the ResolutionID property
        ''' </summary>
        Public Property ResolutionID() As Nullable(Of Integer)
            Get
                Return Me.mResolutionID
            End Get
            Set(ByVal Value As Nullable(Of Integer))
                Me.mResolutionID = Value
                If (Not Me.TrackChanges) Then
                    Me.mResolutionID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the IsResolutionIDNull property
        ''' </summary>
        ''' <remarks>
        ''' Returns True if the ResolutionID property is NULL. Useful for database updates, without SQL NULL / VB value collisions
        ''' </remarks>
        Public ReadOnly Property IsResolutionIDNull() As Boolean
            Get
                Return (Not Me.mResolutionID.HasValue)
            End Get
        End Property


    End Class
    ''' <summary>
    ''' Class to hold one row of SnapshotUsage data. Designed to be used inside a DataSet
    ''' </summary>
    <Serializable()> Public Class SnapshotUsageRow
        Inherits LiteRow

        ''' <summary>
        ''' Current and _Original pairs, with the same change-tracking rules as SnapshotRow.
        ''' </summary>
        Private mSnapshotUsageID As Integer
        Private mSnapshotUsageID_Original As Integer
        Private mSnapshotID As Integer
        Private mSnapshotID_Original As Integer
        Private mAgendaItemID As Nullable(Of Int64)
        Private mAgendaItemID_Original As Nullable(Of Int64)
        Private mMinutesItemID As Nullable(Of Int64)
        Private mMinutesItemID_Original As Nullable(Of Int64)

        ''' <summary>
        ''' Assures new record of SnapshotUsageRow has a new value for SnapshotUsageID from the associated data pool
        ''' </summary>
        ''' <param name="oPool">The data pool which assigns a new ID to the SnapshotUsageRow</param>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ' Assigns through the property, so with TrackChanges on the new ID counts as a pending
            ' change until AcceptChanges.
            Me.SnapshotUsageID = oPool.GetNextFreeNewRecordID(Of SnapshotUsageRow)()
            Return
        End Sub

        ''' <summary>
        ''' Returns the user-visible original ID value for the given table
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber() As System.Int64
            Get
                ' Reads the current ID, not the original. The Integer widens to Int64 unchanged.
                Return Me.mSnapshotUsageID
            End Get
        End Property


        ''' <summary>
        ''' Returns the string-version of the public ID
        ''' </summary>
        Public Overrides ReadOnly Property IDString() As System.String
            Get
                Return CStr(Me.mSnapshotUsageID)
            End Get
        End Property


        ''' <summary>
        ''' Compares the orginal values to the current values, and returns true if any values have changed.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                ' Returns at the first difference; the order does not affect the result.
                If Me.mSnapshotUsageID <> Me.mSnapshotUsageID_Original Then Return True
                If Me.mSnapshotID <> Me.mSnapshotID_Original Then Return True
                ' Nullable.Equals reports a change when the IDs differ, and also a change from or
                ' to no value.
                If Not Nullable.Equals(Me.mAgendaItemID, Me.mAgendaItemID_Original) Then Return True
                ' Same Nullable.Equals rule as the AgendaItemID check.
                If Not Nullable.Equals(Me.mMinutesItemID, Me.mMinutesItemID_Original) Then Return True
                Return False
            End Get
        End Property


        ''' <summary>
        ''' Sets the original value to the value, for each column in the row
        ''' </summary>
        Public Overrides Sub AcceptChanges()

            ' Realigns every original so HasChangesEX returns False. New columns must be added
            ' here and in HasChangesEX together.
            Me.mSnapshotUsageID_Original = Me.mSnapshotUsageID
            Me.mSnapshotID_Original = Me.mSnapshotID
            Me.mAgendaItemID_Original = Me.mAgendaItemID
            Me.mMinutesItemID_Original = Me.mMinutesItemID

        End Sub

        ''' <summary>
        ''' Accessor for the SnapshotUsageID property
        ''' </summary>
        Public Property SnapshotUsageID() As Integer
            Get
                Return Me.mSnapshotUsageID
            End Get
            Set(ByVal Value As Integer)
                Me.mSnapshotUsageID = Value
                ' With TrackChanges off, the original follows the new value, so setting it does
                ' not mark the row changed.
                If (Not Me.TrackChanges) Then
                    Me.mSnapshotUsageID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the SnapshotID property
        ''' </summary>
        Public Property SnapshotID() As Integer
            Get
                Return Me.mSnapshotID
            End Get
            Set(ByVal Value As Integer)
                Me.mSnapshotID = Value
                If (Not Me.TrackChanges) Then
                    Me.mSnapshotID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the AgendaItemID property
        ''' </summary>
        Public Property AgendaItemID() As Nullable(Of Int64)
            Get
                Return Me.mAgendaItemID
            End Get
            Set(ByVal Value As Nullable(Of Int64))
                Me.mAgendaItemID = Value
                If (Not Me.TrackChanges) Then
                    Me.mAgendaItemID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the IsAgendaItemIDNull property
        ''' </summary>
        ''' <remarks>
        ''' Returns True if the AgendaItemID property is NULL. Useful for database updates, without SQL NULL / VB value collisions
        ''' </remarks>
        Public ReadOnly Property IsAgendaItemIDNull() As Boolean
            Get
                Return (Not Me.mAgendaItemID.HasValue)
            End Get
        End Property


        ''' <summary>
        ''' Accessor for the MinutesItemID property
        ''' </summary>
        Public Property MinutesItemID() As Nullable(Of Int64)
            Get
                Return Me.mMinutesItemID
            End Get
            Set(ByVal Value As Nullable(Of Int64))
                Me.mMinutesItemID = Value
                If (Not Me.TrackChanges) Then
                    Me.mMinutesItemID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the IsMinutesItemIDNull property
        ''' </summary>
        ''' <remarks>
        ''' Returns True if the MinutesItemID property is NULL. Useful for database updates, without SQL NULL / VB value collisions
        ''' </remarks>
        Public ReadOnly Property IsMinutesItemIDNull() As Boolean
            Get
                Return (Not Me.mMinutesItemID.HasValue)
            End Get
        End Property


    End Class
    ''' <summary>
    ''' Class to hold one row of SpeakerSignup data. Designed to be used inside a DataSet
    ''' </summary>
    <Serializable()> Public Class SpeakerSignupRow
        Inherits LiteRow

        ''' <summary>
        ''' Current and _Original pairs. The string columns are compared ordinally with String.Equals,
        ''' and the Nullable column with Nullable.Equals.
        ''' </summary>
        Private mSpeakerSignupID As Integer
        Private mSpeakerSignupID_Original As Integer
        Private mMeetingID As Integer
        Private mMeetingID_Original As Integer
        Private mName As String
        Private mName_Original As String
        Private mUserID As Nullable(Of Integer)
        Private mUserID_Original As Nullable(Of Integer)
        Private mPhone As String
        Private mPhone_Original As String
        Private mAddress As String
        Private mAddress_Original As String
        Private mComment As String
        Private mComment_Original As String
        Private mCreated As DateTime
        Private mCreated_Original As DateTime

        ''' <summary>
        ''' Assures new record of SpeakerSignupRow has a new value for SpeakerSignupID from the associated data pool
        ''' </summary>
        ''' <param name="oPool">The data pool which assigns a new ID to the SpeakerSignupRow</param>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ' Assigns through the property so the TrackChanges rule also covers a newly issued ID.
            Me.SpeakerSignupID = oPool.GetNextFreeNewRecordID(Of SpeakerSignupRow)()
            Return
        End Sub

        ''' <summary>
        ''' Returns the user-visible original ID value for the given table
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber() As System.Int64
            Get
                ' Current ID, widened from Integer to Int64 without loss.
                Return Me.mSpeakerSignupID
            End Get
        End Property


        ''' <summary>
        ''' Returns the string-version of the public ID
        ''' </summary>
        Public Overrides ReadOnly Property IDString() As System.String
            Get
                Return CStr(Me.mSpeakerSignupID)
            End Get
        End Property


        ''' <summary>
        ''' Compares the orginal values to the current values, and returns true if any values have changed.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                ' Returns at the first difference; the order does not affect the result.
                If Me.mSpeakerSignupID <> Me.mSpeakerSignupID_Original Then Return True
                If Me.mMeetingID <> Me.mMeetingID_Original Then Return True
                ' Ordinal comparison, so correcting "smith" to "Smith" is reported as a change.
                ' Nothing and "" also compare unequal.
                If Not String.Equals(Me.mName, Me.mName_Original) Then Return True
                ' Nullable.Equals reports a change when the user IDs differ, and also a change
                ' from or to no value.
                If Not Nullable.Equals(Me.mUserID, Me.mUserID_Original) Then Return True
                ' Phone, Address and Comment follow the same text rule: case-only edits and
                ' Nothing versus "" are reported.
                If Not String.Equals(Me.mPhone, Me.mPhone_Original) Then Return True
                If Not String.Equals(Me.mAddress, Me.mAddress_Original) Then Return True
                If Not String.Equals(Me.mComment, Me.mComment_Original) Then Return True
                ' Compares ticks only; DateTime Kind is ignored.
                If Me.mCreated <> Me.mCreated_Original Then Return True
                Return False
            End Get
        End Property


        ''' <summary>
        ''' Sets the original value to the value, for each column in the row
        ''' </summary>
        Public Overrides Sub AcceptChanges()

            ' Copies every current value over its original, so HasChangesEX returns False
            ' afterwards. Keep this list in step with the checks in HasChangesEX.
            Me.mSpeakerSignupID_Original = Me.mSpeakerSignupID
            Me.mMeetingID_Original = Me.mMeetingID
            Me.mName_Original = Me.mName
            Me.mUserID_Original = Me.mUserID
            Me.mPhone_Original = Me.mPhone
            Me.mAddress_Original = Me.mAddress
            Me.mComment_Original = Me.mComment
            Me.mCreated_Original = Me.mCreated

        End Sub

        ''' <summary>
        ''' Accessor for the SpeakerSignupID property
        ''' </summary>
        Public Property SpeakerSignupID() As Integer
            Get
                Return Me.mSpeakerSignupID
            End Get
            Set(ByVal Value As Integer)
                Me.mSpeakerSignupID = Value
                ' Values set while TrackChanges is False become the accepted baseline.
                If (Not Me.TrackChanges) Then
                    Me.mSpeakerSignupID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the MeetingID property
        ''' </summary>
        Public Property MeetingID() As Integer
            Get
                Return Me.mMeetingID
            End Get
            Set(ByVal Value As Integer)
                Me.mMeetingID = Value
                If (Not Me.TrackChanges) Then
                    Me.mMeetingID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the Name property
        ''' </summary>
        Public Property Name() As String
            Get
                Return Me.mName
            End Get
            Set(ByVal Value As String)
                Me.mName = Value
                If (Not Me.TrackChanges) Then
                    Me.mName_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the UserID property
        ''' </summary>
        Public Property UserID() As Nullable(Of Integer)
            Get
                Return Me.mUserID
            End Get
            Set(ByVal Value As Nullable(Of Integer))
                Me.mUserID = Value
                If (Not Me.TrackChanges) Then
                    Me.mUserID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the IsUserIDNull property
        ''' </summary>
        ''' <remarks>
        ''' Returns True if the UserID property is NULL. Useful for database updates, without SQL NULL / VB value collisions
        ''' </remarks>
        Public ReadOnly Property IsUserIDNull() As Boolean
            Get
                Return (Not Me.mUserID.HasValue)
            End Get
        End Property


        ''' <summary>
        ''' Accessor for the Phone property
        ''' </summary>
        Public Property Phone() As String
            Get
                Return Me.mPhone
            End Get
            Set(ByVal Value As String)
                Me.mPhone = Value
                If (Not Me.TrackChanges) Then
                    Me.mPhone_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the Address property
        ''' </summary>
        Public Property Address() As String
            Get
                Return Me.mAddress
            End Get
            Set(ByVal Value As String)
                Me.mAddress = Value
                If (Not Me.TrackChanges) Then
                    Me.mAddress_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the Comment property
        ''' </summary>
        Public Property Comment() As String
            Get
                Return Me.mComment
            End Get
            Set(ByVal Value As String)
                Me.mComment = Value
                If (Not Me.TrackChanges) Then
                    Me.mComment_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the IsCommentNull property
        ''' </summary>
        ''' <remarks>
        ''' Returns True if the Comment property is NULL. Useful for database updates, without SQL NULL / VB value collisions
        ''' </remarks>
        Public ReadOnly Property IsCommentNull() As Boolean
            Get
                ' Only Nothing counts as null; an empty comment is not null. HasChangesEX also
                ' tells the two apart.
                Return mComment Is Nothing
            End Get
        End Property


        ''' <summary>
        ''' Accessor for the Created property
        ''' </summary>
        Public Property Created() As DateTime
            Get
                Return Me.mCreated
            End Get
            Set(ByVal Value As DateTime)
                Me.mCreated = Value
                If (Not Me.TrackChanges) Then
                    Me.mCreated_Original = Value
                End If
            End Set
        End Property

    End Class
    ''' <summary>
    ''' Class to hold one row of Tag data. Designed to be used inside a DataSet
    ''' </summary>
    <Serializable()> Public Class TagRow
        Inherits LiteRow

        ''' <summary>
        ''' TagID is a Short, unlike the Integer IDs of the other rows, so its range is -32768 to
        ''' 32767.
        ''' </summary>
        Private mTagID As Short
        Private mTagID_Original As Short
        Private mTagName As String
        Private mTagName_Original As String
        Private mDescription As String
        Private mDescription_Original As String
        Private mInactive As Boolean
        Private mInactive_Original As Boolean

        ''' <summary>
        ''' Assures new record of TagRow has a new value for TagID from the associated data pool
        ''' </summary>
        ''' <param name="oPool">The data pool which assigns a new ID to the TagRow</param>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ' CShort throws OverflowException if the pool's next ID is outside the Short range,
            ' e.g. 40000. The exception is thrown before the assignment, so TagID keeps its old
            ' value. Assigning through the property applies the TrackChanges rule.
            Me.TagID = CShort(oPool.GetNextFreeNewRecordID(Of TagRow)())
            Return
        End Sub

        ''' <summary>
        ''' Returns the user-visible original ID value for the given table
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber() As System.Int64
            Get
                ' The Short widens to Int64 unchanged, e.g. -5 stays -5.
                Return Me.mTagID
            End Get
        End Property


        ''' <summary>
        ''' Returns the string-version of the public ID
        ''' </summary>
        Public Overrides ReadOnly Property IDString() As System.String
            Get
                ' Uses the current TagID, the same value IDNumber returns.
                Return CStr(Me.mTagID)
            End Get
        End Property


        ''' <summary>
        ''' Compares the orginal values to the current values, and returns true if any values have changed.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                ' Returns at the first difference; the order does not affect the result.
                If Me.mTagID <> Me.mTagID_Original Then Return True
                ' String.Equals compares ordinally, so a case-only edit of the tag name is
                ' reported. Nothing and "" also compare unequal.
                If Not String.Equals(Me.mTagName, Me.mTagName_Original) Then Return True
                ' Option Compare Text: case-only edits are not reported, and Nothing equals "".
                If Me.mDescription <> Me.mDescription_Original Then Return True
                ' Plain Boolean comparison, so any flip of Inactive is reported.
                If Me.mInactive <> Me.mInactive_Original Then Return True
                Return False
            End Get
        End Property


        ''' <summary>
        ''' Sets the original value to the value, for each column in the row
        ''' </summary>
        Public Overrides Sub AcceptChanges()

            ' After this, HasChangesEX returns False. Keep this list in step with the checks in
            ' HasChangesEX.
            Me.mTagID_Original = Me.mTagID
            Me.mTagName_Original = Me.mTagName
            Me.mDescription_Original = Me.mDescription
            Me.mInactive_Original = Me.mInactive

        End Sub

        ''' <summary>
        ''' Accessor for the TagID property
        ''' </summary>
        Public Property TagID() As Short
            Get
                Return Me.mTagID
            End Get
            Set(ByVal Value As Short)
                Me.mTagID = Value
                ' With TrackChanges off, the original follows the value, so loading a tag does not
                ' mark it changed.
                If (Not Me.TrackChanges) Then
                    Me.mTagID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the TagName property
        ''' </summary>
        Public Property TagName() As String
            Get
                Return Me.mTagName
            End Get
            Set(ByVal Value As String)
                Me.mTagName = Value
                If (Not Me.TrackChanges) Then
                    Me.mTagName_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the Description property
        ''' </summary>
        Public Property Description() As String
            Get
                Return Me.mDescription
            End Get
            Set(ByVal Value As String)
                Me.mDescription = Value
                If (Not Me.TrackChanges) Then
                    Me.mDescription_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the IsDescriptionNull property
        ''' </summary>
        ''' <remarks>
        ''' Returns True if the Description property is NULL. Useful for database updates, without SQL NULL / VB value collisions
        ''' </remarks>
        Public ReadOnly Property IsDescriptionNull() As Boolean
            Get
                ' Only Nothing counts as null; an empty description is not null here.
                Return mDescription Is Nothing
            End Get
        End Property


        ''' <summary>
        ''' Accessor for the Inactive property
        ''' </summary>
        Public Property Inactive() As Boolean
            Get
                Return Me.mInactive
            End Get
            Set(ByVal Value As Boolean)
                Me.mInactive = Value
                If (Not Me.TrackChanges) Then
                    Me.mInactive_Original = Value
                End If
            End Set
        End Property

    End Class
    ''' <summary>
    ''' Class to hold one row of TaidenConfig data. Designed to be used inside a DataSet
    ''' </summary>
    <Serializable()> Public Class TaidenConfigRow
        Inherits LiteRow

        ''' <summary>
        ''' Current and _Original pairs for the configuration columns, with the same change-tracking
        ''' rules as the other rows.
        ''' </summary>
        Private mTaidenConfigID As Integer
        Private mTaidenConfigID_Original As Integer
        Private mTaidenConfigName As String
        Private mTaidenConfigName_Original As String
        Private mMeetingGroupID As Integer
        Private mMeetingGroupID_Original As Integer
        Private mHostName As String
        Private mHostName_Original As String
        Private mUseTimer As Boolean
        Private mUseTimer_Original As Boolean
        Private mTimerLength As Short
        Private mTimerLength_Original As Short
        Private mTimerPrompt As Short
        Private mTimerPrompt_Original As Short
        Private mTimerShowAudience As Boolean
        Private mTimerShowAudience_Original As Boolean
        Private mTimerCloseMic As Boolean
        Private mTimerCloseMic_Original As Boolean
        Private mInactive As Boolean
        Private mInactive_Original As Boolean

        ''' <summary>
        ''' Assures new record of TaidenConfigRow has a new value for TaidenConfigID from the associated data pool
        ''' </summary>
        ''' <param name="oPool">The data pool which assigns a new ID to the TaidenConfigRow</param>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ' Assigns through the property so the TrackChanges rule covers the new ID.
            Me.TaidenConfigID = oPool.GetNextFreeNewRecordID(Of TaidenConfigRow)()
            Return
        End Sub

        ''' <summary>
        ''' Returns the user-visible original ID value for the given table
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber() As System.Int64
            Get
                ' Current ID, widened from Integer to Int64 without loss.
                Return Me.mTaidenConfigID
            End Get
        End Property


        ''' <summary>
        ''' Returns the string-version of the public ID
        ''' </summary>
        Public Overrides ReadOnly Property IDString() As System.String
            Get
                Return CStr(Me.mTaidenConfigID)
            End Get
        End Property


        ''' <summary>
        ''' Compares the orginal values to the current values, and returns true if any values have changed.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                ' Returns at the first difference; the order does not affect the result.
                If Me.mTaidenConfigID <> Me.mTaidenConfigID_Original Then Return True
                ' Option Compare Text: names differing only in case compare equal, and Nothing
                ' equals "".
                If Me.mTaidenConfigName <> Me.mTaidenConfigName_Original Then Return True
                If Me.mMeetingGroupID <> Me.mMeetingGroupID_Original Then Return True
                ' Same text rule: a host name edit that changes only letter case is not reported.
                If Me.mHostName <> Me.mHostName_Original Then Return True
                If Me.mUseTimer <> Me.mUseTimer_Original Then Return True
                ' TimerLength and TimerPrompt are Short values compared exactly, so any numeric
                ' edit is reported.
                If Me.mTimerLength <> Me.mTimerLength_Original Then Return True
                If Me.mTimerPrompt <> Me.mTimerPrompt_Original Then Return True
                If Me.mTimerShowAudience <> Me.mTimerShowAudience_Original Then Return True
                If Me.mTimerCloseMic <> Me.mTimerCloseMic_Original Then Return True
                If Me.mInactive <> Me.mInactive_Original Then Return True
                Return False
            End Get
        End Property


        ''' <summary>
        ''' Sets the original value to the value, for each column in the row
        ''' </summary>
        Public Overrides Sub AcceptChanges()

            ' Copies all ten columns. A column added to the class needs a line here and one in
            ' HasChangesEX.
            Me.mTaidenConfigID_Original = Me.mTaidenConfigID
            Me.mTaidenConfigName_Original = Me.mTaidenConfigName
            Me.mMeetingGroupID_Original = Me.mMeetingGroupID
            Me.mHostName_Original = Me.mHostName
            Me.mUseTimer_Original = Me.mUseTimer
            Me.mTimerLength_Original = Me.mTimerLength
            Me.mTimerPrompt_Original = Me.mTimerPrompt
            Me.mTimerShowAudience_Original = Me.mTimerShowAudience
            Me.mTimerCloseMic_Original = Me.mTimerCloseMic
            Me.mInactive_Original = Me.mInactive

        End Sub

        ''' <summary>
        ''' Accessor for the TaidenConfigID property
        ''' </summary>
        Public Property TaidenConfigID() As Integer
            Get
                Return Me.mTaidenConfigID
            End Get
            Set(ByVal Value As Integer)
                Me.mTaidenConfigID = Value
                ' Values set while TrackChanges is False become the baseline and are not reported
                ' as changes.
                If (Not Me.TrackChanges) Then
                    Me.mTaidenConfigID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the TaidenConfigName property
        ''' </summary>
        Public Property TaidenConfigName() As String
            Get
                Return Me.mTaidenConfigName
            End Get
            Set(ByVal Value As String)
                Me.mTaidenConfigName = Value
                If (Not Me.TrackChanges) Then
                    Me.mTaidenConfigName_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the MeetingGroupID property
        ''' </summary>
        Public Property MeetingGroupID() As Integer
            Get
                Return Me.mMeetingGroupID
            End Get
            Set(ByVal Value As Integer)
                Me.mMeetingGroupID = Value
                If (Not Me.TrackChanges) Then
                    Me.mMeetingGroupID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the HostName property
        ''' </summary>
        Public Property HostName() As String
            Get
                Return Me.mHostName
            End Get
            Set(ByVal Value As String)
                Me.mHostName = Value
                If (Not Me.TrackChanges) Then
                    Me.mHostName_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the UseTimer property
        ''' </summary>
        Public Property UseTimer() As Boolean
            Get
                Return Me.mUseTimer
            End Get
            Set(ByVal Value As Boolean)
                Me.mUseTimer = Value
                If (Not Me.TrackChanges) Then
                    Me.mUseTimer_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the TimerLength property
        ''' </summary>
        Public Property TimerLength() As Short
            Get
                Return Me.mTimerLength
            End Get
            Set(ByVal Value As Short)
                ' Stored as given; no range check is made on the Short value here.
                Me.mTimerLength = Value
                If (Not Me.TrackChanges) Then
                    Me.mTimerLength_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the TimerPrompt property
        ''' </summary>
        Public Property TimerPrompt() As Short
            Get
                Return Me.mTimerPrompt
            End Get
            Set(ByVal Value As Short)
                Me.mTimerPrompt = Value
                If (Not Me.TrackChanges) Then
                    Me.mTimerPrompt_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the TimerShowAudience property
        ''' </summary>
        Public Property TimerShowAudience() As Boolean
            Get
                Return Me.mTimerShowAudience
            End Get
            Set(ByVal Value As Boolean)
                Me.mTimerShowAudience = Value
                If (Not Me.TrackChanges) Then
                    Me.mTimerShowAudience_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the TimerCloseMic property
        ''' </summary>
        Public Property TimerCloseMic() As Boolean
            Get
                Return Me.mTimerCloseMic
            End Get
            Set(ByVal Value As Boolean)
                Me.mTimerCloseMic = Value
                If (Not Me.TrackChanges) Then
                    Me.mTimerCloseMic_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the Inactive property
        ''' </summary>
        Public Property Inactive() As Boolean
            Get
                Return Me.mInactive
            End Get
            Set(ByVal Value As Boolean)
                Me.mInactive = Value
                If (Not Me.TrackChanges) Then
                    Me.mInactive_Original = Value
                End If
            End Set
        End Property

    End Class
    ''' <summary>
    ''' Class to hold one row of TaidenMic data. Designed to be used inside a DataSet
    ''' </summary>
    <Serializable()> Public Class TaidenMicRow
        Inherits LiteRow

        ''' <summary>
        ''' Current and _Original pairs for each microphone column, with the same change-tracking
        ''' rules as the other rows.
        ''' </summary>
        Private mTaidenMicID As Integer
        Private mTaidenMicID_Original As Integer
        Private mTaidenConfigID As Integer
        Private mTaidenConfigID_Original As Integer
        Private mTaidenMicNum As Integer
        Private mTaidenMicNum_Original As Integer
        Private mAllowSpeak As Boolean
        Private mAllowSpeak_Original As Boolean
        Private mAllowVote As Boolean
        Private mAllowVote_Original As Boolean
        Private mUseTimer As Boolean
        Private mUseTimer_Original As Boolean
        Private mDescription As String
        Private mDescription_Original As String
        Private mUserID As Nullable(Of Integer)
        Private mUserID_Original As Nullable(Of Integer)

        ''' <summary>
        ''' Assures new record of TaidenMicRow has a new value for TaidenMicID from the associated data pool
        ''' </summary>
        ''' <param name="oPool">The data pool which assigns a new ID to the TaidenMicRow</param>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ' Assigns through the property so the TrackChanges rule covers the new ID.
            Me.TaidenMicID = oPool.GetNextFreeNewRecordID(Of TaidenMicRow)()
            Return
        End Sub

        ''' <summary>
        ''' Returns the user-visible original ID value for the given table
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber() As System.Int64
            Get
                ' Current ID, widened from Integer to Int64 without loss.
                Return Me.mTaidenMicID
            End Get
        End Property


        ''' <summary>
        ''' Returns the string-version of the public ID
        ''' </summary>
        Public Overrides ReadOnly Property IDString() As System.String
            Get
                Return CStr(Me.mTaidenMicID)
            End Get
        End Property


        ''' <summary>
        ''' Compares the orginal values to the current values, and returns true if any values have changed.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                ' Returns at the first difference; the order does not affect the result.
                If Me.mTaidenMicID <> Me.mTaidenMicID_Original Then Return True
                If Me.mTaidenConfigID <> Me.mTaidenConfigID_Original Then Return True
                ' Exact Integer comparison; any change of the number is reported.
                If Me.mTaidenMicNum <> Me.mTaidenMicNum_Original Then Return True
                If Me.mAllowSpeak <> Me.mAllowSpeak_Original Then Return True
                If Me.mAllowVote <> Me.mAllowVote_Original Then Return True
                If Me.mUseTimer <> Me.mUseTimer_Original Then Return True
                ' Ordinal comparison: case-only edits are reported, and Nothing differs from "".
                If Not String.Equals(Me.mDescription, Me.mDescription_Original) Then Return True
                ' Nullable.Equals reports a change when the user IDs differ, and also a change
                ' from or to no value.
                If Not Nullable.Equals(Me.mUserID, Me.mUserID_Original) Then Return True
                Return False
            End Get
        End Property


        ''' <summary>
        ''' Sets the original value to the value, for each column in the row
        ''' </summary>
        Public Overrides Sub AcceptChanges()

            ' Copies every current value over its original, so HasChangesEX returns False
            ' afterwards. Keep this list in step with HasChangesEX.
            Me.mTaidenMicID_Original = Me.mTaidenMicID
            Me.mTaidenConfigID_Original = Me.mTaidenConfigID
            Me.mTaidenMicNum_Original = Me.mTaidenMicNum
            Me.mAllowSpeak_Original = Me.mAllowSpeak
            Me.mAllowVote_Original = Me.mAllowVote
            Me.mUseTimer_Original = Me.mUseTimer
            Me.mDescription_Original = Me.mDescription
            Me.mUserID_Original = Me.mUserID

        End Sub

        ''' <summary>
        ''' Accessor for the TaidenMicID property
        ''' </summary>
        Public Property TaidenMicID() As Integer
            Get
                Return Me.mTaidenMicID
            End Get
            Set(ByVal Value As Integer)
                Me.mTaidenMicID = Value
                ' With TrackChanges off, the original follows the value, so the row is not marked
                ' changed.
                If (Not Me.TrackChanges) Then
                    Me.mTaidenMicID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the TaidenConfigID property
        ''' </summary>
        Public Property TaidenConfigID() As Integer
            Get
                Return Me.mTaidenConfigID
            End Get
            Set(ByVal Value As Integer)
                Me.mTaidenConfigID = Value
                If (Not Me.TrackChanges) Then
                    Me.mTaidenConfigID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the TaidenMicNum property
        ''' </summary>
        Public Property TaidenMicNum() As Integer
            Get
                Return Me.mTaidenMicNum
            End Get
            Set(ByVal Value As Integer)
                Me.mTaidenMicNum = Value
                If (Not Me.TrackChanges) Then
                    Me.mTaidenMicNum_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the AllowSpeak property
        ''' </summary>
        Public Property AllowSpeak() As Boolean
            Get
                Return Me.mAllowSpeak
            End Get
            Set(ByVal Value As Boolean)
                Me.mAllowSpeak = Value
                If (Not Me.TrackChanges) Then
                    Me.mAllowSpeak_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the AllowVote property
        ''' </summary>
        Public Property AllowVote() As Boolean
            Get
                Return Me.mAllowVote
            End Get
            Set(ByVal Value As Boolean)
                Me.mAllowVote = Value
                If (Not Me.TrackChanges) Then
                    Me.mAllowVote_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the UseTimer property
        ''' </summary>
        Public Property UseTimer() As Boolean
            Get
                Return Me.mUseTimer
            End Get
            Set(ByVal Value As Boolean)
                Me.mUseTimer = Value
                If (Not Me.TrackChanges) Then
                    Me.mUseTimer_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the Description property
        ''' </summary>
        Public Property Description() As String
            Get
                Return Me.mDescription
            End Get
            Set(ByVal Value As String)
                Me.mDescription = Value
                If (Not Me.TrackChanges) Then
                    Me.mDescription_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the IsDescriptionNull property
        ''' </summary>
        ''' <remarks>
        ''' Returns True if the Description property is NULL. Useful for database updates, without SQL NULL / VB value collisions
        ''' </remarks>
        Public ReadOnly Property IsDescriptionNull() As Boolean
            Get
                ' Only Nothing counts as null; an empty description is not null here.
                Return mDescription Is Nothing
            End Get
        End Property


        ''' <summary>
        ''' Accessor for the UserID property
        ''' </summary>
        Public Property UserID() As Nullable(Of Integer)
            Get
                Return Me.mUserID
            End Get
            Set(ByVal Value As Nullable(Of Integer))
                Me.mUserID = Value
                If (Not Me.TrackChanges) Then
                    Me.mUserID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accessor for the IsUserIDNull property
        ''' </summary>
        ''' <remarks>
        ''' Returns True if the UserID property is NULL. Useful for database updates, without SQL NULL / VB value collisions
        ''' </remarks>
        Public ReadOnly Property IsUserIDNull() As Boolean
            Get
                Return (Not Me.mUserID.HasValue)
            End Get
        End Property


    End Class
End Namespace
