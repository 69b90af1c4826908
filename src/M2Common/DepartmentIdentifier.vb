''' <summary>
''' Resolves department text to a department ID: first as a MeetingGroupSpecial enumeration name or
''' number, and when that gives zero, by matching DepartmentName or DepartmentFormalName in the
''' Department table.
''' </summary>
Public Class DepartmentIdentifier
    Inherits Identifier

    Public Sub New(sText As String)
        MyBase.New(sText)
    End Sub

    Public Sub New(id As Long)
        MyBase.New(id.ToString)
    End Sub

    Public Function GetDepartmentID(oSQLExecutor As ISQLExecutor) As Integer
        Dim iID As Integer = GetIDAsEnumeration(Of MeetingGroupSpecial)()
        If iID = 0 Then
            iID = GetIDFromName(oSQLExecutor, "Department", "DepartmentID", "DepartmentName", "DepartmentFormalName")
        End If
        Return iID
    End Function
End Class
