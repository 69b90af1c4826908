' Holds one named setting for a user: a user number, a setting name and an optional value, each
' with a shadow copy. Setters update the shadows only while TrackChanges is False, HasChangesEX
' compares the pairs, and AcceptChanges resets them. HasChangesEX compares the strings with
' String.Equals rather than the Text-mode <> operator. The row has no key of its own, so SetNewID
' does nothing.
Option Compare Text
Imports System

#If Config <= Debug Then    'Debug
Imports System.Diagnostics
#End If

Namespace LiteModel

    <Serializable()>
    Public Class UserSettingRow
        Inherits LiteRow

        ' Fields
        Private mUserID As Integer
        Private mUserID_Original As Integer

        Private mSettingName As String
        Private mSettingName_Original As String

        Private mSettingValue As String
        Private mSettingValue_Original As String

        ' Methods
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' No key is drawn from the pool; the row has no ID field of its own.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
        End Sub

        ' Automatic Coding
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                ' Always 0, so IDNumber cannot tell two settings apart.
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property IDString As String
            Get
                Return ""
            End Get
        End Property

        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                ' Returns True at the first pair that differs.
                If mUserID <> mUserID_Original Then Return True
                ' Ordinal compare, so renaming a setting only in case counts as a change.
                If Not String.Equals(mSettingName, mSettingName_Original, StringComparison.Ordinal) Then Return True
                ' Nothing and "" differ here, matching IsSettingValueNull.
                If Not String.Equals(mSettingValue, mSettingValue_Original, StringComparison.Ordinal) Then Return True
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Afterwards all three pairs match, so HasChangesEX returns False.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mUserID_Original = mUserID
            mSettingName_Original = mSettingName
            mSettingValue_Original = mSettingValue
        End Sub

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
        Public Property SettingName() As String
            Get
                Return mSettingName
            End Get

            Set(ByVal Value As String)
                mSettingName = Value
                ' With TrackChanges False the shadow follows, so assigning a name while loading is
                ' not an edit.
                If TrackChanges = False Then
                    mSettingName_Original = Value
                End If
            End Set
        End Property
        Public Property SettingValue() As String
            Get
                Return mSettingValue
            End Get

            Set(ByVal Value As String)
                mSettingValue = Value
                If TrackChanges = False Then
                    mSettingValue_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsSettingValueNull() As Boolean
            Get
                ' True only for Nothing; an empty string counts as a stored value.
                Return (mSettingValue Is Nothing)
            End Get
        End Property

    End Class

End Namespace
