' Holds one service setting as a name and a string value, each with an _Original copy.
' HasChangesEX compares the pairs case-insensitively under Option Compare Text, and AcceptChanges
' resets them.
Option Compare Text

Namespace LiteModel

''' <summary>
''' Configuration information from internal database, stored as strings
''' </summary>
<System.Serializable()> _
Public Class ServiceSettingRow
    Inherits LiteRow
#Region "Member fields"
    Private mSettingName As String
    Private mSettingName_Original As String
    Private mSettingValue As String
    Private mSettingValue_Original As String
#End Region


    ''' <summary>
    ''' Empty, so the pool assigns no key. Identity rests on IDString, which is the setting name,
    ''' with IDNumber fixed at 0.
    ''' </summary>
    Public Overrides Sub SetNewID(oPool As DataPool)

    End Sub

    Public Overrides ReadOnly Property IDNumber() As Long
        Get
            Return 0
        End Get
    End Property
    Public Overrides ReadOnly Property IDString() As String
        Get
            Return mSettingName
        End Get
    End Property

    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
        Get
            If mSettingName <> mSettingName_Original Then Return True
            If mSettingValue <> mSettingValue_Original Then Return True
            Return False
        End Get
    End Property

    Public Overrides Sub AcceptChanges()
        mSettingName_Original = mSettingName
        mSettingValue_Original = mSettingValue
    End Sub

    Public Property SettingName() As String
        Get
            Return mSettingName
        End Get
        Set(ByVal Value As String)
            mSettingName = Value
            If Not TrackChanges Then mSettingName_Original = Value
        End Set
    End Property

    ''' <summary>
    ''' Values are kept as strings. Under tracking, setting "30" over "30", or "" over Nothing,
    ''' reports no change.
    ''' </summary>
    Public Property SettingValue() As String
        Get
            Return mSettingValue
        End Get
        Set(ByVal Value As String)
            mSettingValue = Value
            If Not TrackChanges Then mSettingValue_Original = Value
        End Set
    End Property

End Class
End Namespace
