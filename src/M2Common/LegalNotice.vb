''' <summary>
''' Wraps one legal notice row from a DataPool, exposes its fields read-only, and looks up its type
''' row in the pool by LegalNoticeTypeID.
''' </summary>
Public Class LegalNotice
    Inherits EnhancedDataSet

    Private moLegalNoticeType As LiteModel.LegalNoticeTypeRow

    Public ReadOnly Property LegalNoticeType As LiteModel.LegalNoticeTypeRow
        Get
            ' The type row is fetched on first access and cached for later reads.
            If moLegalNoticeType IsNot Nothing Then Return moLegalNoticeType
            moLegalNoticeType = Data.GetRow(Of LiteModel.LegalNoticeTypeRow)(LegalNoticeRow.LegalNoticeTypeID)
            Return moLegalNoticeType
        End Get
    End Property

    Public ReadOnly Property Status As LegalNoticeStatus
        Get
            ' The stored status ID is returned as a LegalNoticeStatus value.
            Return LegalNoticeRow.LegalNoticeStatusID
        End Get
    End Property

    Public ReadOnly Property TypeName As String
        Get
            ' Looks the type row up again on every call rather than reading the cached
            ' LegalNoticeType; both use the same LegalNoticeTypeID.
            Return Data.GetRow(Of LiteModel.LegalNoticeTypeRow)(LegalNoticeRow.LegalNoticeTypeID).LegalNoticeTypeName
        End Get
    End Property

    Public Shared Function Load(oRows As IEnumerable(Of LiteModel.LegalNoticeRow), oData As DataPool) As IEnumerable(Of LegalNotice)
        Return (From r As LiteModel.LegalNoticeRow In oRows Select New LegalNotice(r, oData)).ToArray
    End Function

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(oRow As LiteModel.LegalNoticeRow, oPool As DataPool)
        MyBase.New(oRow, oPool)
    End Sub

    Private ReadOnly Property LegalNoticeRow As LiteModel.LegalNoticeRow
        Get
            Return PrimaryRow
        End Get
    End Property

    Public ReadOnly Property LegalNoticeID As Integer
        Get
            Return LegalNoticeRow.LegalNoticeID
        End Get
    End Property

    Public ReadOnly Property ShortTitle As String
        Get
            Return LegalNoticeRow.ShortTitle
        End Get
    End Property

    Public ReadOnly Property Description As String
        Get
            Return LegalNoticeRow.Description
        End Get
    End Property

    Public ReadOnly Property Publish As Date
        Get
            Return LegalNoticeRow.Publish
        End Get
    End Property

End Class
