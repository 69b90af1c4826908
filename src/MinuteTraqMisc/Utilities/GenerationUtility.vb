Imports System
Imports System.Text

Namespace Utilities
Public NotInheritable Class GenerationUtility
    ''' <summary>Number of available digits</summary>
    Const DigitalAmount As Integer = 90
    ''' <summary>Available Characters</summary>
    Private Shared ReadOnly mAvailableCharacters As Char() = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789!@#$%^&*()_-+=~.,/?;:{}[]|\'`".ToCharArray()
    ''' <summary>Shared random generator</summary>
    Private Shared ReadOnly mRandom As New Random()
    ''' <summary>Returns string at random length</summary>
    Public Shared Function GetRandomString(MinLength As Integer, MaxLength As Integer) As String
        ' Validate parameter
        ' Ex.(0, 0) Ex.(0, -1) Ex.(-1, 0) Ex.(-1, -1)
        If MaxLength <= 0 Then
            ' Nothing rather than an empty string.
            Return Nothing
        End If

        ' Set Min Length parameter
        If MinLength <= 0 Then
            MinLength = 1
        End If

        ' Output
        Dim stringBuilder As New StringBuilder()

        ' Random
        Dim random As Random = mRandom

        SyncLock mRandom
            ' Random 1 int MinLength <= value < MaxLength
            Dim length As Integer = random.[Next](MinLength, MaxLength)

            ' Append letter from available characters array at random index
            For i As Integer = 1 To length
                ' Indexes are drawn below DigitalAmount, which must not exceed the character array
                ' length.
                stringBuilder.Append(mAvailableCharacters(random.[Next](DigitalAmount)))
            Next
        End SyncLock
        Return stringBuilder.ToString()
    End Function
End Class

End Namespace
