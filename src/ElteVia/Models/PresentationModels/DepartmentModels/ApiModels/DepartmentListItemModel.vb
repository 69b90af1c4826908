' Holds one row of a department list as read-only values, most of them typed as String. Vacancies,
' TermDuration and Address are single strings here, while the detail model keeps term duration as
' Integer? and the address as separate parts. Custom field data comes through the inherited
' CustomFieldListItemModel.
Namespace Models.PresentationModels.DepartmentModels.ApiModels
    Public Class DepartmentListItemModel
        Inherits GeneralModels.CustomFieldListItemModel

        Public ReadOnly Property DepartmentID As Integer
        Public ReadOnly Property DepartmentName As String
        Public ReadOnly Property SubGroupOf As String
        Public ReadOnly Property Vacancies As String
        Public ReadOnly Property Members As Integer?
        Public ReadOnly Property IsMeetingGroup As Boolean?
        Public ReadOnly Property Status As String
        Public ReadOnly Property Type As String
        Public ReadOnly Property DateCreated As DateTime?
        Public ReadOnly Property LastEdited As DateTime?
        Public ReadOnly Property LastEditedBy As String
        Public ReadOnly Property FormalName As String
        Public ReadOnly Property Description As String
        Public ReadOnly Property MeetingFrequency As String
        Public ReadOnly Property AffectingLegislation As String
        Public ReadOnly Property Phone As String
        Public ReadOnly Property Fax As String
        Public ReadOnly Property Address As String
        Public ReadOnly Property MeetingOrganizer As String
        Public ReadOnly Property Chairperson As String
        Public ReadOnly Property AppointedBy As String
        Public ReadOnly Property Qualifications As String
        Public ReadOnly Property TemplateSet As String
        Public ReadOnly Property SendLettersTo As String
        Public ReadOnly Property VotePassBasis As String
        Public ReadOnly Property TermDuration As String

        Public ReadOnly Property TermLimitType As String
        Public ReadOnly Property BreakDuration As String
        Public ReadOnly Property NextMeeting As DateTime?
        Public ReadOnly Property LastMeeting As DateTime?
        Public ReadOnly Property IsActive As Boolean?
        Public ReadOnly Property TermsMaximumNumber As Integer?

        ''' <summary>
        ''' This is the only constructor, and being Friend it can be called only inside this
        ''' assembly. It assigns none of the ReadOnly properties, so each keeps its default
        ''' (Nothing, or 0 for DepartmentID) unless its backing field is set by reflection. Nothing
        ''' is passed as the base constructor's argument.
        ''' </summary>
        Friend Sub New()
            MyBase.New(Nothing)
        End Sub
    End Class
End Namespace
