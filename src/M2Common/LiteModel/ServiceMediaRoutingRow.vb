' Holds one routing entry: an integer key, a byte priority, subnet and mask strings, and an
' integer MediaServerID. Each value is paired with an _Original copy. Setters write both while
' TrackChanges is off, HasChangesEX reports any pair that differs, and AcceptChanges makes the
' copies match again. The key comes from the DataPool through SetNewID.
Option Compare Text

Namespace LiteModel
<System.Serializable()> _
Public Class ServiceMediaRoutingRow
    Inherits LiteRow

#Region "Member fields"
    Private mMediaRoutingID As Integer
    Private mMediaRoutingID_Original As Integer
    ''' <summary>
    ''' As a Byte, PrioritySort ranges only from 0 through 255.
    ''' </summary>
    Private mPrioritySort As Byte
    Private mPrioritySort_Original As Byte
    Private mSubnet As String
    Private mSubnet_Original As String
    Private mMask As String
    Private mMask_Original As String
    Private mMediaServerID As Integer
    Private mMediaServerID_Original As Integer
#End Region

    ''' <summary>
    ''' Assigns through the MediaRoutingID setter, so under tracking the new key shows as a change
    ''' until AcceptChanges.
    ''' </summary>
    Public Overrides Sub SetNewID(oPool As DataPool)
        MediaRoutingID = oPool.GetNextFreeNewRecordID(Of ServiceMediaRoutingRow)
    End Sub

    Public Overrides ReadOnly Property IDNumber() As Long
        Get
            Return mMediaRoutingID
        End Get
    End Property
    ''' <summary>
    ''' Key 15 converts implicitly to "15".
    ''' </summary>
    Public Overrides ReadOnly Property IDString() As String
        Get
            Return mMediaRoutingID
        End Get
    End Property

    Protected Overrides ReadOnly Property HasChangesEX As Boolean
        Get
            If mMediaRoutingID <> mMediaRoutingID_Original Then Return True
            If mPrioritySort <> mPrioritySort_Original Then Return True
            ' Subnet and Mask compare as text under Option Compare Text, so an edit that only
            ' changes letter case, or a move between Nothing and "", does not count.
            If mSubnet <> mSubnet_Original Then Return True
            If mMask <> mMask_Original Then Return True
            If mMediaServerID <> mMediaServerID_Original Then Return True
            Return False

        End Get
    End Property

    Public Overrides Sub AcceptChanges()
        mMediaRoutingID_Original = mMediaRoutingID
        mPrioritySort_Original = mPrioritySort
        mSubnet_Original = mSubnet
        mMask_Original = mMask
        mMediaServerID_Original = mMediaServerID
    End Sub

    Public Property MediaRoutingID() As Integer
        Get
            Return mMediaRoutingID
        End Get
        Set(ByVal Value As Integer)
            mMediaRoutingID = Value
            If Not TrackChanges Then mMediaRoutingID_Original = Value
        End Set
    End Property

    Public Property PrioritySort() As Byte
        Get
            Return mPrioritySort
        End Get
        Set(ByVal Value As Byte)
            mPrioritySort = Value
            If Not TrackChanges Then mPrioritySort_Original = Value
        End Set
    End Property

    Public Property Subnet() As String
        Get
            Return mSubnet
        End Get
        Set(ByVal Value As String)
            mSubnet = Value
            If Not TrackChanges Then mSubnet_Original = Value
        End Set
    End Property

    Public Property Mask() As String
        Get
            Return mMask
        End Get
        Set(ByVal Value As String)
            mMask = Value
            If Not TrackChanges Then mMask_Original = Value
        End Set
    End Property

    Public Property MediaServerID() As Integer
        Get
            Return mMediaServerID
        End Get
        Set(ByVal Value As Integer)
            mMediaServerID = Value
            If Not TrackChanges Then mMediaServerID_Original = Value
        End Set
    End Property

End Class
End Namespace
