Imports System.Runtime.CompilerServices
Imports MinuteTraqMisc

Namespace Tests
''' <summary>
''' DigitalBoardroomTests reads o.MinutesItemID of outline items: the program's AgendaItemWrapperUtil.MinutesItemID.
''' </summary>
Module OutlineItemExtensions
    <Extension>
    Public Function MinutesItemID(item As IOutlineItem) As Long
        Return AgendaItemWrapperUtil.MinutesItemID(item)
    End Function
End Module
End Namespace
