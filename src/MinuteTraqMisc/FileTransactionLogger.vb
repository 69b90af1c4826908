' Records file operations as tab-separated text lines in memory and appends them to a per-day log
' file on request. LogDelete, LogMove and LogUpdate all go through LogOperation, and nothing
' reaches disk until WriteLogToDisk is called, so the buffer grows across calls until then.
Imports System.IO

Public Class FileTransactionLogger
    Implements IFileTransactionLogger

    Private mLogLines As Text.StringBuilder
    Private mUsername As String
    Private mLocalFileHelperService As ILocalFileHelperService

    Public Sub New(localFileService As ILocalFileHelperService, currentUserName As String)
        mUsername = currentUserName
        mLocalFileHelperService = localFileService
        mLogLines = New Text.StringBuilder
        ' An empty user name is replaced so each line still has a user column.
        If M2Common.Util.IsNullOrEmpty(mUsername) Then mUsername = "*NO_USER*"
    End Sub

    ''' <summary>
    ''' Fields are time, user, operation, first path, then the second path only when non-empty; a
    ''' move writes five tab-separated fields, a delete four.
    ''' </summary>
    Private Sub LogOperation(ByVal operation As String, ByVal file1 As String, Optional ByVal file2 As String = "")
        mLogLines.Append(DateTime.Now.ToLongTimeString()).Append(vbTab).Append(mUsername).Append(vbTab).Append(operation)
        mLogLines.Append(vbTab).Append(file1)
        If M2Common.Util.NotNullOrEmpty(file2) Then
            mLogLines.Append(vbTab).Append(file2)
        End If
        mLogLines.AppendLine()
    End Sub

    Public Sub LogDelete(ByVal path As String) Implements IFileTransactionLogger.LogDelete
        LogOperation("Deleted", path, String.Empty)
    End Sub

    Public Sub LogMove(ByVal sourcePath As String, ByVal destinationPath As String) Implements IFileTransactionLogger.LogMove
        LogOperation("Moved", sourcePath, destinationPath)
    End Sub

    Public Sub LogUpdate(ByVal path As String) Implements IFileTransactionLogger.LogUpdate
        LogOperation("Updated", path, String.Empty)
    End Sub

    Public Sub WriteLogToDisk() Implements IFileTransactionLogger.WriteLogToDisk
        Try
            ' The file name uses the current date, so lines flushed after midnight go to the next
            ' day's file; the buffer is cleared only after a successful append, and any failure is
            ' swallowed, keeping the lines for the next call.
            File.AppendAllText(mLocalFileHelperService.GetLogsFolder() & "\FileTransactions_" & DateTime.Now.ToString("yyyy_MM_dd") & ".log", mLogLines.ToString())
            mLogLines.Remove(0, mLogLines.Length)
        Catch
        End Try
    End Sub
End Class
