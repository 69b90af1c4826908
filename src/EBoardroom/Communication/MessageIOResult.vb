' Outcome of a single message read or write: the factory methods produce an incomplete read
' waiting for more bytes, a failure carrying its exception, or a success with or without a
' message. HasSocketError recognises transport failures by substrings of the exception text, and
' ToString ranks the states for logging. MessageIOException lets a result be raised as an
' exception with the original error as its inner exception.
Imports EBoardroom.Messages

Namespace Communication
    Public Class MessageIOResult
        ''' <summary>
        ''' Set when the result object is created, that is when the read or write finished.
        ''' </summary>
        Public Timestamp As DateTime = DateTime.Now
        Public Data As MessageWrapper
        Public [Error] As Exception
        Public ExpectingMoreData As Boolean

        Public ReadOnly Property HasError As Boolean
            Get
                Return Me.Error IsNot Nothing
            End Get
        End Property
        Public ReadOnly Property HasSocketError As Boolean
            Get
                If Me.Error Is Nothing Then Return False
                ' Matched case-insensitively against the exception text, so any error whose
                ' message contains either phrase counts as a socket error.
                Return M2Common.Util.ContainsIgnoreCase(Me.Error.Message, "Unable to write data to the transport connection") _
                    OrElse M2Common.Util.ContainsIgnoreCase(Me.Error.Message, "a non-blocking socket operation could not be completed immediately")
            End Get
        End Property

        ''' <summary>
        ''' Private so results come only from the factory methods below.
        ''' </summary>
        Private Sub New()
        End Sub
        Public Shared Function Incomplete() As MessageIOResult
            Return New MessageIOResult() With {.ExpectingMoreData = True}
        End Function
        Public Shared Function Failure(ex As Exception) As MessageIOResult
            Return New MessageIOResult() With {.ExpectingMoreData = False, .Data = Nothing, .Error = ex}
        End Function
        Public Shared Function Success(data As MessageWrapper) As MessageIOResult
            Return New MessageIOResult() With {.ExpectingMoreData = False, .Data = data}
        End Function

        Public Shared Function Success() As MessageIOResult
            Return New MessageIOResult()
        End Function
        Public Sub ThrowError()
            Throw New MessageIOException(Me)
        End Sub
        Public Overrides Function ToString() As String
            ' Incomplete is reported first, then socket errors ahead of other errors, so a socket
            ' error never shows as an invalid message.
            If Me.ExpectingMoreData Then Return "Incomplete Message"
            If Me.HasSocketError Then Return "Socket Error"
            If Me.HasError Then Return "Invalid Message - " & Me.Error.Message
            If Data IsNot Nothing Then Return "Valid Message: " & Data.MessageType.ToString()
            Return "Valid Message (no data)"
        End Function
    End Class

    Public Class MessageIOException
        Inherits Exception
        Private mResult As MessageIOResult
        ReadOnly Property IOResult() As MessageIOResult
            Get
                Return Me.mResult
            End Get
        End Property
        Public Sub New(ByVal result As MessageIOResult)
            MyBase.New("Socket IO Error", result.Error)
            Me.mResult = result
        End Sub
    End Class
End Namespace
