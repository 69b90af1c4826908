' Holds one recipient type as a Byte id and a name, each with an _Original copy that the setters
' also fill while TrackChanges is False. HasChangesEX reports whether either value differs from
' its copy, AcceptChanges makes the copies current, and SetNewID takes the id from a DataPool
' through the property. Under Option Compare Text, renaming "email" to "Email" is not reported as
' a change.
Option Compare Text

Namespace LiteModel

    <Serializable()> _
    Public Class RecipientTypeRow
        Inherits LiteRow

        Private mRecipientTypeID As Byte
        Private mRecipientTypeID_Original As Byte
        ''' <summary>
        ''' The id is a Byte, so only the values 0 through 255 can be stored.
        ''' </summary>
        Public Property RecipientTypeID As Byte
            Get
                Return mRecipientTypeID
            End Get
            Set(value As Byte)
                mRecipientTypeID = value
                If Not Me.TrackChanges Then mRecipientTypeID_Original = value
            End Set
        End Property

        Private mRecipientTypeName As String
        Private mRecipientTypeName_Original As String
        Public Property RecipientTypeName As String
            Get
                Return mRecipientTypeName
            End Get
            Set(value As String)
                mRecipientTypeName = value
                If Not Me.TrackChanges Then mRecipientTypeName_Original = value
            End Set
        End Property

        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get

                If Me.mRecipientTypeID <> Me.mRecipientTypeID_Original Then Return True
                ' Nothing and "" compare equal here as well, so clearing a name to an empty string
                ' is not seen as a change.
                If Me.mRecipientTypeName <> Me.mRecipientTypeName_Original Then Return True

                Return False
            End Get
        End Property
        Public Overrides Sub AcceptChanges()

            Me.mRecipientTypeID_Original = Me.mRecipientTypeID
            Me.mRecipientTypeName_Original = Me.mRecipientTypeName

        End Sub

        Public Overrides Sub SetNewID(oPool As DataPool)
            Me.RecipientTypeID = oPool.GetNextFreeNewRecordID(Of RecipientTypeRow)()
        End Sub

        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                Return Me.mRecipientTypeID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                ' The Byte id is returned as decimal text, so 3 gives "3".
                Return Me.mRecipientTypeID
            End Get
        End Property

    End Class
End Namespace
