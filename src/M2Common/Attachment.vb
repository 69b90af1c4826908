''' <summary>
''' Wraps one attachment row from a DataPool as a read-only object. It converts the type and
''' visibility IDs to enum values and passes the ID, sort order, title and path straight through;
''' Load wraps a sequence of rows the same way.
''' </summary>
Public Class Attachment
    Inherits EnhancedDataSet

    Public ReadOnly Property AttachmentType As AttachmentTypeX
        Get
            ' The stored type ID is returned as an AttachmentTypeX value.
            Return AttachmentRow.AttachmentTypeID
        End Get
    End Property

    Public ReadOnly Property AttachmentVisibility As AttachmentVisibilityX
        Get
            Return AttachmentRow.AttachmentVisibilityID
        End Get
    End Property

    Public Shared Function Load(oRows As IEnumerable(Of LiteModel.AttachmentRow), oData As DataPool) As IEnumerable(Of Attachment)
        ' ToArray builds every wrapper at once, one per row, and all of them share the same pool.
        Return (From r As LiteModel.AttachmentRow In oRows Select New Attachment(r, oData)).ToArray
    End Function

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(oRow As LiteModel.AttachmentRow, oPool As DataPool)
        MyBase.New(oRow, oPool)
    End Sub

    Private ReadOnly Property AttachmentRow As LiteModel.AttachmentRow
        Get
            Return PrimaryRow
        End Get
    End Property

    Public ReadOnly Property AttachmentID As Long
        Get
            Return AttachmentRow.AttachmentID
        End Get
    End Property

    Public ReadOnly Property Sort As Short
        Get
            Return AttachmentRow.Sort
        End Get
    End Property

    Public ReadOnly Property Title As String
        Get
            Return AttachmentRow.Title
        End Get
    End Property

    Public ReadOnly Property Path As String
        Get
            Return AttachmentRow.Path
        End Get
    End Property

End Class
