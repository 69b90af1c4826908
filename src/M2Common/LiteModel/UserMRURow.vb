' Holds one recently-used entry for a user: a type string, a Long number, a date, a title and
' optional extra text, each paired with a shadow copy. Setters update the shadows only while
' TrackChanges is False, HasChangesEX compares the pairs, and AcceptChanges copies the current
' values over the shadows. The row reports no key of its own, so SetNewID does nothing. Option
' Compare Text makes the string comparisons ignore case.
Option Compare Text
Imports System

#If Config <= Debug Then    'Debug
Imports System.Diagnostics
#End If

Namespace LiteModel

    <Serializable()>
    Public Class UserMRURow
        Inherits LiteRow

        ' Fields
        Private mUserID As Integer
        Private mUserID_Original As Integer

        Private mMRUType As String
        Private mMRUType_Original As String

        Private mID As Long
        ''' <summary>
        ''' Shadow for the number exposed as _ID. This value has no link to IDNumber, which stays 0.
        ''' </summary>
        Private mID_Original As Long

        Private mMRUDate As DateTime
        Private mMRUDate_Original As DateTime

        Private mTitle As String
        Private mTitle_Original As String

        Private mExtra As String
        Private mExtra_Original As String

        ' Methods
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' No key is drawn from the pool; mID is set only through _ID.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
        End Sub

        ' Automatic Coding
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                ' Always 0, even when _ID holds a number, so IDNumber cannot tell entries apart.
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
                If mUserID <> mUserID_Original Then Return True
                ' Text comparison ignores case, so changing MRUType from "doc" to "DOC" is not
                ' reported.
                If mMRUType <> mMRUType_Original Then Return True
                If mID <> mID_Original Then Return True
                ' DateTime equality uses ticks only, so a date differing only in Kind is not
                ' reported.
                If mMRUDate <> mMRUDate_Original Then Return True
                If mTitle <> mTitle_Original Then Return True
                If mExtra <> mExtra_Original Then Return True
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Copies all six current values into their shadows, after which HasChangesEX returns
        ''' False.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mUserID_Original = mUserID
            mMRUType_Original = mMRUType
            mID_Original = mID
            mMRUDate_Original = mMRUDate
            mTitle_Original = mTitle
            mExtra_Original = mExtra
        End Sub

        Public Property UserID() As Integer
            Get
                Return mUserID
            End Get

            Set(ByVal Value As Integer)
                mUserID = Value
                ' With TrackChanges False the shadow follows, so loading an entry does not mark it
                ' as changed.
                If TrackChanges = False Then
                    mUserID_Original = Value
                End If
            End Set
        End Property
        Public Property MRUType() As String
            Get
                Return mMRUType
            End Get

            Set(ByVal Value As String)
                mMRUType = Value
                If TrackChanges = False Then
                    mMRUType_Original = Value
                End If
            End Set
        End Property
        ''' <summary>
        ''' Exposes mID under this name; setting it does not affect IDNumber or IDString.
        ''' </summary>
        Public Property _ID() As Long
            Get
                Return mID
            End Get

            Set(ByVal Value As Long)
                mID = Value
                If TrackChanges = False Then
                    mID_Original = Value
                End If
            End Set
        End Property
        Public Property MRUDate() As DateTime
            Get
                Return mMRUDate
            End Get

            Set(ByVal Value As DateTime)
                mMRUDate = Value
                If TrackChanges = False Then
                    mMRUDate_Original = Value
                End If
            End Set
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
        Public Property Extra() As String
            Get
                Return mExtra
            End Get

            Set(ByVal Value As String)
                mExtra = Value
                If TrackChanges = False Then
                    mExtra_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsExtraNull() As Boolean
            Get
                ' True only for Nothing. An empty Extra gives False, although HasChangesEX treats
                ' "" and Nothing as equal.
                Return (mExtra Is Nothing)
            End Get
        End Property

    End Class

End Namespace
