' Holds one named agency setting as a name and a string value, each with an _Original copy used
' for change detection. Option Compare Text makes the string tests in HasChangesEX ignore letter
' case, so renaming "Timeout" to "TIMEOUT" with tracking on is not reported as a change.
Option Compare Text

Namespace LiteModel
<System.Serializable()> _
Public Class AgencySettingRow
    Inherits LiteRow

#Region "Member fields"
    Private mSettingName As String
    Private mSettingName_Original As String
    Private mSettingValue As String
    Private mSettingValue_Original As String
#End Region


    Public Overrides Sub SetNewID(oPool As DataPool)

    End Sub

    Public Overrides ReadOnly Property IDNumber() As Long
        Get
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' The setting name serves as the string identity, while IDNumber is fixed at 0 and SetNewID
    ''' assigns nothing.
    ''' </summary>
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

    Public Property SettingValue() As String
        Get
            Return mSettingValue
        End Get
        Set(ByVal Value As String)
            mSettingValue = Value
            If Not TrackChanges Then mSettingValue_Original = Value
        End Set
    End Property

#Region "Null type information"
    ''' <summary>
    ''' Only Nothing counts as null here, yet HasChangesEX treats Nothing and "" as equal. So moving
    ''' SettingValue from Nothing to "" flips this property without reporting a change.
    ''' </summary>
    Public ReadOnly Property IsSettingValueNull() As Boolean
        Get
            Return (mSettingValue Is Nothing)
        End Get
    End Property
#End Region

End Class
End Namespace
