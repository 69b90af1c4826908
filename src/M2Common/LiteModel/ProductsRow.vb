' Holds one product as a Short key and a name, each with an _Original copy. HasChangesEX compares
' the pairs, and AcceptChanges makes them equal again.
Option Compare Text

Namespace LiteModel
''' <summary>
''' Record keyed off of ProductID
''' </summary>
<System.Serializable()> _
Public Class ProductsRow
    Inherits LiteRow

#Region "Member fields"
    Private mProductID As Short
    Private mProductID_Original As Short
    Private mProductName As String
    Private mProductName_Original As String
#End Region

    ''' <summary>
    ''' Assigns the pool's next free ProductsRow ID through the ProductID setter, so the value has
    ''' to fit in a Short.
    ''' </summary>
    Public Overrides Sub SetNewID(oPool As DataPool)
        ProductID = oPool.GetNextFreeNewRecordID(Of ProductsRow)
    End Sub

    ''' <summary>
    ''' IDNumber widens the Short key to Long and IDString converts it to text, so key 12 yields 12
    ''' and "12".
    ''' </summary>
    Public Overrides ReadOnly Property IDNumber() As Long
        Get
            Return mProductID
        End Get
    End Property
    Public Overrides ReadOnly Property IDString() As String
        Get
            Return mProductID
        End Get
    End Property

    Protected Overrides ReadOnly Property HasChangesEX As Boolean
        Get
            If mProductID <> mProductID_Original Then Return True
            ' String.Equals compares ordinally and tells Nothing from "", so a letter case edit or
            ' a switch between Nothing and "" counts as a change.
            If Not String.Equals(mProductName, mProductName_Original) Then Return True
            Return False

        End Get
    End Property

    Public Overrides Sub AcceptChanges()
        ' After this, both the key and the name compare equal, including a name that is Nothing on
        ' both sides.
        mProductID_Original = mProductID
        mProductName_Original = mProductName
    End Sub

    Public Property ProductID() As Short
        Get
            Return mProductID
        End Get
        Set(ByVal value As Short)
            mProductID = value
            If Not TrackChanges Then mProductID_Original = value
        End Set
    End Property

    Public Property ProductName() As String
        Get
            Return mProductName
        End Get
        Set(ByVal value As String)
            mProductName = value
            If Not TrackChanges Then mProductName_Original = value
        End Set
    End Property

End Class
End Namespace
