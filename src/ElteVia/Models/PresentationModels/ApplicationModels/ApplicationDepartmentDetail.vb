' Describes one department within an application, pairing its ID and name with collections of
' qualifications and vacant positions. Values are exposed only through get-only properties over
' ReadOnly fields.
Imports ElteVia.Models.PresentationModels.VacancyModels

Namespace Models.PresentationModels.ApplicationModels
    Public Class ApplicationDepartmentDetail
        Private ReadOnly mDepartmentID As Integer
        Private ReadOnly mDepartmentName As String
        Private ReadOnly mQualifications As ICollection(Of QualificationDetailModel)
        Private ReadOnly mVacantPositions As ICollection(Of ApplicationPositionSummary)

        Public Sub New()
        End Sub

        Public ReadOnly Property DepartmentID As Integer
            Get
                Return mDepartmentID
            End Get
        End Property

        Public ReadOnly Property DepartmentName As String
            Get
                Return mDepartmentName
            End Get
        End Property

        ''' <summary>
        ''' The property is get-only, but it returns the collection itself. Callers can still add or
        ''' remove positions through ICollection unless the underlying collection is read-only; only
        ''' the reference is fixed.
        ''' </summary>
        Public ReadOnly Property VacantPositions As ICollection(Of ApplicationPositionSummary)
            Get
                Return mVacantPositions
            End Get
        End Property

        Public ReadOnly Property Qualifications As ICollection(Of QualificationDetailModel)
            Get
                Return mQualifications
            End Get
        End Property
    End Class
End Namespace
