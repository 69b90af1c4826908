' Holds one upgrade type as a Short key and a name, each with an _Original copy. HasChangesEX
' compares the pairs, the name case-insensitively under Option Compare Text, and AcceptChanges
' resets them.
Option Compare Text

Namespace LiteModel

<System.Serializable()> _
Public Class UpgradeTypeRow
    Inherits LiteRow

#Region "Member fields"
    Private mUpgradeTypeID As Short
    Private mUpgradeTypeID_Original As Short
    Private mUpgradeTypeName As String
    Private mUpgradeTypeName_Original As String
#End Region

    ''' <summary>
    ''' Takes the next free UpgradeTypeRow ID from the pool and assigns it through the setter, so
    ''' the value has to fit in a Short.
    ''' </summary>
    Public Overrides Sub SetNewID(oPool As DataPool)
        UpgradeTypeID = oPool.GetNextFreeNewRecordID(Of UpgradeTypeRow)
    End Sub

    Public Overrides ReadOnly Property IDNumber() As Long
        Get
            Return mUpgradeTypeID
        End Get
    End Property
    ''' <summary>
    ''' Key 3 converts implicitly to "3", while IDNumber widens the same value to Long.
    ''' </summary>
    Public Overrides ReadOnly Property IDString() As String
        Get
            Return mUpgradeTypeID
        End Get
    End Property

    Protected Overrides ReadOnly Property HasChangesEX As Boolean
        Get
            If mUpgradeTypeID <> mUpgradeTypeID_Original Then Return True
            If mUpgradeTypeName <> mUpgradeTypeName_Original Then Return True
            Return False

        End Get
    End Property

    Public Overrides Sub AcceptChanges()
        mUpgradeTypeID_Original = mUpgradeTypeID
        mUpgradeTypeName_Original = mUpgradeTypeName
    End Sub

    Public Property UpgradeTypeID() As Short
        Get
            Return mUpgradeTypeID
        End Get
        Set(ByVal value As Short)
            mUpgradeTypeID = value
            If Not TrackChanges Then mUpgradeTypeID_Original = value
        End Set
    End Property

    Public Property UpgradeTypeName() As String
        Get
            Return mUpgradeTypeName
        End Get
        Set(ByVal value As String)
            mUpgradeTypeName = value
            If Not TrackChanges Then mUpgradeTypeName_Original = value
        End Set
    End Property

End Class
End Namespace
