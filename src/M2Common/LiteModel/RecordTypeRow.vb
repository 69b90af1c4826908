' Holds one record type as a Byte id and a name, each paired with an _Original copy that the
' setters fill while TrackChanges is False. HasChangesEX compares both values with their copies,
' AcceptChanges copies them over, and SetNewID draws the id from a DataPool through the property
' so the same tracking rule applies. Option Compare Text makes the name check ignore letter case.
Option Compare Text

Namespace LiteModel

    <Serializable()> _
    Public Class RecordTypeRow
        Inherits LiteRow

        Private mRecordTypeID As Byte
        Private mRecordTypeID_Original As Byte
        Public Property RecordTypeID As Byte
            Get
                Return mRecordTypeID
            End Get
            Set(value As Byte)
                mRecordTypeID = value
                If Not Me.TrackChanges Then mRecordTypeID_Original = value
            End Set
        End Property

        Private mRecordTypeName As String
        Private mRecordTypeName_Original As String
        Public Property RecordTypeName As String
            Get
                Return mRecordTypeName
            End Get
            Set(value As String)
                mRecordTypeName = value
                If Not Me.TrackChanges Then mRecordTypeName_Original = value
            End Set
        End Property

        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get

                If Me.mRecordTypeID <> Me.mRecordTypeID_Original Then Return True
                ' Case-only edits such as "invoice" to "Invoice" are not reported, and neither is
                ' Nothing changed to "".
                If Me.mRecordTypeName <> Me.mRecordTypeName_Original Then Return True

                Return False
            End Get
        End Property
        Public Overrides Sub AcceptChanges()

            Me.mRecordTypeID_Original = Me.mRecordTypeID
            Me.mRecordTypeName_Original = Me.mRecordTypeName

        End Sub
        Public Overrides Sub SetNewID(oPool As DataPool)
            Me.RecordTypeID = oPool.GetNextFreeNewRecordID(Of RecordTypeRow)()
        End Sub

        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                ' The Byte id widens to Long unchanged, so 12 is returned as 12.
                Return Me.mRecordTypeID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                Return Me.mRecordTypeID
            End Get
        End Property

    End Class
End Namespace
