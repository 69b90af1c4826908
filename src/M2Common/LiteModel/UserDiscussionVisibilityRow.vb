' Holds one visibility lookup record (a Byte ID and a name) with a shadow copy of each value.
' Setters update the shadows only while TrackChanges is False, HasChangesEX compares the two
' pairs, and AcceptChanges resets them. SetNewID takes the key from the DataPool, and Option
' Compare Text makes the name comparison ignore case.
Option Compare Text
Imports System

#If Config <= Debug Then    'Debug
Imports System.Diagnostics
#End If

Namespace LiteModel

    <Serializable()>
    Public Class UserDiscussionVisibilityRow
        Inherits LiteRow

        ' Fields
        Private mUserDiscussionVisibilityID As Byte
        Private mUserDiscussionVisibilityID_Original As Byte

        Private mName As String
        Private mName_Original As String

        ' Methods
        Public Sub New()
            MyBase.New()
        End Sub

        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ' The key lands in a Byte property, so only 0 to 255 can be held.
            Me.UserDiscussionVisibilityID = oPool.GetNextFreeNewRecordID(Of UserDiscussionVisibilityRow)()
        End Sub

        ' Automatic Coding
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                ' The Byte key is widened to Long; for example 3 is returned as 3.
                Return mUserDiscussionVisibilityID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString As String
            Get
                Return CStr(mUserDiscussionVisibilityID)
            End Get
        End Property

        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                If mUserDiscussionVisibilityID <> mUserDiscussionVisibilityID_Original Then Return True
                ' Ignores case and treats Nothing like "", so "Public" to "PUBLIC" is not a
                ' change.
                If mName <> mName_Original Then Return True
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Afterwards both pairs match, so HasChangesEX returns False.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mUserDiscussionVisibilityID_Original = mUserDiscussionVisibilityID
            mName_Original = mName
        End Sub

        Public Property UserDiscussionVisibilityID() As Byte
            Get
                Return mUserDiscussionVisibilityID
            End Get

            Set(ByVal Value As Byte)
                mUserDiscussionVisibilityID = Value
                ' With TrackChanges False the shadow follows, so the assignment is not an edit.
                If TrackChanges = False Then
                    mUserDiscussionVisibilityID_Original = Value
                End If
            End Set
        End Property
        Public Property Name() As String
            Get
                Return mName
            End Get

            Set(ByVal Value As String)
                mName = Value
                If TrackChanges = False Then
                    mName_Original = Value
                End If
            End Set
        End Property

    End Class

End Namespace
