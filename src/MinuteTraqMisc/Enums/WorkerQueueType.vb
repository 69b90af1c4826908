' Byte-backed queue kinds 1 and 2. Zero matches no member.
Namespace Enums
    Public Enum WorkerQueueType As Byte
        Attachment = 1
        Agenda = 2
    End Enum
End Namespace
