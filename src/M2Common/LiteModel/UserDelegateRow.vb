' Holds a pairing of two user numbers as current values plus shadow copies. Setters update the
' shadows as well while TrackChanges is False, HasChangesEX compares the two pairs, and
' AcceptChanges resets them. The row has no key of its own, so SetNewID does nothing and the ID
' properties return fixed values.
Imports System

#If Config <= Debug Then    'Debug
Imports System.Diagnostics
#End If

Namespace LiteModel

    <Serializable()>
    Public Class UserDelegateRow
        Inherits LiteRow

        ' Fields
        Private mUserID As Integer
        Private mUserID_Original As Integer

        Private mDelegateUserID As Integer
        Private mDelegateUserID_Original As Integer

        ' Methods
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' No key is drawn from the pool; the row holds no ID field, only the two user numbers.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
        End Sub

        ' Automatic Coding
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                ' Every instance returns 0, so IDNumber cannot tell two of these rows apart.
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property IDString As String
            Get
                ' Likewise a fixed empty string for every instance.
                Return ""
            End Get
        End Property

        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                ' Plain integer comparisons; a new row has 0 on both sides of each pair, so it
                ' starts out unchanged.
                If mUserID <> mUserID_Original Then Return True
                If mDelegateUserID <> mDelegateUserID_Original Then Return True
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Afterwards the current values match their shadows, so HasChangesEX returns False.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mUserID_Original = mUserID
            mDelegateUserID_Original = mDelegateUserID
        End Sub

        Public Property UserID() As Integer
            Get
                Return mUserID
            End Get

            Set(ByVal Value As Integer)
                mUserID = Value
                ' With TrackChanges False the assignment moves the shadow too, so it does not
                ' count as an edit.
                If TrackChanges = False Then
                    mUserID_Original = Value
                End If
            End Set
        End Property
        Public Property DelegateUserID() As Integer
            Get
                Return mDelegateUserID
            End Get

            Set(ByVal Value As Integer)
                mDelegateUserID = Value
                If TrackChanges = False Then
                    mDelegateUserID_Original = Value
                End If
            End Set
        End Property

    End Class

End Namespace
