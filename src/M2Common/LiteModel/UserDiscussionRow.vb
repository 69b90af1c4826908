' Holds one user discussion message, with an optional parent, optional links to a resolution,
' meeting, public hearing, communication or legal notice, a visibility byte, a vote byte and two
' timestamps. Each value is paired with a shadow copy that setters update only while TrackChanges
' is False. HasChangesEX compares the pairs, using Nullable.Equals for the optional links, and
' AcceptChanges makes the shadows current. SetNewID takes a Long key from the DataPool, and Option
' Compare Text makes the Message comparison ignore case.
Option Compare Text
Imports System

#If Config <= Debug Then    'Debug
Imports System.Diagnostics
#End If

Namespace LiteModel

    ''' <summary>
    ''' Serializable, so each current value and its shadow are serialized together and pending edits
    ''' remain detectable.
    ''' </summary>
    <Serializable()>
    Public Class UserDiscussionRow
        Inherits LiteRow

        ' Fields
        Private mUserDiscussionID As Long
        Private mUserDiscussionID_Original As Long

        Private mParentDiscussionID As Nullable(Of Long)
        ''' <summary>
        ''' Nothing when no parent is set, as IsParentDiscussionIDNull reports; any set value is a
        ''' Long, like the row's own key.
        ''' </summary>
        Private mParentDiscussionID_Original As Nullable(Of Long)

        Private mUserID As Integer
        Private mUserID_Original As Integer

        Private mUserDiscussionVisibility As Byte
        Private mUserDiscussionVisibility_Original As Byte

        Private mMessage As String
        Private mMessage_Original As String

        Private mResolutionID As Nullable(Of Integer)
        ''' <summary>
        ''' Each optional link below is Nothing until set; more than one can hold a value at once,
        ''' because nothing here clears the others.
        ''' </summary>
        Private mResolutionID_Original As Nullable(Of Integer)

        Private mMeetingID As Nullable(Of Integer)
        Private mMeetingID_Original As Nullable(Of Integer)

        Private mPublicHearingID As Nullable(Of Integer)
        Private mPublicHearingID_Original As Nullable(Of Integer)

        Private mCommunicationID As Nullable(Of Integer)
        Private mCommunicationID_Original As Nullable(Of Integer)

        Private mLegalNoticeID As Nullable(Of Integer)
        Private mLegalNoticeID_Original As Nullable(Of Integer)

        Private mVote As Byte
        ''' <summary>
        ''' Shadow for Vote, held as a Byte, so only 0 to 255 can be stored.
        ''' </summary>
        Private mVote_Original As Byte

        Private mCreated As DateTime
        Private mCreated_Original As DateTime

        Private mUpdated As DateTime
        ''' <summary>
        ''' Shadow for Updated. Both timestamps start at DateTime.MinValue on both sides, so a new
        ''' row shows no timestamp change.
        ''' </summary>
        Private mUpdated_Original As DateTime

        ' Methods
        Public Sub New()
            MyBase.New()
        End Sub

        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ' The key is assigned through the setter, so with TrackChanges True the new key
            ' differs from its 0 shadow and is reported as a change.
            Me.UserDiscussionID = oPool.GetNextFreeNewRecordID(Of UserDiscussionRow)()
        End Sub

        ' Automatic Coding
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                Return mUserDiscussionID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString As String
            Get
                ' CStr of the Long key, for example 98765 becomes "98765".
                Return CStr(mUserDiscussionID)
            End Get
        End Property

        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                ' Returns True at the first differing pair; the order of the checks never changes
                ' the result.
                If mUserDiscussionID <> mUserDiscussionID_Original Then Return True
                ' Nullable.Equals is used because <> with a Nothing operand yields Nothing, which
                ' If reads as False. That would hide a change from no parent to parent 12; here
                ' Nothing vs 12 differs and Nothing vs Nothing is equal.
                If Not Nullable.Equals(mParentDiscussionID, mParentDiscussionID_Original) Then Return True
                If mUserID <> mUserID_Original Then Return True
                If mUserDiscussionVisibility <> mUserDiscussionVisibility_Original Then Return True
                ' Text comparison ignores case and treats Nothing as "", so editing "ok" to "OK",
                ' or clearing "" to Nothing, is not reported.
                If mMessage <> mMessage_Original Then Return True
                ' Each optional link is checked the same way, so setting or clearing any one of
                ' them is reported.
                If Not Nullable.Equals(mResolutionID, mResolutionID_Original) Then Return True
                If Not Nullable.Equals(mMeetingID, mMeetingID_Original) Then Return True
                If Not Nullable.Equals(mPublicHearingID, mPublicHearingID_Original) Then Return True
                If Not Nullable.Equals(mCommunicationID, mCommunicationID_Original) Then Return True
                If Not Nullable.Equals(mLegalNoticeID, mLegalNoticeID_Original) Then Return True
                If mVote <> mVote_Original Then Return True
                ' DateTime equality uses ticks only; a value changed only in Kind is not reported.
                If mCreated <> mCreated_Original Then Return True
                If mUpdated <> mUpdated_Original Then Return True
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Copies all thirteen current values into their shadows, after which HasChangesEX returns
        ''' False.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mUserDiscussionID_Original = mUserDiscussionID
            mParentDiscussionID_Original = mParentDiscussionID
            mUserID_Original = mUserID
            mUserDiscussionVisibility_Original = mUserDiscussionVisibility
            mMessage_Original = mMessage
            mResolutionID_Original = mResolutionID
            mMeetingID_Original = mMeetingID
            mPublicHearingID_Original = mPublicHearingID
            mCommunicationID_Original = mCommunicationID
            mLegalNoticeID_Original = mLegalNoticeID
            mVote_Original = mVote
            mCreated_Original = mCreated
            mUpdated_Original = mUpdated
        End Sub

        Public Property UserDiscussionID() As Long
            Get
                Return mUserDiscussionID
            End Get

            Set(ByVal Value As Long)
                mUserDiscussionID = Value
                ' With TrackChanges False the shadow follows, so loading a row leaves it
                ' unchanged.
                If TrackChanges = False Then
                    mUserDiscussionID_Original = Value
                End If
            End Set
        End Property
        Public Property ParentDiscussionID() As Nullable(Of Long)
            Get
                Return mParentDiscussionID
            End Get

            Set(ByVal Value As Nullable(Of Long))
                mParentDiscussionID = Value
                If TrackChanges = False Then
                    mParentDiscussionID_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsParentDiscussionIDNull() As Boolean
            Get
                ' Is Nothing on a Nullable tests for a missing value, so a parent of 0 still gives
                ' False.
                Return mParentDiscussionID Is Nothing
            End Get
        End Property
        Public Property UserID() As Integer
            Get
                Return mUserID
            End Get

            Set(ByVal Value As Integer)
                mUserID = Value
                If TrackChanges = False Then
                    mUserID_Original = Value
                End If
            End Set
        End Property
        Public Property UserDiscussionVisibility() As Byte
            Get
                Return mUserDiscussionVisibility
            End Get

            Set(ByVal Value As Byte)
                mUserDiscussionVisibility = Value
                If TrackChanges = False Then
                    mUserDiscussionVisibility_Original = Value
                End If
            End Set
        End Property
        Public Property Message() As String
            Get
                Return mMessage
            End Get

            Set(ByVal Value As String)
                mMessage = Value
                If TrackChanges = False Then
                    mMessage_Original = Value
                End If
            End Set
        End Property
        Public Property ResolutionID() As Nullable(Of Integer)
            Get
                Return mResolutionID
            End Get

            Set(ByVal Value As Nullable(Of Integer))
                mResolutionID = Value
                If TrackChanges = False Then
                    mResolutionID_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsResolutionIDNull() As Boolean
            Get
                ' False whenever a resolution number is set, including 0.
                Return mResolutionID Is Nothing
            End Get
        End Property
        Public Property MeetingID() As Nullable(Of Integer)
            Get
                Return mMeetingID
            End Get

            Set(ByVal Value As Nullable(Of Integer))
                mMeetingID = Value
                If TrackChanges = False Then
                    mMeetingID_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsMeetingIDNull() As Boolean
            Get
                Return mMeetingID Is Nothing
            End Get
        End Property
        Public Property PublicHearingID() As Nullable(Of Integer)
            Get
                Return mPublicHearingID
            End Get

            Set(ByVal Value As Nullable(Of Integer))
                mPublicHearingID = Value
                If TrackChanges = False Then
                    mPublicHearingID_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsPublicHearingIDNull() As Boolean
            Get
                Return mPublicHearingID Is Nothing
            End Get
        End Property
        Public Property CommunicationID() As Nullable(Of Integer)
            Get
                Return mCommunicationID
            End Get

            Set(ByVal Value As Nullable(Of Integer))
                mCommunicationID = Value
                If TrackChanges = False Then
                    mCommunicationID_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsCommunicationIDNull() As Boolean
            Get
                Return mCommunicationID Is Nothing
            End Get
        End Property
        Public Property LegalNoticeID() As Nullable(Of Integer)
            Get
                Return mLegalNoticeID
            End Get

            Set(ByVal Value As Nullable(Of Integer))
                mLegalNoticeID = Value
                If TrackChanges = False Then
                    mLegalNoticeID_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsLegalNoticeIDNull() As Boolean
            Get
                Return mLegalNoticeID Is Nothing
            End Get
        End Property
        Public Property Vote() As Byte
            Get
                Return mVote
            End Get

            Set(ByVal Value As Byte)
                ' Changing Vote from 0 to 1 with TrackChanges True leaves the shadow at 0, so
                ' HasChangesEX reports it.
                mVote = Value
                If TrackChanges = False Then
                    mVote_Original = Value
                End If
            End Set
        End Property
        Public Property Created() As DateTime
            Get
                Return mCreated
            End Get

            Set(ByVal Value As DateTime)
                mCreated = Value
                If TrackChanges = False Then
                    mCreated_Original = Value
                End If
            End Set
        End Property
        Public Property Updated() As DateTime
            Get
                Return mUpdated
            End Get

            Set(ByVal Value As DateTime)
                mUpdated = Value
                If TrackChanges = False Then
                    mUpdated_Original = Value
                End If
            End Set
        End Property

    End Class

End Namespace
