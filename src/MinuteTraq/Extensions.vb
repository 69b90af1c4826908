' Adds a LINQ extension that turns a sequence of queued speakers into a sequence of their user
' names.
Imports EBoardroom.Messages

Public Module Extensions

    <System.Runtime.CompilerServices.Extension()> _
    Public Function GetNames(ByVal speakers As IEnumerable(Of EBSpeakerInQueue)) As IEnumerable(Of String)
        Return (From s In speakers Select s.UserName)
    End Function
End Module
