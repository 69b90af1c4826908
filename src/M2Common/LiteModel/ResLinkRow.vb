' Holds one link record: a Long id, two resolution ids, a Byte link type and an optional memo,
' each with an _Original copy that the setters fill while TrackChanges is False. HasChangesEX
' walks the fields in order and returns True at the first one that differs from its copy, and
' AcceptChanges makes every copy current again. SetNewID draws the id from a DataPool through the
' ResLinkID setter. Option Compare Text makes the memo comparison ignore case.
Option Compare Text

Namespace LiteModel

    <Serializable()> _
    Public Class ResLinkRow
        Inherits LiteRow

        ''' <summary>
        ''' The id is already a Long, so IDNumber returns it unchanged with no widening.
        ''' </summary>
        Private mResLinkID As Long
        Private mResLinkID_Original As Long
        Public Property ResLinkID As Long
            Get
                Return mResLinkID
            End Get
            Set(value As Long)
                mResLinkID = value
                If Not Me.TrackChanges Then mResLinkID_Original = value
            End Set
        End Property

        Private mResolutionID As Integer
        Private mResolutionID_Original As Integer
        Public Property ResolutionID As Integer
            Get
                Return mResolutionID
            End Get
            Set(value As Integer)
                mResolutionID = value
                If Not Me.TrackChanges Then mResolutionID_Original = value
            End Set
        End Property

        ''' <summary>
        ''' Stored and compared like ResolutionID; no rule here stops the two ids from being equal.
        ''' </summary>
        Private mToResolutionID As Integer
        Private mToResolutionID_Original As Integer
        Public Property ToResolutionID As Integer
            Get
                Return mToResolutionID
            End Get
            Set(value As Integer)
                mToResolutionID = value
                If Not Me.TrackChanges Then mToResolutionID_Original = value
            End Set
        End Property

        Private mResLinkTypeID As Byte
        Private mResLinkTypeID_Original As Byte
        Public Property ResLinkTypeID As Byte
            Get
                Return mResLinkTypeID
            End Get
            Set(value As Byte)
                mResLinkTypeID = value
                If Not Me.TrackChanges Then mResLinkTypeID_Original = value
            End Set
        End Property

        Private mMemo As String
        Private mMemo_Original As String
        Public Property Memo As String
            Get
                Return mMemo
            End Get
            Set(value As String)
                mMemo = value
                If Not Me.TrackChanges Then mMemo_Original = value
            End Set
        End Property
        Public ReadOnly Property IsMemoNull() As Boolean
            Get
                ' Nothing-only test: a memo set to "" gives False here, yet HasChangesEX treats
                ' Nothing and "" as equal.
                Return mMemo Is Nothing
            End Get
        End Property

        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get

                If Me.mResLinkID <> Me.mResLinkID_Original Then Return True
                If Me.mResolutionID <> Me.mResolutionID_Original Then Return True
                If Me.mToResolutionID <> Me.mToResolutionID_Original Then Return True
                If Me.mResLinkTypeID <> Me.mResLinkTypeID_Original Then Return True
                ' Under Option Compare Text, editing the memo from "see above" to "See Above" is
                ' not reported, and neither is Nothing changed to "".
                If Me.mMemo <> Me.mMemo_Original Then Return True

                Return False
            End Get
        End Property

        Public Overrides Sub AcceptChanges()

            Me.mResLinkID_Original = Me.mResLinkID
            Me.mResolutionID_Original = Me.mResolutionID
            Me.mToResolutionID_Original = Me.mToResolutionID
            Me.mResLinkTypeID_Original = Me.mResLinkTypeID
            Me.mMemo_Original = Me.mMemo

        End Sub

        Public Overrides Sub SetNewID(oPool As DataPool)
            ' Assigning through the property means that, with tracking on, the new id shows as a
            ' change until AcceptChanges.
            Me.ResLinkID = oPool.GetNextFreeNewRecordID(Of ResLinkRow)()
        End Sub

        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                Return Me.mResLinkID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                ' The Long id is returned as decimal text, so 1024 gives "1024".
                Return Me.mResLinkID
            End Get
        End Property

    End Class
End Namespace
