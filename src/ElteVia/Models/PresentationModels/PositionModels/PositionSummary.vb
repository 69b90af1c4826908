' Summary of a position for a listing: its number, title, available date, qualifications and
' whether it has been applied for. GetHashCode depends only on the qualification IDs, so two
' summaries with the same IDs in the same order hash alike.
Imports ElteVia.Models.PresentationModels.VacancyModels

Namespace Models.PresentationModels.PositionModels
    Public Class PositionSummary

        Private ReadOnly mPositionID As Integer
        Private ReadOnly mPositionNumber As Integer
        Private ReadOnly mPositionTitle As String
        ''' <summary>
        ''' A plain Date, so an unset value reads as Date.MinValue.
        ''' </summary>
        Private ReadOnly mAvailableDate As Date
        Private ReadOnly mQualifications As ICollection(Of QualificationDetailModel)
        Private ReadOnly mIsApplied As Boolean
        Public ReadOnly Property PositionID As Integer
            Get
                Return mPositionID
            End Get
        End Property
        Public ReadOnly Property AvailableDate As Date
            Get
                Return mAvailableDate
            End Get
        End Property
        Public ReadOnly Property Qualifications As ICollection(Of QualificationDetailModel)
            Get
                Return mQualifications
            End Get
        End Property
        Public ReadOnly Property IsApplied As Boolean
            Get
                Return mIsApplied
            End Get
        End Property

        Public ReadOnly Property PositionNumber As Integer
            Get
                Return mPositionNumber
            End Get
        End Property

        Public ReadOnly Property PositionTitle As String
            Get
                Return mPositionTitle
            End Get
        End Property

        ''' <summary>
        ''' Joins each qualification's QualificationID as text and hashes the result. IDs 1, 23 and
        ''' IDs 12, 3 both give "123" and so the same hash. Order matters and the other fields are
        ''' ignored. An empty collection hashes the empty string, and Nothing makes the For Each
        ''' throw NullReferenceException.
        ''' </summary>
        Public Overrides Function GetHashCode() As Integer
            Dim hash As String = String.Empty
            For Each item In mQualifications
                hash += item.QualificationID.ToString()
            Next
            Return hash.GetHashCode()
        End Function
    End Class
End Namespace
