Namespace FilterModel
''' <summary>
''' Object to represent filter settings for a data listing of appointments.
''' </summary>
Public Class AppointmentFilter
    ''' <summary>
    ''' Plain settings holder; no defaults or range checks are applied to any of these values.
    ''' </summary>
    Public Property DepartmentId As Integer

    Public Property StartIndex As Integer

    Public Property Amount As Integer

    Public Property SearchText As String

    Public Property Year As Integer

    Public Property IsShowVacant As Boolean

    Public Property SortProperty As String

    Public Property IsAscSorting As Boolean
End Class
End Namespace
