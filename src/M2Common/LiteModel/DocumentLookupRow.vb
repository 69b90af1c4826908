' Holds one editable document lookup record plus a snapshot of each field's last accepted value,
' so the row can report whether it was edited since loading or saving. Each setter writes the
' field and, while the inherited TrackChanges flag is off, its snapshot too, so values loaded
' before tracking starts never count as edits. HasChangesEX compares every field with its
' snapshot, and AcceptChanges copies the current values over the snapshots.
Option Compare Text


Namespace LiteModel
    <System.Serializable()> _
    Public Class DocumentLookupRow
        Inherits LiteRow

        ''' <summary>
        ''' Int32 key; IDNumber widens it to Int64 and IDString formats it, so 42 becomes "42".
        ''' </summary>
        Private mDocumentLookupID As Int32
        Private mDocumentLookupID_Original As Int32

        Private mDocumentTypeID As Int16
        Private mDocumentTypeID_Original As Int16

        Private mRefNum As Byte
        Private mRefNum_Original As Byte

        Private mDocumentLookupName As String
        Private mDocumentLookupName_Original As String

        Private mInactive As Boolean
        Private mInactive_Original As Boolean


        ''' <summary>
        ''' Assigns the pool's next free ID through the DocumentLookupID setter, so with
        ''' TrackChanges on the new key differs from its snapshot and the row reports a change until
        ''' AcceptChanges runs.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            Me.DocumentLookupID = oPool.GetNextFreeNewRecordID(Of DocumentLookupRow)()
        End Sub

        Public Overrides ReadOnly Property IDNumber As Int64
            Get
                Return mDocumentLookupID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString As String
            Get
                Return CType(mDocumentLookupID, String)
            End Get
        End Property

        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                ' Returns True at the first field that differs; a field added to the class needs a
                ' check here and a copy in AcceptChanges, or its edits go unnoticed.
                If mDocumentLookupID <> mDocumentLookupID_Original Then Return True
                If mDocumentTypeID <> mDocumentTypeID_Original Then Return True
                If mRefNum <> mRefNum_Original Then Return True
                ' The comparison is binary, so case counts and renaming "invoice" to "Invoice" is a
                ' change; Nothing still equals "".
                If Microsoft.VisualBasic.Strings.StrComp(mDocumentLookupName, mDocumentLookupName_Original, Microsoft.VisualBasic.CompareMethod.Binary) <> 0 Then Return True
                If mInactive <> mInactive_Original Then Return True
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Afterward every field equals its snapshot, so HasChangesEX is False until a setter runs
        ''' with TrackChanges on.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            Me.mDocumentLookupID_Original = Me.mDocumentLookupID
            Me.mDocumentTypeID_Original = Me.mDocumentTypeID
            Me.mRefNum_Original = Me.mRefNum
            Me.mDocumentLookupName_Original = Me.mDocumentLookupName
            Me.mInactive_Original = Me.mInactive
        End Sub


        Public Sub New()
        End Sub

        Public Property DocumentLookupID() As Int32
            Get
                Return Me.mDocumentLookupID
            End Get
            Set(ByVal Value As Int32)
                Me.mDocumentLookupID = Value
                ' With tracking off the snapshot follows the value, so loading data leaves the row
                ' unchanged; every setter below repeats this.
                If Not TrackChanges Then Me.mDocumentLookupID_Original = Value
            End Set
        End Property

        Public Property DocumentTypeID() As Int16
            Get
                Return Me.mDocumentTypeID
            End Get
            Set(ByVal Value As Int16)
                Me.mDocumentTypeID = Value
                If Not TrackChanges Then Me.mDocumentTypeID_Original = Value
            End Set
        End Property

        Public Property RefNum() As Byte
            Get
                Return Me.mRefNum
            End Get
            Set(ByVal Value As Byte)
                Me.mRefNum = Value
                If Not TrackChanges Then Me.mRefNum_Original = Value
            End Set
        End Property

        Public Property DocumentLookupName() As String
            Get
                Return Me.mDocumentLookupName
            End Get
            Set(ByVal Value As String)
                Me.mDocumentLookupName = Value
                If Not TrackChanges Then Me.mDocumentLookupName_Original = Value
            End Set
        End Property

        Public Property Inactive() As Boolean
            Get
                Return Me.mInactive
            End Get
            Set(ByVal Value As Boolean)
                Me.mInactive = Value
                If Not TrackChanges Then Me.mInactive_Original = Value
            End Set
        End Property

    End Class

End Namespace
