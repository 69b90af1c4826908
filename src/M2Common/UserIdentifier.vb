''' <summary>
''' Resolves user text to a user ID. Numeric text is used directly; otherwise a UserAccount lookup
''' matches UserName, UserLogin or Email and returns the first UserID, or zero.
''' </summary>
Public Class UserIdentifier
    Inherits Identifier

    Public Sub New(sText As String)
        MyBase.New(sText)
    End Sub

    Public Sub New(id As Long)
        MyBase.New(id.ToString)
    End Sub

    Public Function GetUserID(oSQLExecutor As ISQLExecutor) As Integer
        Dim iID As Integer = ID
        If iID = 0 Then
            iID = GetIDFromName(oSQLExecutor, "UserAccount", "UserID", "UserName", "UserLogin", "Email")
        End If
        Return iID
    End Function
End Class
