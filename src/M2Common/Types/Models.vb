Namespace Model.Abstraction

    ''' <summary>
    ''' The contact fields of a user account.
    ''' </summary>
    Public Class ContactInfo
        Public Property Salutation As String
        Public Property FirstName As String
        Public Property LastName As String
        Public Property Title As String
        Public Property Email As String
        Public Property Phone As String
        Public Property Fax As String
    End Class

    ''' <summary>
    ''' A meeting location with its address, for lists.
    ''' </summary>
    Public Class MeetingLocationSummaryView
        Public Property MeetingLocationID As Integer
        Public Property Name As String
        Public Property Address As Address
    End Class

End Namespace
