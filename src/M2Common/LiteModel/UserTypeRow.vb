' Holds one user-type lookup record (a Byte ID and a name) with a shadow copy of each value.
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
    Public Class UserTypeRow
        Inherits LiteRow

        ' Fields
        Private mUserTypeID As Byte
        Private mUserTypeID_Original As Byte

        Private mUserTypeName As String
        Private mUserTypeName_Original As String

        ' Methods
        Public Sub New()
            MyBase.New()
        End Sub

        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ' The key is stored in a Byte property, so only 0 to 255 can be held. With
            ' TrackChanges True the new key counts as a change.
            Me.UserTypeID = oPool.GetNextFreeNewRecordID(Of UserTypeRow)()
        End Sub

        ' Automatic Coding
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                Return mUserTypeID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString As String
            Get
                ' CStr of the Byte key, for example 2 becomes "2".
                Return CStr(mUserTypeID)
            End Get
        End Property

        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                If mUserTypeID <> mUserTypeID_Original Then Return True
                ' Ignores case and treats Nothing like "", so "Admin" to "ADMIN" is not reported.
                If mUserTypeName <> mUserTypeName_Original Then Return True
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Afterwards both pairs match, so HasChangesEX returns False.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mUserTypeID_Original = mUserTypeID
            mUserTypeName_Original = mUserTypeName
        End Sub

        Public Property UserTypeID() As Byte
            Get
                Return mUserTypeID
            End Get

            Set(ByVal Value As Byte)
                mUserTypeID = Value
                If TrackChanges = False Then
                    mUserTypeID_Original = Value
                End If
            End Set
        End Property
        Public Property UserTypeName() As String
            Get
                Return mUserTypeName
            End Get

            Set(ByVal Value As String)
                mUserTypeName = Value
                If TrackChanges = False Then
                    mUserTypeName_Original = Value
                End If
            End Set
        End Property

    End Class

End Namespace
