' Holds one error translation record: an integer key, six strings and an optional integer level,
' each with an _Original copy. Setters also update that copy while TrackChanges is off.
' HasChangesEX compares the pairs, and AcceptChanges folds current values into the copies. New
' rows take their key from the DataPool through SetNewID, which writes through the
' ErrorTranslationID setter so the same tracking rule covers the key.
Option Compare Text

Namespace LiteModel

<System.Serializable()> _
Public Class ErrorTranslationRow
    Inherits LiteRow


#Region "Member fields"
    Private mErrorTranslationID As Integer
    Private mErrorTranslationID_Original As Integer
    Private mLocationHandled As String
    Private mLocationHandled_Original As String
    Private mLocationThrown As String
    Private mLocationThrown_Original As String
    Private mTitle As String
    Private mTitle_Original As String
    Private mFindText As String
    Private mFindText_Original As String
    Private mFriendlyText As String
    Private mFriendlyText_Original As String
    Private mFriendlyTitle As String
    Private mFriendlyTitle_Original As String
    ''' <summary>
    ''' Having no value and holding 0 are distinct states here, and HasChangesEX tells them apart.
    ''' </summary>
    Private mErrorLevel As Nullable(Of Integer)
    Private mErrorLevel_Original As Nullable(Of Integer)

#End Region

    ''' <summary>
    ''' Takes the next free ErrorTranslationRow ID from the pool and assigns it through the
    ''' property. With tracking on, the new key itself counts as a change until AcceptChanges.
    ''' </summary>
    Public Overrides Sub SetNewID(oPool As DataPool)
        ErrorTranslationID = oPool.GetNextFreeNewRecordID(Of ErrorTranslationRow)
    End Sub

    Public Overrides ReadOnly Property IDNumber() As Long
        Get
            Return mErrorTranslationID
        End Get
    End Property
    ''' <summary>
    ''' The Integer key is converted to text implicitly, so key 42 gives "42".
    ''' </summary>
    Public Overrides ReadOnly Property IDString() As String
        Get
            Return mErrorTranslationID
        End Get
    End Property

    ''' <summary>
    ''' String tests here run under Option Compare Text, so changing FindText from "timeout" to
    ''' "Timeout" is not a change. Going from Nothing to "" is not one either.
    ''' </summary>
    Protected Overrides ReadOnly Property HasChangesEX As Boolean
        Get
            If mErrorTranslationID <> mErrorTranslationID_Original Then Return True
            If mLocationHandled <> mLocationHandled_Original Then Return True
            If mLocationThrown <> mLocationThrown_Original Then Return True
            If mTitle <> mTitle_Original Then Return True
            If mFindText <> mFindText_Original Then Return True
            If mFriendlyText <> mFriendlyText_Original Then Return True
            If mFriendlyTitle <> mFriendlyTitle_Original Then Return True
            ' Nullable.Equals reports equal when both sides have no value or both hold the same
            ' number, so going from no value to 0 returns True here.
            If Not Nullable.Equals(mErrorLevel, mErrorLevel_Original) Then Return True
            Return False

        End Get
    End Property

    Public Overrides Sub AcceptChanges()
        mErrorTranslationID_Original = mErrorTranslationID
        mLocationHandled_Original = mLocationHandled
        mLocationThrown_Original = mLocationThrown
        mTitle_Original = mTitle
        mFindText_Original = mFindText
        mFriendlyText_Original = mFriendlyText
        mFriendlyTitle_Original = mFriendlyTitle
        mErrorLevel_Original = mErrorLevel
    End Sub

    Public Property ErrorTranslationID() As Integer
        Get
            Return mErrorTranslationID
        End Get
        Set(value As Integer)
            mErrorTranslationID = value
            If Not TrackChanges Then mErrorTranslationID_Original = value
        End Set
    End Property

    Public Property LocationHandled() As String
        Get
            Return mLocationHandled
        End Get
        Set(value As String)
            mLocationHandled = value
            If Not TrackChanges Then mLocationHandled_Original = value
        End Set
    End Property

    Public Property LocationThrown() As String
        Get
            Return mLocationThrown
        End Get
        Set(value As String)
            mLocationThrown = value
            If Not TrackChanges Then mLocationThrown_Original = value
        End Set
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

    Public Property FindText() As String
        Get
            Return mFindText
        End Get
        Set(value As String)
            mFindText = value
            If Not TrackChanges Then mFindText_Original = value
        End Set
    End Property

    Public Property FriendlyText() As String
        Get
            Return mFriendlyText
        End Get
        Set(value As String)
            mFriendlyText = value
            If Not TrackChanges Then mFriendlyText_Original = value
        End Set
    End Property

    Public Property FriendlyTitle() As String
        Get
            Return mFriendlyTitle
        End Get
        Set(value As String)
            mFriendlyTitle = value
            If Not TrackChanges Then mFriendlyTitle_Original = value
        End Set
    End Property

    Public Property ErrorLevel() As Nullable(Of Integer)
        Get
            Return mErrorLevel
        End Get
        Set(value As Nullable(Of Integer))
            mErrorLevel = value
            If Not TrackChanges Then mErrorLevel_Original = value
        End Set
    End Property
End Class
End Namespace
