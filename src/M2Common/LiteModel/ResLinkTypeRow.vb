' Holds one link type as a Byte id and a name, each with an _Original copy that the setters fill
' while TrackChanges is False. HasChangesEX compares both values with their copies, AcceptChanges
' copies them over, and SetNewID takes the id from a DataPool through the property. Under Option
' Compare Text the name check ignores case.
Option Compare Text

Namespace LiteModel

    <Serializable()> _
    Public Class ResLinkTypeRow
        Inherits LiteRow

        Private mResLinkTypeID As Byte
        Private mResLinkTypeID_Original As Byte
        ''' <summary>
        ''' The id is a Byte, so only the values 0 through 255 can be stored.
        ''' </summary>
        Public Property ResLinkTypeID As Byte
            Get
                Return mResLinkTypeID
            End Get
            Set(value As Byte)
                mResLinkTypeID = value
                If Not Me.TrackChanges Then mResLinkTypeID_Original = value
            End Set
        End Property

        Private mResLinkTypeName As String
        Private mResLinkTypeName_Original As String
        Public Property ResLinkTypeName As String
            Get
                Return mResLinkTypeName
            End Get
            Set(value As String)
                mResLinkTypeName = value
                If Not Me.TrackChanges Then mResLinkTypeName_Original = value
            End Set
        End Property

        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get

                If Me.mResLinkTypeID <> Me.mResLinkTypeID_Original Then Return True
                ' Case-only renames and a switch between Nothing and "" are not reported as
                ' changes.
                If Me.mResLinkTypeName <> Me.mResLinkTypeName_Original Then Return True

                Return False
            End Get
        End Property
        Public Overrides Sub AcceptChanges()

            Me.mResLinkTypeID_Original = Me.mResLinkTypeID
            Me.mResLinkTypeName_Original = Me.mResLinkTypeName

        End Sub

        Public Overrides Sub SetNewID(oPool As DataPool)
            Me.ResLinkTypeID = oPool.GetNextFreeNewRecordID(Of ResLinkTypeRow)()
        End Sub

        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                Return Me.mResLinkTypeID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                ' The Byte id is returned as decimal text, so 5 gives "5".
                Return Me.mResLinkTypeID
            End Get
        End Property

    End Class

End Namespace
