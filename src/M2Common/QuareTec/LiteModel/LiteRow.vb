' Change-tracking rows for letters, letter items, letter types and media records, each storing
' every column twice: a current value and a baseline copy. Property setters always write the
' current value, and they also overwrite the baseline while the inherited TrackChanges flag is
' off, so data loaded before tracking is switched on counts as unchanged. HasChangesEX compares
' each current value with its baseline and returns True at the first difference. AcceptChanges
' copies all current values into the baselines, so the row reads as unchanged again. SetNewID
' takes the next free new record ID from a DataPool, and IDNumber and IDString report the row's
' key. Option Compare Text makes every String <> comparison here case-insensitive.
Option Compare Text

Imports M2Common
Namespace Global.M2Common.LiteModel
    <Serializable()>
    Partial Public Class LetterRow
        Inherits LiteRow

#Region "Variables"
        ''' <summary>
        ''' Each column has a pair of fields: the plain field holds the current value, and its
        ''' _Original twin is the baseline that HasChangesEX compares against and AcceptChanges
        ''' refreshes.
        ''' </summary>
        Private mLetterID As Int64
        Private mLetterID_Original As Int64
        ''' <summary>
        ''' Byte, the same type as LetterTypeRow.LetterTypeID, so values run from 0 to 255.
        ''' </summary>
        Private mLetterTypeID As Byte
        Private mLetterTypeID_Original As Byte
        Private mMinutesID As Int32
        Private mMinutesID_Original As Int32
        Private mRecipientID As Int32
        Private mRecipientID_Original As Int32
        ''' <summary>
        ''' String columns may hold Nothing. VB string comparison treats Nothing as an empty string,
        ''' so HasChangesEX sees no change between Nothing and "", even though the Is...Null
        ''' properties tell them apart.
        ''' </summary>
        Private mAddressee As String
        Private mAddressee_Original As String
        Private mCompany As String
        Private mCompany_Original As String
        Private mAddress1 As String
        Private mAddress1_Original As String
        Private mAddress2 As String
        Private mAddress2_Original As String
        Private mCity As String
        Private mCity_Original As String
        Private mState As String
        Private mState_Original As String
        Private mZip As String
        Private mZip_Original As String
        Private mEmail As String
        Private mEmail_Original As String
        Private mSignOff As Boolean
        Private mSignOff_Original As Boolean
        Private mSendMail As Boolean
        Private mSendMail_Original As Boolean
        Private mSendEmail As Boolean
        Private mSendEmail_Original As Boolean
        ''' <summary>
        ''' Nullable dates, so HasChangesEX compares them with Equals rather than &lt;&gt;.
        ''' </summary>
        Private mSentMail As DateTime?
        Private mSentMail_Original As DateTime?
        Private mSentEMail As DateTime?
        Private mSentEMail_Original As DateTime?
#End Region

#Region "Framework"
        ''' <summary>
        ''' Assigns through the LetterID property, so that setter's TrackChanges rule decides
        ''' whether the baseline moves too. With tracking on, the fresh ID by itself makes
        ''' HasChangesEX return True until AcceptChanges runs.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            Me.LetterID = oPool.GetNextFreeNewRecordID(Of LetterRow)()
        End Sub

        Public Overrides ReadOnly Property IDNumber() As Int64
            Get
                Return mLetterID
            End Get
        End Property

        ''' <summary>
        ''' The Int64 key is implicitly converted to its decimal text on return, so a LetterID of 42
        ''' yields "42".
        ''' </summary>
        Public Overrides ReadOnly Property IDString() As String
            Get
                Return mLetterID
            End Get
        End Property

        ''' <summary>
        ''' Scans the column pairs in declaration order and stops at the first current value that
        ''' differs from its baseline; it returns False only when every pair matches. Under Option
        ''' Compare Text the String pairs compare case-insensitively, so changing Addressee from
        ''' "Smith" to "SMITH" is not reported as a change.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If mLetterID <> mLetterID_Original Then
                    Return True
                ElseIf mLetterTypeID <> mLetterTypeID_Original Then
                    Return True
                ElseIf mMinutesID <> mMinutesID_Original Then
                    Return True
                ElseIf mRecipientID <> mRecipientID_Original Then
                    Return True
                ElseIf mAddressee <> mAddressee_Original Then
                    Return True
                ElseIf mCompany <> mCompany_Original Then
                    Return True
                ElseIf mAddress1 <> mAddress1_Original Then
                    Return True
                ElseIf mAddress2 <> mAddress2_Original Then
                    Return True
                ElseIf mCity <> mCity_Original Then
                    Return True
                ElseIf mState <> mState_Original Then
                    Return True
                ElseIf mZip <> mZip_Original Then
                    Return True
                ElseIf mEmail <> mEmail_Original Then
                    Return True
                ElseIf mSignOff <> mSignOff_Original Then
                    Return True
                ElseIf mSendMail <> mSendMail_Original Then
                    Return True
                ElseIf mSendEmail <> mSendEmail_Original Then
                    Return True
                ElseIf Not mSentMail.Equals(mSentMail_Original) Then
                    Return True
                ElseIf Not mSentEMail.Equals(mSentEMail_Original) Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        ''' <summary>
        ''' Copies every current value into its baseline. HasChangesEX then returns False until a
        ''' property is set to a different value while TrackChanges is on.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mLetterID_Original = mLetterID
            mLetterTypeID_Original = mLetterTypeID
            mMinutesID_Original = mMinutesID
            mRecipientID_Original = mRecipientID
            mAddressee_Original = mAddressee
            mCompany_Original = mCompany
            mAddress1_Original = mAddress1
            mAddress2_Original = mAddress2
            mCity_Original = mCity
            mState_Original = mState
            mZip_Original = mZip
            mEmail_Original = mEmail
            mSignOff_Original = mSignOff
            mSendMail_Original = mSendMail
            mSendEmail_Original = mSendEmail
            mSentMail_Original = mSentMail
            mSentEMail_Original = mSentEMail
        End Sub
#End Region

#Region "Properties"
        ''' <summary>
        ''' Every setter in these classes follows the same rule. The current value is always
        ''' written, and while TrackChanges is off the baseline is written too, so the assignment
        ''' counts as loaded data rather than an edit. For example, setting LetterID to 7 with
        ''' tracking off leaves HasChangesEX False. The same assignment with tracking on makes it
        ''' True unless the baseline was already 7.
        ''' </summary>
        Public Property LetterID() As Int64
            Get
                Return mLetterID
            End Get
            Set(ByVal val As Int64)
                mLetterID = val
                If Not TrackChanges Then mLetterID_Original = val
            End Set
        End Property

        Public Property LetterTypeID() As Byte
            Get
                Return mLetterTypeID
            End Get
            Set(ByVal val As Byte)
                mLetterTypeID = val
                If Not TrackChanges Then mLetterTypeID_Original = val
            End Set
        End Property

        Public Property MinutesID() As Int32
            Get
                Return mMinutesID
            End Get
            Set(ByVal val As Int32)
                mMinutesID = val
                If Not TrackChanges Then mMinutesID_Original = val
            End Set
        End Property

        Public Property RecipientID() As Int32
            Get
                Return mRecipientID
            End Get
            Set(ByVal val As Int32)
                mRecipientID = val
                If Not TrackChanges Then mRecipientID_Original = val
            End Set
        End Property

        Public Property Addressee() As String
            Get
                Return mAddressee
            End Get
            Set(ByVal val As String)
                mAddressee = val
                If Not TrackChanges Then mAddressee_Original = val
            End Set
        End Property

        Public Property Company() As String
            Get
                Return mCompany
            End Get
            Set(ByVal val As String)
                mCompany = val
                If Not TrackChanges Then mCompany_Original = val
            End Set
        End Property

        ''' <summary>
        ''' Tests for Nothing by reference, so an empty Company reports False here, although
        ''' HasChangesEX treats Nothing and "" as equal.
        ''' </summary>
        Public ReadOnly Property IsCompanyNull() As Boolean
            Get
                Return mCompany Is Nothing
            End Get
        End Property

        Public Property Address1() As String
            Get
                Return mAddress1
            End Get
            Set(ByVal val As String)
                mAddress1 = val
                If Not TrackChanges Then mAddress1_Original = val
            End Set
        End Property

        Public ReadOnly Property IsAddress1Null() As Boolean
            Get
                Return mAddress1 Is Nothing
            End Get
        End Property

        Public Property Address2() As String
            Get
                Return mAddress2
            End Get
            Set(ByVal val As String)
                mAddress2 = val
                If Not TrackChanges Then mAddress2_Original = val
            End Set
        End Property

        Public ReadOnly Property IsAddress2Null() As Boolean
            Get
                Return mAddress2 Is Nothing
            End Get
        End Property

        Public Property City() As String
            Get
                Return mCity
            End Get
            Set(ByVal val As String)
                mCity = val
                If Not TrackChanges Then mCity_Original = val
            End Set
        End Property

        Public ReadOnly Property IsCityNull() As Boolean
            Get
                Return mCity Is Nothing
            End Get
        End Property

        Public Property State() As String
            Get
                Return mState
            End Get
            Set(ByVal val As String)
                mState = val
                If Not TrackChanges Then mState_Original = val
            End Set
        End Property

        Public ReadOnly Property IsStateNull() As Boolean
            Get
                Return mState Is Nothing
            End Get
        End Property

        Public Property Zip() As String
            Get
                Return mZip
            End Get
            Set(ByVal val As String)
                mZip = val
                If Not TrackChanges Then mZip_Original = val
            End Set
        End Property

        Public ReadOnly Property IsZipNull() As Boolean
            Get
                Return mZip Is Nothing
            End Get
        End Property

        Public Property Email() As String
            Get
                Return mEmail
            End Get
            Set(ByVal val As String)
                mEmail = val
                If Not TrackChanges Then mEmail_Original = val
            End Set
        End Property

        Public ReadOnly Property IsEmailNull() As Boolean
            Get
                Return mEmail Is Nothing
            End Get
        End Property

        Public Property SignOff() As Boolean
            Get
                Return mSignOff
            End Get
            Set(ByVal val As Boolean)
                mSignOff = val
                If Not TrackChanges Then mSignOff_Original = val
            End Set
        End Property

        Public Property SendMail() As Boolean
            Get
                Return mSendMail
            End Get
            Set(ByVal val As Boolean)
                mSendMail = val
                If Not TrackChanges Then mSendMail_Original = val
            End Set
        End Property

        Public Property SendEmail() As Boolean
            Get
                Return mSendEmail
            End Get
            Set(ByVal val As Boolean)
                mSendEmail = val
                If Not TrackChanges Then mSendEmail_Original = val
            End Set
        End Property

        ''' <summary>
        ''' With tracking on, setting SentMail from Nothing to a date marks the row changed, and
        ''' clearing it back to Nothing before AcceptChanges makes it unchanged again.
        ''' </summary>
        Public Property SentMail() As DateTime?
            Get
                Return mSentMail
            End Get
            Set(ByVal val As DateTime?)
                mSentMail = val
                If Not TrackChanges Then mSentMail_Original = val
            End Set
        End Property

        ''' <summary>
        ''' True exactly when SentMail holds no date.
        ''' </summary>
        Public ReadOnly Property IsSentMailNull() As Boolean
            Get
                Return Not (mSentMail.HasValue)
            End Get
        End Property

        Public Property SentEMail() As DateTime?
            Get
                Return mSentEMail
            End Get
            Set(ByVal val As DateTime?)
                mSentEMail = val
                If Not TrackChanges Then mSentEMail_Original = val
            End Set
        End Property

        Public ReadOnly Property IsSentEMailNull() As Boolean
            Get
                Return Not (mSentEMail.HasValue)
            End Get
        End Property
#End Region
    End Class

    <Serializable()>
    Partial Public Class LetterItemRow
        Inherits LiteRow

#Region "Variables"
        ''' <summary>
        ''' LetterID has the same Int64 type as LetterRow.LetterID. ItemNum is Int16, so it ranges
        ''' from -32768 to 32767.
        ''' </summary>
        Private mLetterID As Int64
        Private mLetterID_Original As Int64
        Private mItemNum As Int16
        Private mItemNum_Original As Int16
        ''' <summary>
        ''' Both IDs are nullable and are compared with Equals in HasChangesEX.
        ''' </summary>
        Private mResolutionID As Int32?
        Private mResolutionID_Original As Int32?
        Private mLegalNoticeID As Int32?
        Private mLegalNoticeID_Original As Int32?
#End Region

#Region "Framework"
        ''' <summary>
        ''' Empty, so the pool is not consulted and no field changes: LetterID and ItemNum keep
        ''' whatever the caller assigned, and this call never marks the row changed.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
        End Sub

        ''' <summary>
        ''' Always 0, just as IDString always returns "", whatever LetterID and ItemNum hold, so
        ''' these two members give the same answer for every item row.
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber() As Int64
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                Return ""
            End Get
        End Property

        ''' <summary>
        ''' Uses the same first-difference scan as LetterRow. The two nullable IDs use Equals, so a
        ''' change from Nothing to 5, or from 5 to Nothing, is caught, while two Nothing values
        ''' count as equal.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If mLetterID <> mLetterID_Original Then
                    Return True
                ElseIf mItemNum <> mItemNum_Original Then
                    Return True
                ElseIf Not mResolutionID.Equals(mResolutionID_Original) Then
                    Return True
                ElseIf Not mLegalNoticeID.Equals(mLegalNoticeID_Original) Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        ''' <summary>
        ''' Makes the four current values the new baseline, after which HasChangesEX returns False.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mLetterID_Original = mLetterID
            mItemNum_Original = mItemNum
            mResolutionID_Original = mResolutionID
            mLegalNoticeID_Original = mLegalNoticeID
        End Sub
#End Region

#Region "Properties"
        Public Property LetterID() As Int64
            Get
                Return mLetterID
            End Get
            Set(ByVal val As Int64)
                mLetterID = val
                If Not TrackChanges Then mLetterID_Original = val
            End Set
        End Property

        ''' <summary>
        ''' Assigning ItemNum while TrackChanges is on marks the row changed only if the new number
        ''' differs from the baseline.
        ''' </summary>
        Public Property ItemNum() As Int16
            Get
                Return mItemNum
            End Get
            Set(ByVal val As Int16)
                mItemNum = val
                If Not TrackChanges Then mItemNum_Original = val
            End Set
        End Property

        ''' <summary>
        ''' May be Nothing. IsResolutionIDNull reports that case through HasValue rather than by
        ''' comparing with a number.
        ''' </summary>
        Public Property ResolutionID() As Int32?
            Get
                Return mResolutionID
            End Get
            Set(ByVal val As Int32?)
                mResolutionID = val
                If Not TrackChanges Then mResolutionID_Original = val
            End Set
        End Property

        Public ReadOnly Property IsResolutionIDNull() As Boolean
            Get
                Return (Not mResolutionID.HasValue)
            End Get
        End Property

        Public Property LegalNoticeID() As Int32?
            Get
                Return mLegalNoticeID
            End Get
            Set(ByVal val As Int32?)
                mLegalNoticeID = val
                If Not TrackChanges Then mLegalNoticeID_Original = val
            End Set
        End Property

        Public ReadOnly Property IsLegalNoticeIDNull() As Boolean
            Get
                Return (Not mLegalNoticeID.HasValue)
            End Get
        End Property
#End Region
    End Class

    <Serializable()>
    Partial Public Class LetterTypeRow
        Inherits LiteRow

#Region "Variables"
        ''' <summary>
        ''' Byte key, matching LetterRow.LetterTypeID, so only the values 0 through 255 can be held.
        ''' </summary>
        Private mLetterTypeID As Byte
        Private mLetterTypeID_Original As Byte
        Private mLetterTypeName As String
        Private mLetterTypeName_Original As String
#End Region

#Region "Framework"
        ''' <summary>
        ''' CByte converts the pool's ID to a Byte. With VB's usual overflow checking, a value
        ''' outside 0 to 255, such as 300, throws OverflowException before LetterTypeID is assigned,
        ''' so the row stays unchanged.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            Me.LetterTypeID = CByte(oPool.GetNextFreeNewRecordID(Of LetterTypeRow)())
        End Sub

        ''' <summary>
        ''' The Byte key widens to Int64 without loss, so type 3 gives 3.
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber() As Int64
            Get
                Return mLetterTypeID
            End Get
        End Property

        ''' <summary>
        ''' The Byte key is converted to its decimal text, so type 3 yields "3".
        ''' </summary>
        Public Overrides ReadOnly Property IDString() As String
            Get
                Return mLetterTypeID
            End Get
        End Property

        ''' <summary>
        ''' LetterTypeName compares case-insensitively under Option Compare Text, so renaming
        ''' "Notice" to "NOTICE" with tracking on leaves HasChangesEX False.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If mLetterTypeID <> mLetterTypeID_Original Then
                    Return True
                ElseIf mLetterTypeName <> mLetterTypeName_Original Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        ''' <summary>
        ''' Makes the ID and name the new baseline.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mLetterTypeID_Original = mLetterTypeID
            mLetterTypeName_Original = mLetterTypeName
        End Sub
#End Region

#Region "Properties"
        Public Property LetterTypeID() As Byte
            Get
                Return mLetterTypeID
            End Get
            Set(ByVal val As Byte)
                mLetterTypeID = val
                If Not TrackChanges Then mLetterTypeID_Original = val
            End Set
        End Property

        Public Property LetterTypeName() As String
            Get
                Return mLetterTypeName
            End Get
            Set(ByVal val As String)
                mLetterTypeName = val
                If Not TrackChanges Then mLetterTypeName_Original = val
            End Set
        End Property
#End Region
    End Class

    <Serializable()>
    Partial Public Class MediaRow
        Inherits LiteRow

#Region "Variables"
        ''' <summary>
        ''' MediaID is Int32, and IDNumber widens it to Int64. The nullable foreign keys and file
        ''' details below are compared with Equals in HasChangesEX.
        ''' </summary>
        Private mMediaID As Int32
        Private mMediaID_Original As Int32
        Private mMeetingID As Int32?
        Private mMeetingID_Original As Int32?
        Private mMediaEventID As Int32?
        Private mMediaEventID_Original As Int32?
        Private mMediaStatusID As Byte
        Private mMediaStatusID_Original As Byte
        Private mMediaStatusMessage As String
        Private mMediaStatusMessage_Original As String
        Private mMediaEncoderID As Int16?
        Private mMediaEncoderID_Original As Int16?
        Private mFileFormat As String
        Private mFileFormat_Original As String
        Private mFileUpdated As DateTime?
        Private mFileUpdated_Original As DateTime?
        ''' <summary>
        ''' Int64 rather than Int32, so sizes above 2,147,483,647 bytes fit.
        ''' </summary>
        Private mFileSize As Int64?
        Private mFileSize_Original As Int64?
        Private mFileSizeMP4 As Int64?
        Private mFileSizeMP4_Original As Int64?
        ''' <summary>
        ''' Started and Created are non-nullable, so they hold DateTime.MinValue until a value is
        ''' assigned.
        ''' </summary>
        Private mStarted As DateTime
        Private mStarted_Original As DateTime
        Private mDuration As Int32
        Private mDuration_Original As Int32
        Private mPublished As DateTime?
        Private mPublished_Original As DateTime?
        ''' <summary>
        ''' Non-nullable Byte, so it defaults to 0 and is compared with &lt;&gt;.
        ''' </summary>
        Private mLocalVaultStatusID As Byte
        Private mLocalVaultStatusID_Original As Byte
        Private mMediaEncoderPresetID As Int32?
        Private mMediaEncoderPresetID_Original As Int32?
        Private mCreated As DateTime
        Private mCreated_Original As DateTime
#End Region

#Region "Framework"
        ''' <summary>
        ''' Assigns through the MediaID property, so the TrackChanges rule of that setter applies,
        ''' as in LetterRow.SetNewID.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            Me.MediaID = oPool.GetNextFreeNewRecordID(Of MediaRow)()
        End Sub

        Public Overrides ReadOnly Property IDNumber() As Int64
            Get
                Return mMediaID
            End Get
        End Property

        ''' <summary>
        ''' The Int32 key is converted to its decimal text on return, so MediaID 1205 yields "1205".
        ''' </summary>
        Public Overrides ReadOnly Property IDString() As String
            Get
                Return mMediaID
            End Get
        End Property

        ''' <summary>
        ''' Checks sixteen column pairs and returns True at the first one that differs. Non-nullable
        ''' numbers, dates and strings use &lt;&gt;, and every nullable field uses Equals. For
        ''' example, FileSize going from Nothing to 1048576 is caught by Equals, whereas &lt;&gt;
        ''' would yield Nothing and fall through as False.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If mMediaID <> mMediaID_Original Then
                    Return True
                ElseIf Not mMeetingID.Equals(mMeetingID_Original) Then
                    Return True
                ElseIf Not mMediaEventID.Equals(mMediaEventID_Original) Then
                    Return True
                ElseIf mMediaStatusID <> mMediaStatusID_Original Then
                    Return True
                ElseIf mMediaStatusMessage <> mMediaStatusMessage_Original Then
                    Return True
                ElseIf Not mMediaEncoderID.Equals(mMediaEncoderID_Original) Then
                    Return True
                ElseIf mFileFormat <> mFileFormat_Original Then
                    Return True
                ElseIf Not mFileUpdated.Equals(mFileUpdated_Original) Then
                    Return True
                ElseIf Not mFileSize.Equals(mFileSize_Original) Then
                    Return True
                ElseIf Not mFileSizeMP4.Equals(mFileSizeMP4_Original) Then
                    Return True
                ElseIf mStarted <> mStarted_Original Then
                    Return True
                ElseIf mDuration <> mDuration_Original Then
                    Return True
                ElseIf Not mPublished.Equals(mPublished_Original) Then
                    Return True
                ElseIf mLocalVaultStatusID <> mLocalVaultStatusID_Original Then
                    Return True
                ElseIf Not mMediaEncoderPresetID.Equals(mMediaEncoderPresetID_Original) Then
                    Return True
                ElseIf mCreated <> mCreated_Original Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        ''' <summary>
        ''' Copies all sixteen current values into their baselines, so HasChangesEX returns False
        ''' right afterwards.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mMediaID_Original = mMediaID
            mMeetingID_Original = mMeetingID
            mMediaEventID_Original = mMediaEventID
            mMediaStatusID_Original = mMediaStatusID
            mMediaStatusMessage_Original = mMediaStatusMessage
            mMediaEncoderID_Original = mMediaEncoderID
            mFileFormat_Original = mFileFormat
            mFileUpdated_Original = mFileUpdated
            mFileSize_Original = mFileSize
            mFileSizeMP4_Original = mFileSizeMP4
            mStarted_Original = mStarted
            mDuration_Original = mDuration
            mPublished_Original = mPublished
            mLocalVaultStatusID_Original = mLocalVaultStatusID
            mMediaEncoderPresetID_Original = mMediaEncoderPresetID
            mCreated_Original = mCreated
        End Sub
#End Region

#Region "Properties"
        Public Property MediaID() As Int32
            Get
                Return mMediaID
            End Get
            Set(ByVal val As Int32)
                mMediaID = val
                If Not TrackChanges Then mMediaID_Original = val
            End Set
        End Property

        Public Property MeetingID() As Int32?
            Get
                Return mMeetingID
            End Get
            Set(ByVal val As Int32?)
                mMeetingID = val
                If Not TrackChanges Then mMeetingID_Original = val
            End Set
        End Property

        ''' <summary>
        ''' ScriptIgnore makes JavaScriptSerializer skip this flag when writing JSON, and the
        ''' MeetingID value itself is still written.
        ''' </summary>
        <Web.Script.Serialization.ScriptIgnore()>
        Public ReadOnly Property IsMeetingIDNull() As Boolean
            Get
                Return Not (mMeetingID.HasValue)
            End Get
        End Property

        Public Property MediaEventID() As Int32?
            Get
                Return mMediaEventID
            End Get
            Set(ByVal val As Int32?)
                mMediaEventID = val
                If Not TrackChanges Then mMediaEventID_Original = val
            End Set
        End Property

        <Web.Script.Serialization.ScriptIgnore()>
        Public ReadOnly Property IsMediaEventIDNull() As Boolean
            Get
                Return Not (mMediaEventID.HasValue)
            End Get
        End Property

        ''' <summary>
        ''' Non-nullable Byte, so a status of 0 cannot be told apart from a status that was never
        ''' set.
        ''' </summary>
        Public Property MediaStatusID() As Byte
            Get
                Return mMediaStatusID
            End Get
            Set(ByVal val As Byte)
                mMediaStatusID = val
                If Not TrackChanges Then mMediaStatusID_Original = val
            End Set
        End Property

        Public Property MediaStatusMessage() As String
            Get
                Return mMediaStatusMessage
            End Get
            Set(ByVal val As String)
                mMediaStatusMessage = val
                If Not TrackChanges Then mMediaStatusMessage_Original = val
            End Set
        End Property

        ''' <summary>
        ''' This flag has no ScriptIgnore, unlike the nullable-field flags in this class, so
        ''' JavaScriptSerializer includes it in JSON output.
        ''' </summary>
        Public ReadOnly Property IsMediaStatusMessageNull() As Boolean
            Get
                Return mMediaStatusMessage Is Nothing
            End Get
        End Property

        Public Property MediaEncoderID() As Int16?
            Get
                Return mMediaEncoderID
            End Get
            Set(ByVal val As Int16?)
                mMediaEncoderID = val
                If Not TrackChanges Then mMediaEncoderID_Original = val
            End Set
        End Property

        <Web.Script.Serialization.ScriptIgnore()>
        Public ReadOnly Property IsMediaEncoderIDNull() As Boolean
            Get
                Return Not (mMediaEncoderID.HasValue)
            End Get
        End Property

        ''' <summary>
        ''' Reads and writes mFileFormat under a different name, with the same setter rule as the
        ''' other columns. There is no matching Is...Null flag for it.
        ''' </summary>
        Public Property SourceFormat() As String
            Get
                Return mFileFormat
            End Get
            Set(ByVal val As String)
                mFileFormat = val
                If Not TrackChanges Then mFileFormat_Original = val
            End Set
        End Property

        ''' <summary>
        ''' With tracking on, moving FileUpdated from one date to another marks the row changed, and
        ''' so does clearing it to Nothing.
        ''' </summary>
        Public Property FileUpdated() As DateTime?
            Get
                Return mFileUpdated
            End Get
            Set(ByVal val As DateTime?)
                mFileUpdated = val
                If Not TrackChanges Then mFileUpdated_Original = val
            End Set
        End Property

        <Web.Script.Serialization.ScriptIgnore()>
        Public ReadOnly Property IsFileUpdatedNull() As Boolean
            Get
                Return Not (mFileUpdated.HasValue)
            End Get
        End Property

        Public Property FileSize() As Int64?
            Get
                Return mFileSize
            End Get
            Set(ByVal val As Int64?)
                mFileSize = val
                If Not TrackChanges Then mFileSize_Original = val
            End Set
        End Property

        <Web.Script.Serialization.ScriptIgnore()>
        Public ReadOnly Property IsFileSizeNull() As Boolean
            Get
                Return Not (mFileSize.HasValue)
            End Get
        End Property

        ''' <summary>
        ''' Tracked separately from FileSize, so changing only this size still makes HasChangesEX
        ''' return True.
        ''' </summary>
        Public Property FileSizeMP4() As Int64?
            Get
                Return mFileSizeMP4
            End Get
            Set(ByVal val As Int64?)
                mFileSizeMP4 = val
                If Not TrackChanges Then mFileSizeMP4_Original = val
            End Set
        End Property

        <Web.Script.Serialization.ScriptIgnore()>
        Public ReadOnly Property IsFileSizeMP4Null() As Boolean
            Get
                Return Not (mFileSizeMP4.HasValue)
            End Get
        End Property

        ''' <summary>
        ''' Non-nullable, so assigning the same date again with tracking on leaves the row
        ''' unchanged.
        ''' </summary>
        Public Property Started() As DateTime
            Get
                Return mStarted
            End Get
            Set(ByVal val As DateTime)
                mStarted = val
                If Not TrackChanges Then mStarted_Original = val
            End Set
        End Property

        ''' <summary>
        ''' Compared with &lt;&gt; in HasChangesEX; the unit of the number is not fixed by this
        ''' class.
        ''' </summary>
        Public Property Duration() As Int32
            Get
                Return mDuration
            End Get
            Set(ByVal val As Int32)
                mDuration = val
                If Not TrackChanges Then mDuration_Original = val
            End Set
        End Property

        Public Property Published() As DateTime?
            Get
                Return mPublished
            End Get
            Set(ByVal val As DateTime?)
                mPublished = val
                If Not TrackChanges Then mPublished_Original = val
            End Set
        End Property

        <Web.Script.Serialization.ScriptIgnore()>
        Public ReadOnly Property IsPublishedNull() As Boolean
            Get
                Return Not (mPublished.HasValue)
            End Get
        End Property

        ''' <summary>
        ''' Non-nullable Byte with the usual setter rule; it defaults to 0 until assigned.
        ''' </summary>
        Public Property LocalVaultStatusID() As Byte
            Get
                Return mLocalVaultStatusID
            End Get
            Set(ByVal val As Byte)
                mLocalVaultStatusID = val
                If Not TrackChanges Then mLocalVaultStatusID_Original = val
            End Set
        End Property

        ''' <summary>
        ''' Nullable, so IsMediaEncoderPresetIDNull distinguishes no preset from a preset ID of 0.
        ''' </summary>
        Public Property MediaEncoderPresetID() As Int32?
            Get
                Return mMediaEncoderPresetID
            End Get
            Set(ByVal val As Int32?)
                mMediaEncoderPresetID = val
                If Not TrackChanges Then mMediaEncoderPresetID_Original = val
            End Set
        End Property

        <Web.Script.Serialization.ScriptIgnore()>
        Public ReadOnly Property IsMediaEncoderPresetIDNull() As Boolean
            Get
                Return Not (mMediaEncoderPresetID.HasValue)
            End Get
        End Property

        ''' <summary>
        ''' A row whose Created is never set keeps DateTime.MinValue in both the current value and
        ''' the baseline, so this column alone never makes it appear changed.
        ''' </summary>
        Public Property Created() As DateTime
            Get
                Return mCreated
            End Get
            Set(ByVal val As DateTime)
                mCreated = val
                If Not TrackChanges Then mCreated_Original = val
            End Set
        End Property
#End Region
    End Class

End Namespace
