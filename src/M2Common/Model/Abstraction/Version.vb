' Plain holder of a four-part version number; ToStringEx puts the delimiter between Major, Minor,
' Build and Revision, in that order, with none at either end.
Namespace Model.Abstraction
    Public Class Version
        Public Major As Integer
        Public Minor As Integer
        Public Build As Integer
        Public Revision As Integer

        Public Function ToStringEx(sDelimiter As String) As String
            Return Major.ToString & sDelimiter & Minor.ToString & sDelimiter & Build.ToString & sDelimiter & Revision.ToString
        End Function
    End Class
End Namespace
