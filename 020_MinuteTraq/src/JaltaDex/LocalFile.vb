Imports MinuteTraq
Namespace Global.JaltaDex
    Public Class LocalFile
        Implements ILocalFile

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The file can disappear between this check and the read. ReadAllLines then throws, and
        ''' the provider's catch handles it.
        ''' </summary>
        Public Function FileExists() As Boolean Implements ILocalFile.FileExists
            Return IO.File.Exists(JaltaDexApp.PathEBServerConnectionIPsFile)
        End Function

        Public Function GetFileContents() As String() Implements ILocalFile.GetFileContents
            Return IO.File.ReadAllLines(JaltaDexApp.PathEBServerConnectionIPsFile)

        End Function

    End Class

End Namespace
