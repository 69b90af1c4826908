' Holds one link between a distribution list and a recipient as a tracked row with just two
' integer columns, each kept as a current and an original value. Setters update the original too
' while TrackChanges is off, HasChangesEX compares the two pairs, and AcceptChanges copies current
' over original.
Namespace LiteModel

    <Serializable()> Public Class DistributionListRecipientRow
        Inherits LiteRow
        Private mDistributionListID As Integer
        Private mDistributionListID_Original As Integer
        Private mRecipientID As Integer
        Private mRecipientID_Original As Integer

        Public Sub New()
        End Sub
        ''' <summary>
        ''' Left empty because the row has no ID column of its own. Both IDs must be set by the
        ''' caller, and a new row keeps 0 in each until then.
        ''' </summary>
        Public Overrides Sub SetNewID(oPool As DataPool)
        End Sub
        ''' <summary>
        ''' Returns 0, and IDString returns an empty string for every instance, so these values
        ''' cannot tell two recipient rows apart.
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                Return 0
            End Get
        End Property
        Public Overrides ReadOnly Property IDString() As String
            Get
                Return ""
            End Get
        End Property

        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If mDistributionListID <> mDistributionListID_Original Then Return True
                If mRecipientID <> mRecipientID_Original Then Return True
                Return False
            End Get
        End Property
        Public Overrides Sub AcceptChanges()
            mDistributionListID_Original = mDistributionListID
            mRecipientID_Original = mRecipientID
        End Sub
        Public Property DistributionListID() As Integer
            Get
                Return mDistributionListID
            End Get
            Set(ByVal value As Integer)
                mDistributionListID = value
                If Not TrackChanges Then mDistributionListID_Original = value
            End Set
        End Property
        Public Property RecipientID() As Integer
            Get
                Return mRecipientID
            End Get
            Set(ByVal value As Integer)
                mRecipientID = value
                If Not TrackChanges Then mRecipientID_Original = value
            End Set
        End Property
    End Class
End Namespace
