' Copies a prepared archive folder tree onto a disc through the XPBurn CD object, mirroring burn
' progress in lblStatus and pbMain. It also fetches media files over HTTP with retries, pulls
' records from the server in batches of 50 IDs, and writes the autorun, stylesheet and default
' HTML files for the disc. AddingArchiveFilesToCD maps every staged file to a disc path relative
' to sArchiveDirectory. BurnComplete then disposes of CD and creates a fresh one so another burn
' can follow. Option Compare Text makes plain string comparisons in this file case-insensitive.
Option Compare Text

Imports M2Common.DB_1_0
Imports MinuteTraqMisc
Imports ElteVia
Imports ElteVia.PresentationModels
Imports ElteVia.PresentationModels.MediaModels
Imports ElteVia.PresentationModels.DocumentModels
Imports ElteVia.RemoteClient

Partial Public Class frmArchiveCD
    Inherits MinuteTraq.GarnoDor.Controls.Form

#Region "Global Variables"
    
    'Directories
    Private AttachmentsDir As String
    ''' <summary>
    ''' Subfolder suffix appended to a section folder (Resolutions, Minutes, Agendas, Legal Notices,
    ''' Communications); that section's files are staged only when this subfolder exists.
    ''' </summary>
    Private sDocPath As String
    ''' <summary>
    ''' Logo folder path, appended directly to sArchiveDirectory when the logo files are staged.
    ''' </summary>
    Private sLogoPath As String

    ''' <summary>
    ''' Cache for GetOrLoadMediaRecords; it is filled on first use and then returned as is.
    ''' </summary>
    Dim mAllMediaRecords As MediaListView()

    ''' <summary>
    ''' Progress bar for the burn, set to whole percentages from 0 to 100 by AddProgress and
    ''' BlockProgress.
    ''' </summary>
    Friend WithEvents pbMain As Infragistics.Win.UltraWinProgressBar.UltraProgressBar

#End Region

#Region "CD Burn Event Handlers"
    'This event is called when Preparingburn operation starts.
    Private Sub AddingArchiveFilesToCD()
        ' Add files to archive content
        If System.IO.Directory.Exists(sArchiveDirectory) Then
            ' Reused by every loop below; each file's disc path is its full path with the
            ' sArchiveDirectory prefix cut off and a leading backslash added.
            Dim sFile As String

            For Each sFile In System.IO.Directory.GetFiles(sArchiveDirectory)
                ' The mapping expects sArchiveDirectory to end with a separator, e.g. root
                ' "C:\Arch\" and file "C:\Arch\index.html" give disc path "\index.html".
                CD.AddFile(sFile, "\" & sFile.Remove(0, sArchiveDirectory.Length))
            Next

            ' Logos (not html or xml)
            If System.IO.Directory.Exists(sArchiveDirectory & sLogoPath) Then
                For Each sFile In System.IO.Directory.GetFiles(sArchiveDirectory & sLogoPath)
                    ' Forward slashes from the folder constants become backslashes, so the disc
                    ' path uses one separator style.
                    CD.AddFile(sFile, "\" & sFile.Remove(0, sArchiveDirectory.Length).Replace("/", "\"))
                Next
            End If

            ' Media  - Remove Folder(Name is Media number)
            If System.IO.Directory.Exists(sArchiveDirectory & MediaDir) Then
                Dim sFolder As String
                ' Only one level of media subfolders is walked, and the subfolder name stays in
                ' the disc path, e.g. "C:\Arch\<media>\12\v.mp4" lands under "\<media>\12\".
                For Each sFolder In System.IO.Directory.GetDirectories(sArchiveDirectory & MediaDir)

                    For Each sFile In System.IO.Directory.GetFiles(sFolder)
                        CD.AddFile(sFile, "\" & sFile.Remove(0, sArchiveDirectory.Length).Replace("/", "\"))
                    Next
                Next

                ' Files sitting directly in the media folder are added after the per-record
                ' subfolders.
                For Each sFile In System.IO.Directory.GetFiles(sArchiveDirectory & MediaDir)
                    CD.AddFile(sFile, "\" & sFile.Remove(0, sArchiveDirectory.Length).Replace("/", "\"))
                Next

            End If

            ' Attachments
            If System.IO.Directory.Exists(sArchiveDirectory & AttachmentsDir) Then
                For Each sFile In System.IO.Directory.GetFiles(sArchiveDirectory & AttachmentsDir)
                    CD.AddFile(sFile, "\" & sFile.Remove(0, sArchiveDirectory.Length).Replace("/", "\"))
                Next
            End If

            ' Meetings
            If System.IO.Directory.Exists(sArchiveDirectory & MeetingsDir) Then
                For Each sFile In System.IO.Directory.GetFiles(sArchiveDirectory & MeetingsDir)
                    CD.AddFile(sFile, "\" & sFile.Remove(0, sArchiveDirectory.Length).Replace("/", "\"))
                Next
            End If

            ' Resolutions
            If System.IO.Directory.Exists(sArchiveDirectory & ResolutionsDir & sDocPath) Then
              
                ' Top-level resolution files are added only when the sDocPath subfolder exists,
                ' because the If above tests that subfolder and not the section folder itself.
                For Each sFile In System.IO.Directory.GetFiles(sArchiveDirectory & ResolutionsDir)
                    CD.AddFile(sFile, "\" & sFile.Remove(0, sArchiveDirectory.Length).Replace("/", "\"))
                Next

                ' The files in the document subfolder keep that subfolder in their disc path.
                For Each sFile In System.IO.Directory.GetFiles(sArchiveDirectory & ResolutionsDir & sDocPath)
                    CD.AddFile(sFile, "\" & sFile.Remove(0, sArchiveDirectory.Length).Replace("/", "\"))
                Next
            End If

            ' Minutes
            If System.IO.Directory.Exists(sArchiveDirectory & MinutesDir & sDocPath) Then
                ' Same two-step pattern as Resolutions: the section's own files first, then its
                ' sDocPath subfolder.
                For Each sFile In System.IO.Directory.GetFiles(sArchiveDirectory & MinutesDir)
                    CD.AddFile(sFile, "\" & sFile.Remove(0, sArchiveDirectory.Length).Replace("/", "\"))
                Next

                For Each sFile In System.IO.Directory.GetFiles(sArchiveDirectory & MinutesDir & sDocPath)
                    CD.AddFile(sFile, "\" & sFile.Remove(0, sArchiveDirectory.Length).Replace("/", "\"))
                Next
            End If

            ' Agendas
            If System.IO.Directory.Exists(sArchiveDirectory & AgendasDir & sDocPath) Then
                ' Agendas follow the same two-step pattern, gated on the sDocPath subfolder.
                For Each sFile In System.IO.Directory.GetFiles(sArchiveDirectory & AgendasDir)
                    CD.AddFile(sFile, "\" & sFile.Remove(0, sArchiveDirectory.Length).Replace("/", "\"))
                Next

                For Each sFile In System.IO.Directory.GetFiles(sArchiveDirectory & AgendasDir & sDocPath)
                    CD.AddFile(sFile, "\" & sFile.Remove(0, sArchiveDirectory.Length).Replace("/", "\"))
                Next
            End If


            ' Legal Notices
            If System.IO.Directory.Exists(sArchiveDirectory & LegalNoticesDir & sDocPath) Then
                ' Legal notices follow the same two-step pattern, gated on the sDocPath subfolder.
                For Each sFile In System.IO.Directory.GetFiles(sArchiveDirectory & LegalNoticesDir)
                    CD.AddFile(sFile, "\" & sFile.Remove(0, sArchiveDirectory.Length).Replace("/", "\"))
                Next

                For Each sFile In System.IO.Directory.GetFiles(sArchiveDirectory & LegalNoticesDir & sDocPath)
                    CD.AddFile(sFile, "\" & sFile.Remove(0, sArchiveDirectory.Length).Replace("/", "\"))
                Next
            End If

            ' Public Hearings
            If System.IO.Directory.Exists(sArchiveDirectory & PublicHearingsDir) Then
                ' Public hearings have no document subfolder, so only the folder's own files are
                ' staged.
                For Each sFile In System.IO.Directory.GetFiles(sArchiveDirectory & PublicHearingsDir)
                    CD.AddFile(sFile, "\" & sFile.Remove(0, sArchiveDirectory.Length).Replace("/", "\"))
                Next
            End If

            '' Communications
            If System.IO.Directory.Exists(sArchiveDirectory & CommunicationsDir & sDocPath) Then
                ' Communications follow the same two-step pattern, gated on the sDocPath
                ' subfolder.
                For Each sFile In System.IO.Directory.GetFiles(sArchiveDirectory & CommunicationsDir)
                    CD.AddFile(sFile, "\" & sFile.Remove(0, sArchiveDirectory.Length).Replace("/", "\"))
                Next

                For Each sFile In System.IO.Directory.GetFiles(sArchiveDirectory & CommunicationsDir & sDocPath)
                    CD.AddFile(sFile, "\" & sFile.Remove(0, sArchiveDirectory.Length).Replace("/", "\"))
                Next
            End If

            '' XMl
            If System.IO.Directory.Exists(sArchiveDirectory & sXMLPath) Then
                ' XML files are added last, from sXMLPath under the archive root.
                For Each sFile In System.IO.Directory.GetFiles(sArchiveDirectory & sXMLPath)
                    CD.AddFile(sFile, "\" & sFile.Remove(0, sArchiveDirectory.Length).Replace("/", "\"))
                Next
            End If

        End If

    End Sub

    ''' <summary>
    ''' Burn-start handler; it only updates the status text.
    ''' </summary>
    Private Sub Preparingburn(ByVal estimatedTime As Integer)
        lblStatus.Text = "Preparing Copy to CD..."
    End Sub

    ''' <summary>
    ''' Converts step counts to a percentage, e.g. 3 of 4 steps gives 3/4*100 = 75. CInt rounds the
    ''' result to a whole number for the bar.
    ''' </summary>
    Private Sub AddProgress(ByVal nCompletedSteps As Integer, ByVal nTotalSteps As Integer)
        lblStatus.Text = "Preparing to Copy to CD..."
        ' The division is done in floating point, so early steps are not truncated to 0 as integer
        ' division would do.
        pbMain.Value = CInt(nCompletedSteps / nTotalSteps * 100.0)
    End Sub


    'This event is called during copying to the CD.
    Private Sub BlockProgress(ByVal nCompletedSteps As Integer, ByVal nTotalSteps As Integer)
        ' Shows the raw block counts as text while the bar shows the same ratio as a percentage.
        lblStatus.Text = "Copying Blocks... - " & nCompletedSteps & " / " & nTotalSteps
        pbMain.Value = CInt(nCompletedSteps / nTotalSteps * 100.0)
    End Sub

    'This event is called before closing the disc.
    Private Sub ClosingDisc(ByVal estimatedTime As Integer)
        ' Disc-closing handler; it only changes the status text.
        lblStatus.Text = "Closing CD..."

    End Sub

    ''' <summary>
    ''' Runs when the burn finishes. It releases the current burner and builds a new XPBurnCD, so a
    ''' later burn in this form starts with an empty file list.
    ''' </summary>
    Private Sub BurnComplete(ByVal status As UInt32)
        'Clear the CD Burner object 
        CD.clear()
        ' Files are cleared before Close, so nothing staged for this burn carries over.
        CD.Close()

        'release the Com Object reference
        CD = Nothing
        ' A new instance replaces the released one; any later AddFile call needs CD to be
        ' non-Nothing.
        CD = New XPBurn.XPBurnCD
        lblStatus.Text = "Burn Completed."
        ' Clears the running flag before RefreshControls, so the controls are refreshed for the
        ' idle state.
        mfRunning = False
        RefreshControls(False)
        cmdCDBack.Text = "Done"
    End Sub

#End Region

#Region "Methods From Routines"

#Region "Media Utilities"
    ''' <summary>
    ''' Returns the full media list, loading it from the remote media service only when the cache is
    ''' Nothing. An empty filter is passed, so every media record the service returns is kept for
    ''' the form's lifetime.
    ''' </summary>
    Private Function GetOrLoadMediaRecords() As MediaListView()

        If (Me.mAllMediaRecords Is Nothing) Then
            'get all records
            Dim mediaSvc = New MediaPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)
            Me.mAllMediaRecords = mediaSvc.GetList(New MinuteTraqMisc.FilterModel.MediaListFilter())

        End If

        Return Me.mAllMediaRecords

    End Function

    ''' <summary>
    ''' Looks up the media record's detail, builds a title, and runs DownloadVideoWithWorker on a
    ''' background worker behind a modal progress dialog. It returns quietly when the record has no
    ''' download URLs.
    ''' </summary>
    Private Sub DownloadMedia(ByVal oMedia As MediaRow,
                              ByVal sLocalPath As String)

        Dim mediaRecord As MediaRecordingView

        Dim mediaSvc = New MediaPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)
        ' A fresh remote service is created per call; the connection state is read lazily through
        ' the lambda.
        mediaRecord = mediaSvc.GetDetailModel(oMedia.MediaID)

        ' Exits when the detail is missing or has no URL info, so DownloadVideoWithWorker can
        ' assume at least one download URL.
        If (mediaRecord Is Nothing OrElse mediaRecord.URLInfo Is Nothing OrElse mediaRecord.URLInfo.DownloadURLS Is Nothing OrElse Not mediaRecord.URLInfo.DownloadURLS.Any()) Then Exit Sub

        Dim title As String = ""
        If (mediaRecord.Meeting IsNot Nothing) Then
            ' Meeting media get a title from the meeting date, group and type.
            title = String.Format("Video {0} - {1} - {2}", mediaRecord.Meeting.Date.ToString("MM/dd/yyyy hh:mm tt"), mediaRecord.Meeting.MeetingGroup.IDorName, mediaRecord.Meeting.Type.IDorName)
        End If
        ' Event is checked after Meeting, so when both are present the event title wins; a Nothing
        ' event title falls back to "Media #<id>".
        If (mediaRecord.Event IsNot Nothing) Then
            title = If(mediaRecord.Event.Title, "Media #" & oMedia.MediaID)
        End If

        Dim wkr0 = New BackgroundWorkerWithProgress(Nothing)
        Dim dlgProgress = New frmGPProgress("Downloading " & title, wkr0, 2, 10)

        ' The download runs in DoWork, and the worker reports its text progress to the dialog.
        AddHandler wkr0.DoWork, Sub(sender, e) DownloadVideoWithWorker(mediaRecord, sLocalPath, CType(sender, BackgroundWorkerWithProgress))
        AddHandler wkr0.RunWorkerCompleted, Sub(sender, e)

                                            End Sub

        ' ShowDialog blocks until the dialog closes, so the caller continues only after the
        ' download has ended.
        dlgProgress.ShowDialog(Me)

    End Sub


    ''' <summary>
    ''' Tries the download URLs from best to worst, with up to 5 attempts each, and stops at the
    ''' first success. Failures are only reported through the worker, never thrown, so the caller
    ''' cannot tell success from total failure.
    ''' </summary>
    Private Sub DownloadVideoWithWorker(ByVal mediaView As MediaRecordingView, ByVal sLocalPath As String, ByVal wkr As BackgroundWorkerWithProgress)

        'Get the best download url
        Dim urls As List(Of MediaURL) = mediaView.URLInfo.DownloadURLS
        ' Score = 10000 for mp4 plus AspectHeight (0 when absent). For example, mp4 at 720 scores
        ' 10720 and webm at 1080 scores 1080, so any mp4 is tried before any other format.
        Dim sortedUrls As List(Of MediaURL) =
            urls _
            .OrderByDescending(
                Function(x) (If(x.Format.ToLower() = "mp4", 10000, 0) + If(x.AspectHeight, 0))).ToList
        Dim downloadSuccessful As Boolean = False
        ' After a success the inner loop exits, and the check at the top of the next pass leaves
        ' the method.
        For Each sMediaUrl As MediaURL In sortedUrls
            'Download the file
            If (downloadSuccessful) Then Exit Sub

            ' The attempt counter restarts for every URL, giving each URL up to 5 tries.
            Dim attemptNumber As Integer = 1
            Do
                If downloadSuccessful Then Exit Do
                Try
                    Using client As New Net.WebClient
                        Dim sMessage As String = String.Format("Attempt {0}: Downloading {1}", attemptNumber, sMediaUrl.URL)
                        ' Forces the file extension to match the URL's format, e.g. "C:\v\clip"
                        ' with format "mp4" becomes "C:\v\clip.mp4". The change persists for later
                        ' attempts and URLs, so another format may be appended after it.
                        If Not sLocalPath.ToLower.EndsWith("." & sMediaUrl.Format.ToLower) Then
                            sLocalPath = sLocalPath.TrimEnd("."c) & "." & sMediaUrl.Format.Trim("."c)
                        End If

                        wkr.ReportProgress(sMessage)
                        ' DownloadFile blocks this worker thread until the whole file is written
                        ' or an exception is raised.
                        client.DownloadFile(sMediaUrl.URL, sLocalPath)
                    End Using

                    ' Reached only when DownloadFile did not throw.
                    downloadSuccessful = True
                Catch ex As Exception
                    ' Errors are swallowed after reporting, so the loop goes on to the next
                    ' attempt.
                    wkr.ReportProgress("Download error: " & ex.Message)
                End Try

                attemptNumber += 1
            Loop While attemptNumber <= 5
        Next

    End Sub

    ''' <summary>
    ''' Finds the cached media entry for the row's MediaID and returns its best-quality download
    ''' file, or Nothing when no entry matches.
    ''' </summary>
    Private Function GetDataFileFromMediaRow(ByVal mediaRow As MediaRow) As DataFileModel
        Dim list = GetOrLoadMediaRecords()
        Dim findMedia As MediaListView = list.FindByID(mediaRow.MediaID)
        If (findMedia Is Nothing) Then Return Nothing

        Return findMedia.BestQualityDownloadFile

    End Function

#End Region


    'Donot disable ProjectTab & Tab (this requires to comeback after burning completes)
    Private Sub DownloadResolutions(ByVal tbResolution As DataTable)
        ' Collects ResolutionID from the current rows only, and Distinct makes repeated IDs get
        ' fetched once.
        Dim lResolutionIDs As List(Of Object) = CType(M2Common.Util.ColumnToList(tbResolution.Columns("ResolutionID"), "", DataViewRowState.CurrentRows, DataRowVersion.Default), List(Of Object)).Distinct.ToList
        If lResolutionIDs.Any Then
            Dim lResolutionIDs_ToGet As New List(Of Long)
            Dim nBatchSize = 50
            ' IDs are gathered into batches and a batch is sent at 50 or at the last index. For
            ' example, 120 IDs give three calls, with status "50 of 120", "100 of 120" and "120 of
            ' 120".
            For nResolution As Long = 0 To lResolutionIDs.Count - 1
                Dim nResolutionID As Long = CLng(lResolutionIDs(CInt(nResolution)))
                lResolutionIDs_ToGet.Add(nResolutionID)

                If nResolution = lResolutionIDs.Count - 1 OrElse lResolutionIDs_ToGet.Count >= nBatchSize Then
                    Dim sStatus As String = String.Format("Downloading Documents ... {0} of {1}", nResolution + 1, lResolutionIDs.Count)
                    SetUpdateStatus(dStatusBarPercentage, sStatus)

                    Dim sResolutionIDs As String = M2Common.Util.ToCSV(lResolutionIDs_ToGet.ToArray)
                    ' The batch goes to the server as one comma-separated ID string.
                    Main.Data.ResolutionGet_FromIDList(sResolutionIDs)

                    ' The batch is cleared after each call, so no ID is sent twice.
                    lResolutionIDs_ToGet.Clear()
                End If
            Next
        End If
    End Sub

    'Donot disable ProjectTab & Tab (this requires to comeback after burning completes)
    Private Sub DownloadMinutes(ByVal tbMinutes As DataTable)
        ' Same batching as DownloadResolutions: distinct MinutesID values from current rows, sent
        ' in groups of up to 50.
        Dim lMinutesIDs As List(Of Object) = CType(M2Common.Util.ColumnToList(tbMinutes.Columns("MinutesID"), "", DataViewRowState.CurrentRows, DataRowVersion.Default), List(Of Object)).Distinct.ToList
        If lMinutesIDs.Any Then
            Dim lMinutesIDs_ToGet As New List(Of Long)
            Dim nBatchSize = 50
            For nMinutes As Long = 0 To lMinutesIDs.Count - 1
                Dim nMinutesID As Long = CLng(lMinutesIDs(CInt(nMinutes)))
                lMinutesIDs_ToGet.Add(nMinutesID)

                If nMinutes = lMinutesIDs.Count - 1 OrElse lMinutesIDs_ToGet.Count >= nBatchSize Then
                    Dim sStatus As String = String.Format("Downloading Minutes ... {0} of {1}", nMinutes + 1, lMinutesIDs.Count)
                    SetUpdateStatus(dStatusBarPercentage, sStatus)

                    Dim sMinutesIDs As String = M2Common.Util.ToCSV(lMinutesIDs_ToGet.ToArray)
                    ' This overload passes no filter.
                    Main.Data.MinutesGet_FromIDList(sMinutesIDs)

                    lMinutesIDs_ToGet.Clear()
                End If
            Next
        End If
    End Sub

    'Donot disable ProjectTab & Tab (this requires to comeback after burning completes)
    Private Sub DownloadMinutes(ByVal oaMinutes As M2Common.DB_1_0.MinutesRow(), Optional ByVal Filter As String = Nothing)
        ' Overload for typed rows; unlike the DataTable version, it does not remove duplicate IDs,
        ' and it forwards Filter with each batch.
        If oaMinutes Is Nothing OrElse oaMinutes.Length = 0 Then Exit Sub

        Dim lMinutesIDs As New List(Of Object)
        For Each oMinutes In oaMinutes
            lMinutesIDs.Add(oMinutes.MinutesID)
        Next
        Dim lMinutesIDs_ToGet As New List(Of Long)
        Dim nBatchSize = 50
        For nMinutes As Integer = 0 To lMinutesIDs.Count - 1
            Dim nMinutesID As Long = CLng(lMinutesIDs(nMinutes))
            lMinutesIDs_ToGet.Add(nMinutesID)

            If nMinutes = lMinutesIDs.Count - 1 OrElse lMinutesIDs_ToGet.Count >= nBatchSize Then
                Dim sStatus As String = String.Format("Downloading Minutes ... {0} of {1}", nMinutes + 1, lMinutesIDs.Count)
                SetUpdateStatus(dStatusBarPercentage, sStatus)

                ' Builds the comma list with String.Join instead of ToCSV, producing e.g. "4,9,17"
                ' for a batch of three.
                Dim sMinutesIDs As String = String.Join(",", lMinutesIDs_ToGet.Select(Function(x) x.ToString()).ToArray)
                Main.Data.MinutesGet_FromIDList(sMinutesIDs, Filter)

                lMinutesIDs_ToGet.Clear()
            End If
        Next
    End Sub


    'Donot disable ProjectTab & Tab (this requires to comeback after burning completes)
    Private Sub DownloadAgendas(ByVal tbAgenda As DataTable)
        ' Distinct AgendaID values from current rows, fetched in batches of up to 50 with a
        ' Nothing filter.
        Dim lAgendaIDs As List(Of Object) = CType(M2Common.Util.ColumnToList(tbAgenda.Columns("AgendaID"), "", DataViewRowState.CurrentRows, DataRowVersion.Default), List(Of Object)).Distinct.ToList
        If lAgendaIDs.Any Then
            Dim lAgendaIDs_ToGet As New List(Of Long)
            Dim nBatchSize = 50
            For nAgenda As Long = 0 To lAgendaIDs.Count - 1
                Dim nAgendaID As Long = CLng(lAgendaIDs(CInt(nAgenda)))
                lAgendaIDs_ToGet.Add(nAgendaID)

                If nAgenda = lAgendaIDs.Count - 1 OrElse lAgendaIDs_ToGet.Count >= nBatchSize Then
                    Dim sStatus As String = String.Format("Downloading Agendas ... {0} of {1}", nAgenda + 1, lAgendaIDs.Count)
                    SetUpdateStatus(dStatusBarPercentage, sStatus)

                    Dim sAgendaIDs As String = M2Common.Util.ToCSV(lAgendaIDs_ToGet.ToArray)
                    Main.Data.AgendaGet_FromIDList(sAgendaIDs, Nothing)

                    lAgendaIDs_ToGet.Clear()
                End If
            Next
        End If
    End Sub

    'Donot disable ProjectTab & Tab (this requires to comeback after burning completes)
    Private Sub DownloadAgendas(ByVal oaAgendas As M2Common.DB_1_0.AgendaRow(), Optional ByVal Filter As String = Nothing)
        ' Typed-row overload; it returns at once for Nothing or empty input and keeps duplicate
        ' IDs.
        If oaAgendas Is Nothing OrElse oaAgendas.Length = 0 Then Exit Sub

        Dim lAgendaIDs As New List(Of Object)
        For Each oAgenda In oaAgendas
            lAgendaIDs.Add(oAgenda.AgendaID)
        Next
        Dim lAgendaIDs_ToGet As New List(Of Long)
        Dim nBatchSize = 50
        For nAgenda As Integer = 0 To lAgendaIDs.Count - 1
            Dim nAgendaID As Long = CLng(lAgendaIDs(nAgenda))
            lAgendaIDs_ToGet.Add(nAgendaID)

            If nAgenda = lAgendaIDs.Count - 1 OrElse lAgendaIDs_ToGet.Count >= nBatchSize Then
                Dim sStatus As String = String.Format("Downloading Agendas ... {0} of {1}", nAgenda + 1, lAgendaIDs.Count)
                SetUpdateStatus(dStatusBarPercentage, sStatus)

                Dim sAgendaIDs As String = String.Join(",", lAgendaIDs_ToGet.Select(Function(x) x.ToString()).ToArray)
                ' The optional Filter is sent with every batch.
                Main.Data.AgendaGet_FromIDList(sAgendaIDs, Filter)

                lAgendaIDs_ToGet.Clear()
            End If
        Next
    End Sub

    'Donot disable ProjectTab & Tab (this requires to comeback after burning completes)
    Private Sub DownloadLegalNotices(ByVal tbLegalNotices As DataTable)
        ' Distinct LegalNoticeID values from current rows, fetched in batches of up to 50.
        Dim lLegalNoticeIDs As List(Of Object) = CType(M2Common.Util.ColumnToList(tbLegalNotices.Columns("LegalNoticeID"), "", DataViewRowState.CurrentRows, DataRowVersion.Default), List(Of Object)).Distinct.ToList
        If lLegalNoticeIDs.Any Then
            Dim lLegalNoticeIDs_ToGet As New List(Of Long)
            Dim nBatchSize = 50
            For nLegalNotices As Long = 0 To lLegalNoticeIDs.Count - 1
                Dim nLegalNoticesID As Long = CLng(lLegalNoticeIDs(CInt(nLegalNotices)))
                lLegalNoticeIDs_ToGet.Add(nLegalNoticesID)

                If nLegalNotices = lLegalNoticeIDs.Count - 1 OrElse lLegalNoticeIDs_ToGet.Count >= nBatchSize Then
                    Dim sStatus As String = String.Format("Downloading Legal Notices ... {0} of {1}", nLegalNotices + 1, lLegalNoticeIDs.Count)
                    SetUpdateStatus(dStatusBarPercentage, sStatus)

                    Dim sLegalNoticeIDs As String = M2Common.Util.ToCSV(lLegalNoticeIDs_ToGet.ToArray)
                    Main.Data.LegalNoticeGet_FromIDList(sLegalNoticeIDs)

                    lLegalNoticeIDs_ToGet.Clear()
                End If
            Next
        End If
    End Sub

    'Donot disable ProjectTab & Tab (this requires to comeback after burning completes)
    Private Sub DownloadCommunications(ByVal tbCommunication As DataTable)
        ' Distinct CommunicationID values from current rows, fetched in batches of up to 50.
        Dim lCommunicationIDs As List(Of Object) = CType(M2Common.Util.ColumnToList(tbCommunication.Columns("CommunicationID"), "", DataViewRowState.CurrentRows, DataRowVersion.Default), List(Of Object)).Distinct.ToList
        If lCommunicationIDs.Any Then
            Dim lCommunicationIDs_ToGet As New List(Of Long)
            Dim nBatchSize = 50
            For nCommunication As Long = 0 To lCommunicationIDs.Count - 1
                Dim nCommunicationID As Long = CLng(lCommunicationIDs(CInt(nCommunication)))
                lCommunicationIDs_ToGet.Add(nCommunicationID)

                If nCommunication = lCommunicationIDs.Count - 1 OrElse lCommunicationIDs_ToGet.Count >= nBatchSize Then
                    Dim sStatus As String = String.Format("Downloading Communications ... {0} of {1}", nCommunication + 1, lCommunicationIDs.Count)
                    SetUpdateStatus(dStatusBarPercentage, sStatus)

                    Dim sCommunicationIDs As String = M2Common.Util.ToCSV(lCommunicationIDs_ToGet.ToArray)
                    Main.Data.CommunicationGet_FromIDList(sCommunicationIDs)

                    lCommunicationIDs_ToGet.Clear()
                End If
            Next
        End If
    End Sub

    'Donot disable ProjectTab & Tab (this requires to comeback after burning completes)
    Private Sub DownloadAttachments(ByVal tbAttachment As DataTable)
        ' Distinct AttachmentID values from current rows, fetched in batches of up to 50.
        Dim lAttachmentIDs As List(Of Object) = CType(M2Common.Util.ColumnToList(tbAttachment.Columns("AttachmentID"), "", DataViewRowState.CurrentRows, DataRowVersion.Default), List(Of Object)).Distinct.ToList
        If lAttachmentIDs.Any Then
            Dim lAttachmentIDs_ToGet As New List(Of Long)
            Dim nBatchSize = 50
            For nAttachment As Long = 0 To lAttachmentIDs.Count - 1
                Dim nAttachmentID As Long = CLng(lAttachmentIDs(CInt(nAttachment)))
                lAttachmentIDs_ToGet.Add(nAttachmentID)

                If nAttachment = lAttachmentIDs.Count - 1 OrElse lAttachmentIDs_ToGet.Count >= nBatchSize Then
                    Dim sStatus As String = String.Format("Downloading Attachments ... {0} of {1}", nAttachment + 1, lAttachmentIDs.Count)
                    SetUpdateStatus(dStatusBarPercentage, sStatus)

                    Dim sAttachmentIDs As String = M2Common.Util.ToCSV(lAttachmentIDs_ToGet.ToArray)
                    Main.Data.AttachmentGet_FromIDList(sAttachmentIDs)

                    lAttachmentIDs_ToGet.Clear()
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Writes autorun.inf into FilePath, which must end with a separator because the file name is
    ''' appended directly.
    ''' </summary>
    Private Sub BuildingAutoRun(ByVal FilePath As String)
        'create new file with filename specified 
        Dim newTextfile As New System.IO.StreamWriter(FilePath & "autorun.inf")
        ' Adding required lines
        newTextfile.WriteLine("[autorun]")
        ' Makes the disc open INDEX.HTML through Explorer when autorun is honoured.
        newTextfile.WriteLine("OPEN=EXPLORER INDEX.HTML")
        ' Close flushes the writer; without it the file may stay empty or locked.
        newTextfile.Close()
    End Sub

    'Create Style Sheet function
    Private Sub BuilingStyleSheet(ByVal FileName As String, ByVal FilePath As String)
        ' A ThreadAbortException is ignored so that an aborted build ends quietly. Any other error
        ' shows a message box and then calls AbortThread.
        Try
            ' FilePath and FileName are concatenated directly, so FilePath needs its trailing
            ' separator.
            Using newTextfile As New System.IO.StreamWriter(FilePath & FileName)
                AddStyle(newTextfile)
                newTextfile.Close()
            End Using
        Catch exp1 As System.Threading.ThreadAbortException
           
        Catch ex As Exception
            ' The user sees the error before the build thread is stopped.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Building Archive")
            AbortThread()
        End Try


    End Sub


    'Create Default page for display
    Private Sub BuilingDefaultHtml(ByVal FileName As String, ByVal FilePath As String)
        ' Creating CD HTML
        Using newTextfile As New System.IO.StreamWriter(FilePath & FileName)
        ' The page is written in a fixed order inside the body: header, left navigation, default
        ' content, footer. Moving these calls reorders the HTML output.
        newTextfile.WriteLine("<html><body>")

        ' Calling common funtions
        AddHeader(newTextfile, True)
        ' Helper calls write straight into this open writer, so they must run before the closing
        ' tags below.
        AddLeftControl(newTextfile, True)
        AddDefaultPage(newTextfile)
        AddFooter(newTextfile, False)

        ' Adding Closing tags and closing
        newTextfile.WriteLine("</body></html>")
        ' Close flushes the page before the Using block disposes of the writer.
        newTextfile.Close()
        End Using

    End Sub

#End Region

End Class
