''' <summary>
''' An entry of the mobile/web portal that a file is assigned to (Util.GetFileAssignId of the
''' program passes it on to the portal's logic).
''' </summary>
Public Class M2Entry
End Class

''' <summary>
''' A response made on the mobile/web portal: the letter it answers, its date and its text.
''' </summary>
Public Class MobileResponse
    Public Property LetterID As Integer
    Public Property EntryDate As String
    Public Property Entry As String
End Class

''' <summary>
''' A file assigned on the portal; Physical is the file's content as text.
''' </summary>
Public Class FileAssign
    Public Property Physical As String
End Class
