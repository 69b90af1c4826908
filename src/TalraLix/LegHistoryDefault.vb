' Finds a file path for the default history template. A predefined copy under the user's
' application-data folder wins if it exists. Otherwise the template is extracted from an embedded
' resource into a file under the temp folder, and that file is reused on later calls.
Imports System.IO
Imports System.Reflection
Imports M2Common

Public Class LegHistoryDefault
  Public Shared Function GetTemplateFilePath() As String
    Try
      Dim predefinedLegHistoryDoc = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\MIBEVEL\MinuteTraq\Predefined\LegHistory.doc"
      If File.Exists(predefinedLegHistoryDoc) Then
        Return predefinedLegHistoryDoc
      End If

      Dim tempFilePath = Path.GetTempPath() & "Zenralio\Generation\LegHistory.doc"
      ' The temp copy is rewritten when it is missing or older than the running assembly's file,
      ' so a newer build replaces a stale template.
      Dim mustGenerateTempFile = Not File.Exists(tempFilePath)

      If Not mustGenerateTempFile Then
        ' Check if the executing assembly is newer than the temp file. If yes then the temp file is probably not what we want to use
        mustGenerateTempFile = File.GetLastWriteTime(tempFilePath) < File.GetLastWriteTime(Assembly.GetExecutingAssembly.Location)
      End If

      If mustGenerateTempFile Then
        ' Read from the resources
        Util.VerifyDir(Path.GetDirectoryName(tempFilePath), True)
        ' Takes the first manifest resource whose name contains "LegHistory.doc". File.Create
        ' truncates any existing temp file before the copy.
        Dim resourceName = Assembly.GetExecutingAssembly.GetManifestResourceNames() _
                                                        .FirstOrDefault(Function(n) n.Contains("LegHistory.doc"))
        Using resourceStream = Assembly.GetExecutingAssembly.GetManifestResourceStream(resourceName), _
          tempStream = File.Create(tempFilePath)

          resourceStream.CopyTo(tempStream)
        End Using
      End If

      Return tempFilePath

    Catch ex As Exception
      ' Any failure, including a missing resource or an I/O error, is rethrown with a fixed prefix
      ' and the chained inner messages, and the original exception is kept as the inner exception.
      Throw New Exception("Unable to load default LegHistory template. " & Util.ChainedMessage(ex), ex)
    End Try
  End Function
End Class
