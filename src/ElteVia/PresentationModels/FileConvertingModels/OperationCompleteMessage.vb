' Carries a finished task's file back over a WCF message contract. The task id, version, file name
' and length travel as headers the receiver must understand, and the file content is the single
' body member. Disposing the message closes that stream.
Imports System.IO
Imports System.ServiceModel

Namespace PresentationModels.FileConvertingModels


    <MessageContract()>
    Public Class OperationCompleteMessage
        Implements IDisposable

        <MessageHeader(MustUnderstand:=True)>
        Public Property TaskId As Long

        <MessageHeader(MustUnderstand:=True)>
        Public Property Version As Integer

        <MessageHeader(MustUnderstand:=True)>
        Public Property FileName As String

        <MessageHeader(MustUnderstand:=True)>
        Public Property Length As Long

        ''' <summary>
        ''' Closed and cleared by Dispose, so read it before the message is disposed.
        ''' </summary>
        <MessageBodyMember(Order:=1)>
        Public Property FileByteStream As IO.Stream

        Private disposedValue As Boolean
        Private Sub Dispose(disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing AndAlso Me.FileByteStream IsNot Nothing Then
                    Me.FileByteStream.Close()
                    Me.FileByteStream = Nothing
                End If
            End If
            Me.disposedValue = True
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub

    End Class

End Namespace
