' Top-level vacancies model holding the user's applied positions, the departments with vacant
' positions, an optional application ID and the login state. Keywords repeats the department-level
' merge across every department.
Imports M2Common.Objects
Imports M2Common.M2Utility
Imports ElteVia.Models.PresentationModels.PositionModels
Imports ElteVia.Models.PresentationModels.ApplicationModels

Namespace Models.PresentationModels.VacancyModels
Public Class VacantPositionsModel
    Private ReadOnly mAppliedPositions As ICollection(Of AppliedPositionModel)

    Public ReadOnly Property ApplicationID As System.Nullable(Of Integer)
    Public ReadOnly Property AppliedPositions As ICollection(Of AppliedPositionModel)
        Get
            Return mAppliedPositions
        End Get
    End Property
    Public ReadOnly Property VacantPositions As ICollection(Of DepartmentVacantPositionModel)
    Public ReadOnly Property AppliedPositionsCount As Integer
        Get
            ' A Nothing collection counts as zero applied positions.
            Return If(mAppliedPositions Is Nothing, 0, mAppliedPositions.Count)
        End Get
    End Property
    Public ReadOnly Property IsUserLoggedIn As Boolean

    Public ReadOnly Property Keywords As String()
        Get
            ' Department names come first, then position titles, department qualifications and
            ' per-position qualifications. Union and Distinct keep one copy of each title, so a
            ' qualification shared by two departments appears only once.
            Return VacantPositions.Select(Function(X) X.Name).Union(VacantPositions.SelectMany(Function(X) X.VacantPositions.Select(Function(P) P.PositionTitle))).Union(VacantPositions.SelectMany(Function(X) X.Qualifications.Select(Function(Q) Q.Title))).Union(VacantPositions.SelectMany(Function(X) X.VacantPositions.SelectMany(Function(P) P.Qualifications.Select(Function(Q) Q.Title)))).Distinct.ToArray
        End Get
    End Property
End Class
End Namespace
