' Reads the server address file named by MinuteTraqApp.PathEBServerConnectionIPsFile; each call
' checks or reads it afresh, one string per line.
Imports MinuteTraq
Namespace Global.MinuteTraq
    Public Class LocalFile
        Implements ILocalFile

        Public Sub New()
        End Sub

        Public Function FileExists() As Boolean Implements ILocalFile.FileExists
            Return IO.File.Exists(MinuteTraqApp.PathEBServerConnectionIPsFile)
        End Function

        Public Function GetFileContents() As String() Implements ILocalFile.GetFileContents
            Return IO.File.ReadAllLines(MinuteTraqApp.PathEBServerConnectionIPsFile)

        End Function

    End Class

End Namespace
