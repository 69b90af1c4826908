''' <summary>
''' Throws and later shows a message box: MEx raises a MsgException holding the text, style and
''' title, and the catcher calls ShowMessageBox to display them through MsgBox.
''' </summary>
Friend Module MsgExceptionUtil

    Public Sub MEx(ByVal Message As String, Optional ByVal Style As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal Title As String = Nothing)
        Throw New MsgException(Message, Style, Title)
    End Sub

End Module

Friend Class MsgException
    Inherits Exception

    Private msMessage As String
    Private msTitle As String
    Private miStyle As MsgBoxStyle

    Public Sub New(ByVal Message As String, Optional ByVal Style As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal Title As String = Nothing)
        ' The base Exception gets no message, so its Message property stays the default text and
        ' the caller's text lives only in msMessage.
        MyBase.New()
        msMessage = Message : miStyle = Style : msTitle = Title
    End Sub


    Public Sub ShowMessageBox()
        MsgBox(msMessage, miStyle, msTitle)
    End Sub

End Class
