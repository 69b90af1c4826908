Partial Public Class PrintableUser

    ''' <summary>
    ''' First, middle and last name joined by single spaces, the empty ones left out: "Ann", Nothing,
    ''' "Lee" gives "Ann Lee".
    ''' </summary>
    Public Function GetFullName() As String
        Return String.Join(" ", {FirstName, MiddleName, LastName}.Where(Function(s) Not String.IsNullOrWhiteSpace(s)).Select(Function(s) s.Trim()))
    End Function

End Class
