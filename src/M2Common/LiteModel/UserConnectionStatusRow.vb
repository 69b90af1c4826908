' Holds one connection-status lookup record (ID, name, sort order, final flag) as current values
' paired with shadow copies. Setters update the shadow as well only while TrackChanges is False.
' HasChangesEX compares the pairs, and AcceptChanges makes the shadows current again. SetNewID
' takes a Byte key from the DataPool, and Option Compare Text makes the name comparison ignore
' case.
Option Compare Text
Imports System

#If Config <= Debug Then    'Debug
Imports System.Diagnostics
#End If

Namespace LiteModel

    ''' <summary>
    ''' Serializable, so the _Original shadows are part of the serialized form and any pending edits
    ''' survive a round trip.
    ''' </summary>
    <Serializable()>
    Public Class UserConnectionStatusRow
        Inherits LiteRow

        ' Fields
        Private mUserConnectionStatusID As Byte
        ''' <summary>
        ''' Shadow copy of the Byte key; IDNumber widens the key to Long for callers.
        ''' </summary>
        Private mUserConnectionStatusID_Original As Byte

        Private mUserConnectionStatusName As String
        Private mUserConnectionStatusName_Original As String

        Private mSort As Byte
        Private mSort_Original As Byte

        Private mFinal As Boolean
        Private mFinal_Original As Boolean

        ' Methods
        Public Sub New()
            MyBase.New()
        End Sub

        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ' The pool's value is stored in a Byte property, so only 0 to 255 can be held as a key
            ' for this row type.
            Me.UserConnectionStatusID = oPool.GetNextFreeNewRecordID(Of UserConnectionStatusRow)()
        End Sub

        ' Automatic Coding
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                Return mUserConnectionStatusID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString As String
            Get
                ' CStr of the Byte key, for example 7 becomes "7".
                Return CStr(mUserConnectionStatusID)
            End Get
        End Property

        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                If mUserConnectionStatusID <> mUserConnectionStatusID_Original Then Return True
                ' Text comparison ignores case and treats Nothing like "", so renaming "Open" to
                ' "OPEN" is not reported as a change.
                If mUserConnectionStatusName <> mUserConnectionStatusName_Original Then Return True
                If mSort <> mSort_Original Then Return True
                ' Both flag values are compared in full, so switching Final from False to True, or
                ' back, is reported.
                If mFinal <> mFinal_Original Then Return True
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Copies each current value into its shadow so HasChangesEX returns False afterwards.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mUserConnectionStatusID_Original = mUserConnectionStatusID
            mUserConnectionStatusName_Original = mUserConnectionStatusName
            mSort_Original = mSort
            mFinal_Original = mFinal
        End Sub

        Public Property UserConnectionStatusID() As Byte
            Get
                Return mUserConnectionStatusID
            End Get

            Set(ByVal Value As Byte)
                mUserConnectionStatusID = Value
                ' With TrackChanges False the shadow follows the new value, so loading a key does
                ' not mark the row as changed.
                If TrackChanges = False Then
                    mUserConnectionStatusID_Original = Value
                End If
            End Set
        End Property
        Public Property UserConnectionStatusName() As String
            Get
                Return mUserConnectionStatusName
            End Get

            Set(ByVal Value As String)
                mUserConnectionStatusName = Value
                If TrackChanges = False Then
                    mUserConnectionStatusName_Original = Value
                End If
            End Set
        End Property
        Public Property Sort() As Byte
            Get
                Return mSort
            End Get

            Set(ByVal Value As Byte)
                mSort = Value
                If TrackChanges = False Then
                    mSort_Original = Value
                End If
            End Set
        End Property
        Public Property Final() As Boolean
            Get
                Return mFinal
            End Get

            Set(ByVal Value As Boolean)
                mFinal = Value
                If TrackChanges = False Then
                    mFinal_Original = Value
                End If
            End Set
        End Property

    End Class

End Namespace
