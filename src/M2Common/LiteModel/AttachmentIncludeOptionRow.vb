' Holds one attachment include option record, a byte key and a name, each paired with an original
' copy so edits can be detected. Setters keep the original in step while TrackChanges is off, and
' AcceptChanges adopts the current values as the baseline for HasChangesEX.
Option Compare Text

Namespace LiteModel
<Serializable()>
Public Class AttachmentIncludeOptionRow
    Inherits LiteRow

    Private mAttachmentIncludeOptionID As Byte
    Private mAttachmentIncludeOptionID_Original As Byte
    Private mAttachmentIncludeOptionName As String
    Private mAttachmentIncludeOptionName_Original As String


    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
        ' The pool's number is narrowed to Byte, so only keys from 0 to 255 fit this row's ID.
        Me.AttachmentIncludeOptionID = CType(oPool.GetNextFreeNewRecordID(Of AttachmentIncludeOptionRow)(), Byte)
    End Sub

    ''' <summary>
    ''' Widens the byte key to Long, so a key of 7 is reported as 7.
    ''' </summary>
    Public Overrides ReadOnly Property IDNumber() As Long
        Get
            Return Me.mAttachmentIncludeOptionID
        End Get
    End Property

    Public Overrides ReadOnly Property IDString() As String
        Get
            Return CType(Me.mAttachmentIncludeOptionID, String)
        End Get
    End Property

    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
        Get
            If Me.mAttachmentIncludeOptionID <> Me.mAttachmentIncludeOptionID_Original Then Return True
            ' Option Compare Text makes this name comparison ignore letter case.
            If Me.mAttachmentIncludeOptionName <> Me.mAttachmentIncludeOptionName_Original Then Return True
            Return False
        End Get
    End Property

    Public Overrides Sub AcceptChanges()
        Me.mAttachmentIncludeOptionID_Original = Me.mAttachmentIncludeOptionID
        Me.mAttachmentIncludeOptionName_Original = Me.mAttachmentIncludeOptionName
    End Sub


    Public Property AttachmentIncludeOptionID() As Byte
        Get
            Return Me.mAttachmentIncludeOptionID
        End Get
        Set(ByVal Value As Byte)
            Me.mAttachmentIncludeOptionID = Value
            If Not Me.TrackChanges Then Me.mAttachmentIncludeOptionID_Original = Value
        End Set
    End Property

    Public Property AttachmentIncludeOptionName() As String
        Get
            Return Me.mAttachmentIncludeOptionName
        End Get
        Set(ByVal Value As String)
            Me.mAttachmentIncludeOptionName = Value
            If Not Me.TrackChanges Then Me.mAttachmentIncludeOptionName_Original = Value
        End Set
    End Property

End Class
End Namespace
