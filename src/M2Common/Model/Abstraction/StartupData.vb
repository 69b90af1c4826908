Imports M2Common.Model.Abstraction

Namespace Model.Abstraction
''' <summary>
''' Startup payload for the client app; every member is a settable property so JSON deserialization
''' can fill it.
''' </summary>
Public Class StartupData
    Public Property CurrentAgency As AgencySummaryView
    Public Property MeetingRanges As List(Of MeetingRangeLookup)
    ''' <summary>
    ''' A collection of unrestricted meeting group items for user-choice
    ''' selection
    ''' </summary>
    Public Property MeetingGroups As List(Of DepartmentLookup)
    Public Property APIVersion As Version
    Public Property MinimumClientVersion As Version
    Public Property Terminology As TerminologyHelper
End Class
End Namespace
