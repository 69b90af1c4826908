' Groups file adds, updates, deletes, moves and copies so they can be kept or undone together.
' Each Perform call creates a FileTransaction and records it before running it. That transaction
' first moves any file it would overwrite or remove into a temp backup, then does the work. Commit
' deletes the backups in the order the operations ran. Rollback undoes the transactions newest
' first. Each file step is added to an in-memory text log, which is written to a daily log file
' only when Commit or Rollback runs.
Imports System.IO
Imports System.Text

Public Class FileTransactionManager
    'WARNING: The file transaction manager ISN'T concerned with locking.

    Public Enum FileTransactionOperation
        Add
        Update
        Delete
        Move
        Copy
    End Enum

    ''' <summary>
    ''' One recorded operation. OperationPerformed and BackupPerformed record how far Perform got,
    ''' so Rollback undoes only the steps that actually happened.
    ''' </summary>
    Private Class FileTransaction
        Private Operation As FileTransactionOperation
        Private FilePath As String
        Private NewPath As String
        Private BackupPath As String
        Private OperationPerformed As Boolean
        Private BackupPerformed As Boolean
        Private moManager As FileTransactionManager

        Public Sub New(Operation As FileTransactionOperation, oManager As FileTransactionManager)
            Me.Operation = Operation
            moManager = oManager
        End Sub


        Public Sub Perform(Operation As FileTransactionOperation, FilePath As String, NewPath As String, FileData() As Byte)
            Me.Operation = Operation
            Me.FilePath = FilePath
            Me.NewPath = NewPath

            Dim sBackupPath As String
            ' Move and Copy back up the destination, because that is the file they replace. The
            ' other operations back up the file at FilePath itself.
            If Me.Operation = FileTransactionOperation.Move OrElse Me.Operation = FileTransactionOperation.Copy Then
                sBackupPath = NewPath
            Else
                sBackupPath = FilePath
            End If

            If Util.NotNullOrEmpty(sBackupPath) AndAlso System.IO.File.Exists(sBackupPath) Then
                ' The backup is moved, not copied. So for Update, the path is empty before the new
                ' bytes are written. For Delete, the file is already gone before the delete step
                ' runs.
                BackupPath = moManager.GetTempTransactionFile()
                MoveFileAndLog(sBackupPath, BackupPath, True)
                BackupPerformed = True
            End If

            'Attempt to perform.
            Select Case Me.Operation
                Case FileTransactionOperation.Add
                    CreateFileAndLog(Me.FilePath, FileData)

                Case FileTransactionOperation.Update
                    'Already backed up. Overwrite.
                    CreateFileAndLog(Me.FilePath, FileData)

                Case FileTransactionOperation.Delete
                    'Already backed up. Delete
                    DeleteFileAndLog(Me.FilePath)

                Case FileTransactionOperation.Move
                    'Already backed up. Move original
                    'Ensure that target directory exists.
                    CreateDirectoryIfNotExists(Me.NewPath)
                    MoveFileAndLog(Me.FilePath, Me.NewPath, True)

                Case FileTransactionOperation.Copy
                    'Already backed up. Move to new path.
                    'Ensure that target directory exists.
                    CreateDirectoryIfNotExists(Me.NewPath)
                    CopyFileAndLog(Me.FilePath, Me.NewPath, True)

                Case Else
                    Throw New Exception("Invalid File Transaction Operation handed to Perform function.")
            End Select

            ' Set only if the Select finished without an exception, so a failed step leaves it
            ' False.
            OperationPerformed = True

        End Sub

        Public Sub Commit()
            'If we made it here, delete backup if there is one.
            If BackupPerformed Then
                DeleteFileAndLog(BackupPath)
            End If
        End Sub

        Public Sub Rollback()
            ' Errors are ignored so that every remaining restore step is still tried, even if one
            ' of them fails.
            On Error Resume Next
            'Operation failed. Reset each action as best we can.
            Select Case Operation
                Case FileTransactionOperation.Add
                    If OperationPerformed Then
                        'If we actually did something before we died
                        DeleteFileAndLog(FilePath)
                    End If
                    If BackupPerformed Then
                        MoveFileAndLog(BackupPath, FilePath, True)
                    End If

                Case FileTransactionOperation.Update
                    'Overwrite whatever we did with its backup.
                    If BackupPerformed Then
                        MoveFileAndLog(BackupPath, FilePath, True)
                    ElseIf OperationPerformed Then
                        DeleteFileAndLog(FilePath)
                    End If

                Case FileTransactionOperation.Delete
                    If BackupPerformed Then
                        MoveFileAndLog(BackupPath, FilePath, True)
                    End If

                Case FileTransactionOperation.Move
                    ' The moved file must leave NewPath before the backup is put back there.
                    ' Otherwise restoring the backup would overwrite it, and then the move-back
                    ' would carry the wrong file.
                    If OperationPerformed Then
                        MoveFileAndLog(NewPath, FilePath, True)
                    End If
                    If BackupPerformed Then
                        MoveFileAndLog(BackupPath, NewPath, True)
                    End If

                Case FileTransactionOperation.Copy
                    'MASSIVE COPIES (BACKUP) possible
                    If BackupPerformed Then
                        ' The backup overwrites the copy at NewPath, which brings back the file
                        ' that was there before. With no backup, the destination did not exist, so
                        ' only the copy is deleted.
                        MoveFileAndLog(BackupPath, NewPath, True)
                    Else
                        If OperationPerformed Then
                            DeleteFileAndLog(NewPath)
                        End If
                    End If
            End Select

            If BackupPerformed Then
                System.IO.File.Delete(BackupPath)
            End If
        End Sub

        Private Sub DeleteFileAndLog(sFile As String)
            moManager.LogFileOperation("Deleted", sFile)
            File.Delete(sFile)
        End Sub
        Private Sub MoveFileAndLog(sPathFrom As String, sPathTo As String, fOverwrite As Boolean)
            moManager.LogFileOperation("Moved", sPathFrom, sPathTo)
            M2Common.Util.MoveFile(sPathFrom, sPathTo, fOverwrite)
        End Sub

        Private Sub CopyFileAndLog(sPathFrom As String, sPathTo As String, fOverwrite As Boolean)
            moManager.LogFileOperation("Copied", sPathFrom, sPathTo)
            File.Copy(sPathFrom, sPathTo, fOverwrite)
        End Sub

        Private Sub CreateFileAndLog(sFile As String, aData As Byte())
            moManager.LogFileOperation("Created", sFile)
            File.WriteAllBytes(FilePath, aData)
        End Sub

        Private Shared Sub CreateDirectoryIfNotExists(filePath As String)
            Dim directoryPath As String = System.IO.Path.GetDirectoryName(filePath)
            If Not Directory.Exists(directoryPath) Then
                ' CreateDirectory also creates any missing parent folders.
                Directory.CreateDirectory(directoryPath)
            End If
        End Sub

    End Class

    ''' <summary>
    ''' Holds the transactions in the order they were performed. Commit and Rollback both empty it,
    ''' so one manager can be reused for several batches.
    ''' </summary>
    Private moLog As New System.Collections.ArrayList
    Private moLogger As IFileTransactionLogger
    ''' <summary>
    ''' Log lines collect here until WriteLog runs.
    ''' </summary>
    Dim sbLog As New StringBuilder(200000)

    Public Sub New(oLogger As IFileTransactionLogger)
        moLogger = oLogger
    End Sub

    Public ReadOnly Property Logger As IFileTransactionLogger
        Get
            Return moLogger
        End Get
    End Property

    Public Sub Perform(Operation As FileTransactionOperation, FilePath As String, NewPath As String, FileData As Byte())
        Dim oFileTransaction As New FileTransaction(Operation, Me)
        ' The transaction is recorded before it runs, so one that throws partway is still undone
        ' by Rollback, using its flags.
        moLog.Add(oFileTransaction)
        oFileTransaction.Perform(Operation, FilePath, NewPath, FileData)

    End Sub

    Public Sub PerformAdd(DestinationFilePath As String, SourceFileData() As Byte)
        Perform(FileTransactionOperation.Add, DestinationFilePath, Nothing, SourceFileData)
    End Sub

    Public Sub PerformUpdate(DestinationFilePath As String, SourceFileData() As Byte)
        Perform(FileTransactionOperation.Update, DestinationFilePath, Nothing, SourceFileData)
    End Sub

    Public Sub PerformDelete(FilePath As String)
        Perform(FileTransactionOperation.Delete, FilePath, Nothing, Nothing)
    End Sub

    Public Sub PerformMove(SourcePath As String, DestinationPath As String)
        Perform(FileTransactionOperation.Move, SourcePath, DestinationPath, Nothing)
    End Sub
    Public Sub PerformCopy(SourcePath As String, DestinationPath As String)
        Perform(FileTransactionOperation.Copy, SourcePath, DestinationPath, Nothing)
    End Sub

    Public Sub Commit()
        'Commit backup actions performed.
        For Each oFileTransaction As FileTransaction In moLog
            oFileTransaction.Commit()
        Next
        moLog.Clear()
        WriteLog()
    End Sub

    Public Sub Rollback()
        'Rollback in reverse order.
        For index As Integer = moLog.Count - 1 To 0 Step -1
            Dim oFileTransaction As FileTransaction
            oFileTransaction = moLog.Item(index)
            oFileTransaction.Rollback()
        Next
        moLog.Clear()
        WriteLog()
    End Sub

    ''' <summary>
    ''' Appends one tab-separated line: time, user name or *NO_USER*, operation, first path, second
    ''' path. The second path is empty when none is given.
    ''' </summary>
    Private Sub LogFileOperation(sOperation As String, sFile1 As String, Optional sFile2 As String = "")
        sbLog.Append(DateTime.Now.ToLongTimeString)
        sbLog.Append(vbTab)
        If Logger.CurrentTransactionUser IsNot Nothing Then
            sbLog.Append(Logger.CurrentTransactionUser.UserName)
        Else
            sbLog.Append("*NO_USER*")
        End If
        sbLog.Append(vbTab)
        sbLog.Append(sOperation)
        sbLog.Append(vbTab)
        sbLog.Append(sFile1)
        sbLog.Append(vbTab)
        sbLog.Append(sFile2)
        sbLog.Append(vbCrLf)

    End Sub

    Private Sub WriteLog()
        Try
            ' The file is named FileTransactions_yyyy_MM_dd.log in LogDirectory, so all batches
            ' from one day go into one file. The buffer is cleared only after a successful append,
            ' so if the write fails, those lines are kept and sent with the next write.
            System.IO.File.AppendAllText(moLogger.LogDirectory.TrimEnd("\"c) & "\FileTransactions_" & Date.Now.ToString("yyyy_MM_dd") & ".log", sbLog.ToString)
            sbLog.Clear()
        Catch
            'Do nothin'.
        End Try
    End Sub

    Public Function GetTempTransactionFile() As String
        ' Builds the name from the temp directory, the current user's ID and a random file name,
        ' so users do not collide. This needs CurrentTransactionUser to be set.
        Return Logger.TempFileDirectory.TrimEnd("\"c) & "\" & Logger.CurrentTransactionUser.UserID & "-" & System.IO.Path.GetRandomFileName
    End Function

End Class
