' Holds one user-to-department link: role flags, an optional clerk number, clerk permissions, an
' optional roll-call sort and a title. Each value has a shadow copy, which the setters update only
' while TrackChanges is False. HasChangesEX compares every pair and AcceptChanges copies the
' current values over the shadows. The row has no key of its own, so SetNewID does nothing and the
' ID properties are fixed. Option Compare Text makes the Title comparison ignore case.
Option Compare Text
Imports System

#If Config <= Debug Then    'Debug
Imports System.Diagnostics
#End If

Namespace LiteModel

    ''' <summary>
    ''' Serializable, so the role flags and their shadows travel together and pending edits stay
    ''' detectable after a round trip.
    ''' </summary>
    <Serializable()>
    Public Class UserDepartmentRow
        Inherits LiteRow

        ' Fields
        Private mUserID As Integer
        Private mUserID_Original As Integer

        Private mDepartmentID As Integer
        Private mDepartmentID_Original As Integer

        Private mPrime As Boolean
        ''' <summary>
        ''' Shadow for Prime. Each Boolean starts False on both sides, so a new row has no flag
        ''' changes.
        ''' </summary>
        Private mPrime_Original As Boolean

        Private mInitiator As Boolean
        Private mInitiator_Original As Boolean

        Private mPreparer As Boolean
        Private mPreparer_Original As Boolean

        Private mApprover As Boolean
        Private mApprover_Original As Boolean

        Private mManager As Boolean
        Private mManager_Original As Boolean

        Private mVoter As Boolean
        Private mVoter_Original As Boolean

        Private mClerk As Nullable(Of Integer)
        ''' <summary>
        ''' Nothing means no clerk value is set, as reported by IsClerkNull.
        ''' </summary>
        Private mClerk_Original As Nullable(Of Integer)

        Private mClerkPermissions As Byte
        ''' <summary>
        ''' Shadow for ClerkPermissions; the value is kept as a Byte, so only 0 to 255 can be held.
        ''' </summary>
        Private mClerkPermissions_Original As Byte

        Private mRollCallSort As Nullable(Of Short)
        ''' <summary>
        ''' Nothing means no roll-call sort is set; any set value lies in the Short range.
        ''' </summary>
        Private mRollCallSort_Original As Nullable(Of Short)

        Private mTitle As String
        Private mTitle_Original As String

        ' Methods
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' No key is drawn from the pool, because the row has no ID field of its own.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
        End Sub

        ' Automatic Coding
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                ' Always 0, so IDNumber cannot tell two links apart.
                Return 0
            End Get
        End Property

        ''' <summary>
        ''' Always an empty string, for the same reason.
        ''' </summary>
        Public Overrides ReadOnly Property IDString As String
            Get
                Return ""
            End Get
        End Property

        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                ' Returns True at the first pair that differs; the order only affects how soon it
                ' returns.
                If mUserID <> mUserID_Original Then Return True
                If mDepartmentID <> mDepartmentID_Original Then Return True
                If mPrime <> mPrime_Original Then Return True
                If mInitiator <> mInitiator_Original Then Return True
                If mPreparer <> mPreparer_Original Then Return True
                If mApprover <> mApprover_Original Then Return True
                If mManager <> mManager_Original Then Return True
                If mVoter <> mVoter_Original Then Return True
                ' Nullable.Equals is needed because <> with a Nothing operand yields Nothing,
                ' which If reads as False. That would hide a change from no clerk to clerk 5; here
                ' it is reported.
                If Not Nullable.Equals(mClerk, mClerk_Original) Then Return True
                If mClerkPermissions <> mClerkPermissions_Original Then Return True
                ' Same handling for the Short sort: clearing it from 3 to Nothing is reported as a
                ' change.
                If Not Nullable.Equals(mRollCallSort, mRollCallSort_Original) Then Return True
                ' Text comparison ignores case and treats Nothing like "", so "chair" to "Chair"
                ' is not reported.
                If mTitle <> mTitle_Original Then Return True
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Resets every shadow, including the nullable ones, so HasChangesEX returns False until
        ''' the next tracked edit.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mUserID_Original = mUserID
            mDepartmentID_Original = mDepartmentID
            mPrime_Original = mPrime
            mInitiator_Original = mInitiator
            mPreparer_Original = mPreparer
            mApprover_Original = mApprover
            mManager_Original = mManager
            mVoter_Original = mVoter
            mClerk_Original = mClerk
            mClerkPermissions_Original = mClerkPermissions
            mRollCallSort_Original = mRollCallSort
            mTitle_Original = mTitle
        End Sub

        Public Property UserID() As Integer
            Get
                Return mUserID
            End Get

            Set(ByVal Value As Integer)
                mUserID = Value
                ' With TrackChanges False the shadow follows, so the assignment does not count as
                ' an edit.
                If TrackChanges = False Then
                    mUserID_Original = Value
                End If
            End Set
        End Property
        Public Property DepartmentID() As Integer
            Get
                Return mDepartmentID
            End Get

            Set(ByVal Value As Integer)
                mDepartmentID = Value
                If TrackChanges = False Then
                    mDepartmentID_Original = Value
                End If
            End Set
        End Property
        Public Property Prime() As Boolean
            Get
                Return mPrime
            End Get

            Set(ByVal Value As Boolean)
                mPrime = Value
                If TrackChanges = False Then
                    mPrime_Original = Value
                End If
            End Set
        End Property
        Public Property Initiator() As Boolean
            Get
                Return mInitiator
            End Get

            Set(ByVal Value As Boolean)
                mInitiator = Value
                If TrackChanges = False Then
                    mInitiator_Original = Value
                End If
            End Set
        End Property
        Public Property Preparer() As Boolean
            Get
                Return mPreparer
            End Get

            Set(ByVal Value As Boolean)
                mPreparer = Value
                If TrackChanges = False Then
                    mPreparer_Original = Value
                End If
            End Set
        End Property
        Public Property Approver() As Boolean
            Get
                Return mApprover
            End Get

            Set(ByVal Value As Boolean)
                mApprover = Value
                If TrackChanges = False Then
                    mApprover_Original = Value
                End If
            End Set
        End Property
        Public Property Manager() As Boolean
            Get
                Return mManager
            End Get

            Set(ByVal Value As Boolean)
                mManager = Value
                If TrackChanges = False Then
                    mManager_Original = Value
                End If
            End Set
        End Property
        Public Property Voter() As Boolean
            Get
                Return mVoter
            End Get

            Set(ByVal Value As Boolean)
                mVoter = Value
                If TrackChanges = False Then
                    mVoter_Original = Value
                End If
            End Set
        End Property
        Public Property Clerk() As Nullable(Of Integer)
            Get
                Return mClerk
            End Get

            Set(ByVal Value As Nullable(Of Integer))
                mClerk = Value
                ' Assigning Nothing with TrackChanges False clears the shadow as well, so nothing
                ' is reported afterwards.
                If TrackChanges = False Then
                    mClerk_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsClerkNull() As Boolean
            Get
                ' Is Nothing on a Nullable tests for a missing value, so a clerk value of 0 gives
                ' False.
                Return mClerk Is Nothing
            End Get
        End Property
        Public Property ClerkPermissions() As Byte
            Get
                Return mClerkPermissions
            End Get

            Set(ByVal Value As Byte)
                mClerkPermissions = Value
                If TrackChanges = False Then
                    mClerkPermissions_Original = Value
                End If
            End Set
        End Property
        Public Property RollCallSort() As Nullable(Of Short)
            Get
                Return mRollCallSort
            End Get

            Set(ByVal Value As Nullable(Of Short))
                mRollCallSort = Value
                If TrackChanges = False Then
                    mRollCallSort_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsRollCallSortNull() As Boolean
            Get
                ' False for any set value, including 0.
                Return mRollCallSort Is Nothing
            End Get
        End Property
        Public Property Title() As String
            Get
                Return mTitle
            End Get

            Set(ByVal Value As String)
                mTitle = Value
                If TrackChanges = False Then
                    mTitle_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsTitleNull() As Boolean
            Get
                ' True only for Nothing. An empty Title gives False, even though HasChangesEX
                ' treats "" and Nothing alike.
                Return (mTitle Is Nothing)
            End Get
        End Property

    End Class

End Namespace
