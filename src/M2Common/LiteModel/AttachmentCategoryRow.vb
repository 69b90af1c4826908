' Holds one attachment category record, pairing each field with an original copy so edits can be
' detected and accepted. Setters update the original as well whenever TrackChanges is off,
' HasChangesEX compares current with original field by field, and AcceptChanges makes the current
' values the new baseline.
Option Compare Text

Namespace LiteModel
<Serializable()>
Public Class AttachmentCategoryRow
    Inherits LiteRow

    Private mAttachmentCategoryID As Integer
    Private mAttachmentCategoryID_Original As Integer
    Private mAttachmentCategoryName As String
    Private mAttachmentCategoryName_Original As String
    Private mFullNumFormat As String
    Private mFullNumFormat_Original As String
    Private mNumPrefix As String
    Private mNumPrefix_Original As String
    Private mFullNumResetPolicyID As Integer
    Private mFullNumResetPolicyID_Original As Integer


    ''' <summary>
    ''' Assigns through the property, so the tracking rule in its setter decides whether the new key
    ''' counts as a change.
    ''' </summary>
    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
        Me.AttachmentCategoryID = oPool.GetNextFreeNewRecordID(Of AttachmentCategoryRow)()
    End Sub

    Public Overrides ReadOnly Property IDNumber() As Long
        Get
            Return Me.mAttachmentCategoryID
        End Get
    End Property

    Public Overrides ReadOnly Property IDString() As String
        Get
            Return CType(Me.mAttachmentCategoryID, String)
        End Get
    End Property

    ''' <summary>
    ''' Stops at the first differing field; the three string fields use &lt;&gt;, which Option
    ''' Compare Text makes case-insensitive, and the two integers are compared exactly.
    ''' </summary>
    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
        Get
            If Me.mAttachmentCategoryID <> Me.mAttachmentCategoryID_Original Then Return True
            ' Renaming a category from "Minutes" to "minutes" is therefore not seen as a change.
            If Me.mAttachmentCategoryName <> Me.mAttachmentCategoryName_Original Then Return True
            If Me.mFullNumFormat <> Me.mFullNumFormat_Original Then Return True
            If Me.mNumPrefix <> Me.mNumPrefix_Original Then Return True
            If Me.mFullNumResetPolicyID <> Me.mFullNumResetPolicyID_Original Then Return True
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Any field added later must be copied here as well, or HasChangesEX keeps reporting it as
    ''' changed after acceptance.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        Me.mAttachmentCategoryID_Original = Me.mAttachmentCategoryID
        Me.mAttachmentCategoryName_Original = Me.mAttachmentCategoryName
        Me.mFullNumFormat_Original = Me.mFullNumFormat
        Me.mNumPrefix_Original = Me.mNumPrefix
        Me.mFullNumResetPolicyID_Original = Me.mFullNumResetPolicyID
    End Sub


    Public Property AttachmentCategoryID() As Integer
        Get
            Return Me.mAttachmentCategoryID
        End Get
        Set(ByVal Value As Integer)
            Me.mAttachmentCategoryID = Value
            If Not Me.TrackChanges Then Me.mAttachmentCategoryID_Original = Value
        End Set
    End Property

    Public Property AttachmentCategoryName() As String
        Get
            Return Me.mAttachmentCategoryName
        End Get
        Set(ByVal Value As String)
            Me.mAttachmentCategoryName = Value
            If Not Me.TrackChanges Then Me.mAttachmentCategoryName_Original = Value
        End Set
    End Property

    Public Property FullNumFormat() As String
        Get
            Return Me.mFullNumFormat
        End Get
        Set(ByVal Value As String)
            Me.mFullNumFormat = Value
            If Not Me.TrackChanges Then Me.mFullNumFormat_Original = Value
        End Set
    End Property

    ''' <summary>
    ''' True only for a Nothing reference; a string of any length counts as present.
    ''' </summary>
    Public ReadOnly Property IsFullNumFormatNull As Boolean
        Get
            Return Me.mFullNumFormat Is Nothing
        End Get
    End Property

    Public Property NumPrefix() As String
        Get
            Return Me.mNumPrefix
        End Get
        Set(ByVal Value As String)
            Me.mNumPrefix = Value
            If Not Me.TrackChanges Then Me.mNumPrefix_Original = Value
        End Set
    End Property

    Public ReadOnly Property IsNumPrefixNull As Boolean
        Get
            Return Me.mNumPrefix Is Nothing
        End Get
    End Property

    Public Property FullNumResetPolicyID() As Integer
        Get
            Return Me.mFullNumResetPolicyID
        End Get
        Set(ByVal Value As Integer)
            Me.mFullNumResetPolicyID = Value
            If Not Me.TrackChanges Then Me.mFullNumResetPolicyID_Original = Value
        End Set
    End Property

End Class
End Namespace
