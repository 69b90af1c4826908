' Starts a chunk for a transfer by copying only its ID; the order number and bytes are left for
' the caller to fill in.
Option Strict On
Imports System.Runtime.CompilerServices

Namespace Messages
    Public Module FileTransferExtensions
        <Extension()>
        Public Function CreateChunkMessage(ByVal message As FileTransferMessage) As FileTransferChunkMessage
            Dim oChunk = New FileTransferChunkMessage
            oChunk.FileTransferID = message.FileTransferID

            Return oChunk
        End Function
    End Module
End Namespace
