' Presentation models for a department's open positions, built at three levels: the department,
' each position title with its positions, and the qualifications. VacantPositionListViewModel
' groups position summaries under one title and lifts their qualifications up when all the
' summaries match. Keywords on the department model merges the department name, position titles
' and qualification titles into one distinct list.
Imports System.Collections.ObjectModel
Imports M2Common.Objects
Imports M2Common.M2Utility
Imports ElteVia.Models.PresentationModels.DepartmentModels

Namespace Models.PresentationModels.VacancyModels
Public Class DepartmentVacantPositionModel
    Inherits DepartmentTermInfoModel

    Private ReadOnly mOrgGroupType As String

    Public ReadOnly Property DepartmentID As Integer
    Public ReadOnly Property Name As String
    Public ReadOnly Property Description As String
    Public ReadOnly Property OrgGroupType As String
        Get
            Return mOrgGroupType
        End Get
    End Property
    Public ReadOnly Property OrgGroupTypeShort As String
        Get
            ' Shortened by the shared text utility with 15 and "..." as arguments. OrgGroupType
            ' keeps the full text.
            Return MinuteTraqMisc.Utilities.TextUtility.CutText(mOrgGroupType, 15, "...")
        End Get
    End Property
    Public ReadOnly Property Qualifications As IEnumerable(Of QualificationDetailModel)
    Public ReadOnly Property VacantPositions As IEnumerable(Of VacantPositionListViewModel)
    Public ReadOnly Property IsApplyAll As Boolean

    Public ReadOnly Property Keywords As String()
        Get
            ' Union keeps first occurrences in order and drops duplicates using case-sensitive
            ' string equality. For example, name "Board", titles "Chair" and "Member", and
            ' "Resident" at both qualification levels give Board, Chair, Member, Resident. Throws
            ' if VacantPositions or Qualifications is Nothing.
            Return {Name}.Union(VacantPositions.Select(Function(P) P.PositionTitle)).Union(Qualifications.Select(Function(Q) Q.Title)).Union(VacantPositions.SelectMany(Function(P) P.Qualifications.Select(Function(Q) Q.Title))).Distinct.ToArray
        End Get
    End Property
End Class

Public Class QualificationDetailModel
    Public ReadOnly Property QualificationID As Integer
    Public ReadOnly Property OrderNumber As Integer
    Public ReadOnly Property Title As String
    Public ReadOnly Property Description As String
End Class

Public Class VacantPositionListViewModel
    Private ReadOnly mPositionTitle As String
    Private ReadOnly mQualifications As ICollection(Of QualificationDetailModel)
    Private ReadOnly mPositions As ICollection(Of PositionModels.PositionSummary)

    Public ReadOnly Property IsGeneralDescription As Boolean
        Get
            ' Positions count as alike by hash code alone. One group means they all share it,
            ' while an empty collection gives zero groups and so returns False.
            Return Positions.GroupBy(Function(P) P.GetHashCode).Count = 1
        End Get
    End Property

    Public ReadOnly Property PositionTitle As String
        Get
            Return mPositionTitle
        End Get
    End Property
    Public ReadOnly Property HasAdditionalQualifications As Boolean
        Get
            Return mQualifications IsNot Nothing AndAlso mQualifications.Count > 0
        End Get
    End Property
    Public ReadOnly Property Qualifications As ICollection(Of QualificationDetailModel)
        Get
            Return mQualifications
        End Get
    End Property
    Public ReadOnly Property Positions As ICollection(Of PositionModels.PositionSummary)
        Get
            Return mPositions
        End Get
    End Property

    Friend Sub New(PositionTitle As String, PositionModels As ICollection(Of PositionModels.PositionSummary))
        Me.mPositionTitle = PositionTitle
        Me.mPositions = PositionModels
        'If they all have same qualifications, display them here.
        Me.mQualifications = If(PositionModels.GroupBy(Function(P) P.GetHashCode).Count = 1, PositionModels.First.Qualifications, New Collection(Of QualificationDetailModel))
    End Sub
End Class
End Namespace
