Imports Word = Microsoft.Office.Interop.Word

Partial Module WordUtil

    ''' <summary>
    ''' Gives the range the named style of its document; a style the document lacks (Word refuses
    ''' it) is left unapplied. The other overloads choose a default or keep the range's last
    ''' characters.
    ''' </summary>
    Public Sub Word_AssignStyle(ByVal oRange As Word.Range, ByVal StyleName As String)
        If oRange Is Nothing OrElse String.IsNullOrEmpty(StyleName) Then Return
        Try
            oRange.Style = StyleName
        Catch ex As Exception
            M2Common.ExUtil.ExLog(ex)
        End Try
    End Sub

End Module
