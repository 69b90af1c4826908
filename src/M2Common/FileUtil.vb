' Copies, moves and writes files while reporting progress through optional success and failure
' callbacks. Copy writes the source to a ".temp" sibling of the destination and then moves that
' file into place, so the destination is replaced only after the whole copy exists. Move builds on
' Copy and deletes the source afterwards. The shared helpers create an instance without callbacks
' for one-off calls.
Imports System.IO
Imports log4net

Public Class FileUtil

    Private mfnLogSuccess As Action(Of Date, String)
    Private mfnLogFail As Action(Of Date, String)

    Public Shared Sub PerformMove(ByVal sSource As String, ByVal sDest As String)
        Dim oMover As New FileUtil()

        oMover.Move(sSource, sDest)
    End Sub

    Public Shared Sub PerformCopy(ByVal sSource As String, ByVal sDest As String)
        Dim oCopier As New FileUtil()

        oCopier.Copy(sSource, sDest)
    End Sub

    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub

    Public Sub New(ByVal fnLogSuccess As Action(Of Date, String), fnLogFail As Action(Of Date, String))
        MyBase.New()
        mfnLogSuccess = fnLogSuccess
        mfnLogFail = fnLogFail
    End Sub

    ''' <summary>
    ''' For example, C:\out\a.txt becomes C:\out\a.txt.temp, which sits in the same folder as the
    ''' destination.
    ''' </summary>
    Private Function ToTempFilename(ByVal sOriginalPath As String)
        Return sOriginalPath & ".temp"
    End Function

    Private Sub Log(ByVal sMessage As String)
        If mfnLogSuccess IsNot Nothing Then
            mfnLogSuccess(Date.Now, sMessage)
        End If
    End Sub


    Private Sub LogError(ByVal sMessage As String)
        If mfnLogFail IsNot Nothing Then
            mfnLogFail(Date.Now, sMessage)
        End If
    End Sub

    Public Function Copy(ByVal sSourcePath As String, ByVal sDestPath As String) As String
        Dim sTemp As String = String.Empty

        Try
            sTemp = ToTempFilename(sDestPath)

            ' A temp file left behind by an earlier failed attempt is removed first, so the new
            ' copy starts from nothing.
            If IO.File.Exists(sTemp) = True Then
                Log("Deleting temporary file " & sTemp)
                IO.File.Delete(sTemp)
            End If

            Util.CopyFile(sSourcePath, sTemp, False)
        Catch ex As Exception
            LogError("Unable to copy " & sSourcePath & " to " & sTemp)
            Throw ex
        End Try

        Try
            ' The destination only changes at this step; if the copy above fails, the existing
            ' destination is left untouched.
            Util.MoveFile(sTemp, sDestPath, True)
            Log("Finished copying " & sSourcePath & " to " & sDestPath)
        Catch ex As Exception
            LogError("Unable to copy " & sSourcePath & " to " & sDestPath)
            Throw ex
        End Try

        Return sDestPath
    End Function

    Public Sub Move(ByVal sSource As String, ByVal sDestination As String)
        Copy(sSource, sDestination)
        ' The source is deleted only after Copy returned without throwing, so a failed copy keeps
        ' the source in place.
        Util.DeleteFile(sSource, 3, 100, True)
    End Sub


    Public Sub WriteAllText(ByVal sPath As String, ByVal sText As String)
        Try
            ' String.Intern returns one shared instance for equal strings, so every write in this
            ' process to the same path (after trimming and upper-casing) locks the same object and
            ' writes are serialised, e.g. " c:\a.txt" and "C:\A.TXT".
            SyncLock String.Intern(sPath.Trim().ToUpper())
                Log("Writing text to " & sPath)
                IO.File.WriteAllText(sPath, sText)
                Log("Finished writing text to " & sPath)
            End SyncLock
        Catch ex As Exception
            LogError("Error writing text to " & sPath)
            Throw ex
        End Try
    End Sub
End Class
