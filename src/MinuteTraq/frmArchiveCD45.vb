' Copies a meeting's documents from the local data cache into a folder tree under
' sArchiveDirectory, and also copies a logo and whole folders into that tree. CopyDocuments first
' clears the archive folder, so it has to run before anything else writes there. It then handles
' resolutions, attachments, minutes, agendas, legal notices, communications, media and minutes
' items in that order. For most of these kinds it downloads into the cache and then copies each
' row's file under a name built from the kind, the row ID and the format. Progress is kept in the
' shared dStatusBarPercentage field, which every method here advances from a budget passed in by
' the caller. Option Compare Text makes the = and <> string comparisons in this file
' case-insensitive.
Option Compare Text

Imports System.IO
Imports System.Reflection
Imports TalraLix
Imports M2Common
Imports M2Common.Util
Imports MinutetraqDataClient
Imports Word = Microsoft.Office.Interop.Word
Imports XPBurn

Partial Public Class frmArchiveCD
    Inherits GarnoDor.Controls.Form

#Region "Copy Documents"


    ''' <summary>
    ''' Subfolder, joined after sArchiveDirectory, that receives minutes-item files written from the
    ''' bytes stored in each row rather than from the cache.
    ''' </summary>
    Private MinutesItemDir As String

    ''' <summary>
    ''' When checked, each resolution is regenerated as a printout and that file is archived;
    ''' otherwise the cached resolution file is copied as is.
    ''' </summary>
    Friend WithEvents chkResolutionsPrintPreview As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    ''' <summary>
    ''' When checked, media rows are downloaded into the archive; otherwise the media folder is
    ''' still created but left empty.
    ''' </summary>
    Friend WithEvents chkIncludeVideos As Infragistics.Win.UltraWinEditors.UltraCheckEditor


    ''' <summary>
    ''' Folder and file paths are built by plain string concatenation with no separator added, so
    ''' sArchiveDirectory, the *Dir values and sDocPath must carry their own separators. Rows marked
    ''' Deleted are skipped in every loop. Copy errors are swallowed for resolutions but propagate
    ''' from attachments, legal notices and communications. Minutes and agendas check that the
    ''' cached file exists before copying.
    ''' </summary>
    Private Sub CopyDocuments(ByVal dTotalStatusBarPercentage As Double)
        Dim MeetingTable As DB_1_0.MeetingDataTable = DS.Meeting
        Dim ResolutionTable As DB_1_0.ResolutionDataTable = DS.Resolution
        Dim MinutesTable As DB_1_0.MinutesDataTable = DS.Minutes
        Dim MinutesItemTable As DB_1_0.MinutesItemDataTable = DS.MinutesItem
        Dim AgendaTable As DB_1_0.AgendaDataTable = DS.Agenda
        Dim LegalNoticeTable As DB_1_0.LegalNoticeDataTable = DS.LegalNotice
        Dim PublicHearingTable As DB_1_0.PublicHearingDataTable = DS.PublicHearing
        Dim CommunicationTable As DB_1_0.CommunicationDataTable = DS.Communication
        Dim MediaTable As DB_1_0.MediaDataTable = DS.Media
        Dim AttachmentTable As DB_1_0.AttachmentDataTable = DS.Attachment

        Dim MeetingRow As DB_1_0.MeetingRow
        Dim ResolutionRow As DB_1_0.ResolutionRow
        Dim MediaRow As DB_1_0.MediaRow
        Dim MinutesRow As DB_1_0.MinutesRow
        ' Selected with the filter SQLIn builds from DS.Meeting. The array supplies the minutes
        ' row count for the progress share and is handed to DownloadMinutes. The loop below reruns
        ' the same Select.
        Dim aMinutesRows() As DB_1_0.MinutesRow = MinutesTable.Select(SQLIn(DS.Meeting))
        Dim AttachmentRow As DB_1_0.AttachmentRow
        Dim MinutesItemRow As DB_1_0.MinutesItemRow
        Dim AgendaRow As DB_1_0.AgendaRow
        Dim aAgendaRows() As DB_1_0.AgendaRow = AgendaTable.Select(SQLIn(DS.Meeting))
        Dim LegalNoticeRow As DB_1_0.LegalNoticeRow
        Dim CommunicationRow As DB_1_0.CommunicationRow
        ' The six steps that advance progress are resolutions, attachments, minutes, agendas,
        ' legal notices and communications. Media and minutes items only update the status text.
        Dim dMajorSteps As Integer = 6

        If Directory.Exists(sArchiveDirectory) Then
            Dim result As DeleteResult = DeleteDirectory(sArchiveDirectory)
            ' A failed clear is reported through file failures first and then directory failures,
            ' each naming the count and the first path. A failure with both lists empty throws
            ' nothing, and the method carries on.
            If Not result.SuccessFul Then
                'Failed to delete directory
                If result.FailedFileDeletes.Any Then
                    Throw New System.Exception($"Failed to delete {result.FailedFileDeletes.Count} file(s) while clearing the contents of the temporary directory. Make sure no files in the directory are open, including: {vbNewLine}{result.FailedFileDeletes.FirstOrDefault}")
                End If
                If result.FailedDirectoryDeletes.Any Then
                    Throw New System.Exception($"Failed to delete {result.FailedDirectoryDeletes.Count} directory(ies) while clearing the contents of the temporary directory. Make sure no files in the directory are open, including: {vbNewLine}{result.FailedDirectoryDeletes.FirstOrDefault}")
                End If
            End If
        End If
        ' Recreates the root, either after it was deleted above or on the first run when it did
        ' not exist.
        If Not (Directory.Exists(sArchiveDirectory)) Then Directory.CreateDirectory(sArchiveDirectory)

        If Not (Directory.Exists(sArchiveDirectory & MeetingsDir)) Then Directory.CreateDirectory(sArchiveDirectory & MeetingsDir)
        If Not (Directory.Exists(sArchiveDirectory & ResolutionsDir & sDocPath)) Then Directory.CreateDirectory(sArchiveDirectory & ResolutionsDir & sDocPath)
        ' Rows.Count includes rows marked Deleted. These are skipped below without adding their
        ' slice, so that step falls short of its full share by one slice per deleted row.
        Dim iResCount As Integer = ResolutionTable.Rows.Count
        If iResCount = 0 Then
            ' Each of the six major steps has a budget of dTotalStatusBarPercentage / 6. An empty
            ' table adds its whole share at once; otherwise each row adds an equal part. With a
            ' total of 60 and 4 rows, each row adds 2.5, and the four add up to 10.
            dStatusBarPercentage += dTotalStatusBarPercentage / dMajorSteps
            SetUpdateStatus(dStatusBarPercentage, "Copying Documents")
        End If
        ' Fills the cache before the loop; the non-preview branch reads the cached path that this
        ' call populates.
        DownloadResolutions(ResolutionTable)
        For Each ResolutionRow In ResolutionTable.Rows
            If ResolutionRow.RowState <> DataRowState.Deleted Then
                ' iResCount is never zero here, since an empty table never enters the loop.
                dStatusBarPercentage += dTotalStatusBarPercentage / dMajorSteps / iResCount

                ' The value from FormatYearNum becomes the file-name stem, so two rows that format
                ' the same overwrite each other because of the overwrite flag on File.Copy.
                Dim sResolutionFormat = FormatYearNum(ResolutionRow)
                Dim sPrintPreviewPath As String = Nothing
                If chkResolutionsPrintPreview.Checked Then
                    SetUpdateStatus(dStatusBarPercentage, "Generating Document-" & sResolutionFormat & ".doc with Print Preview")
' Retry jumps back here to regenerate the same row. Ignore skips to the next resolution, and Abort
' hands off to AbortThread.
Start1:
                    Try
                        sPrintPreviewPath = TalraLix.M2Generator.GenerateResolutionPrintout(ResolutionRow, New AMClientGeneratorInterop(New MinuteTraqMisc.NewApiModelsForOldGenerator(ResolutionRow)), GenerateMode.Resolution, ResolutionTemplateSetting.UseResolutionLayout, -1)
                    Catch ex As Exception
                        ' The shared Word instance from Main.App is quit before the user is asked,
                        ' so a retry starts from a Word session that was closed.
                        Dim WordApp As Word.ApplicationClass = Main.App.WordApp
                        WordApp.Quit(Missing.Value, Missing.Value, Missing.Value)
                        Dim result As MsgBoxResult = MsgBox("Error Occured during Generating Print Preview for Document", MsgBoxStyle.AbortRetryIgnore, "Archive CD")
                        If result = MsgBoxResult.Retry Then
                            GoTo Start1
                        ElseIf result = MsgBoxResult.Ignore Then
                            Continue For
                        ElseIf result = MsgBoxResult.Abort Then
                            AbortThread()
                        End If
                    End Try
                    SetUpdateStatus(dStatusBarPercentage, "Copying Document-" & sResolutionFormat & ".doc")
                    ' When generation fails and the row is not skipped, the path stays Nothing and
                    ' no printout is copied.
                    If sPrintPreviewPath IsNot Nothing Then
                        File.Copy(sPrintPreviewPath, sArchiveDirectory & ResolutionsDir & sDocPath & "Resolution-" & sResolutionFormat & ".doc", True)
                    End If
                Else
                    ' Writes "doc" into the dataset row itself, not only into the file name, so
                    ' rows without a format are archived with a .doc extension.
                    If ResolutionRow.IsFileFormatNull Then
                        ResolutionRow.FileFormat = "doc"
                    End If
                    SetUpdateStatus(dStatusBarPercentage, "Copying Document-" & sResolutionFormat & "." & IIf(ResolutionRow.IsFileFormatNull, "doc", ResolutionRow.FileFormat))
                    Try
                        ' A resolution missing from the cache or failing to copy is silently left
                        ' out of the archive.
                        File.Copy(Main.Data.GetCachedResolutionPath(ResolutionRow.ResolutionID), sArchiveDirectory & ResolutionsDir & sDocPath & "Resolution-" & sResolutionFormat & "." & IIf(ResolutionRow.IsFileFormatNull, "doc", ResolutionRow.FileFormat), True)
                    Catch ex As Exception
                    End Try
                End If
            End If
        Next

        If Not (Directory.Exists(sArchiveDirectory & AttachmentsDir)) Then Directory.CreateDirectory(sArchiveDirectory & AttachmentsDir)
        iResCount = AttachmentTable.Rows.Count
        If iResCount = 0 Then
            dStatusBarPercentage += dTotalStatusBarPercentage / dMajorSteps
            SetUpdateStatus(dStatusBarPercentage, "Copying Attachments Documents")
        End If
        DownloadAttachments(AttachmentTable)
        For Each AttachmentRow In AttachmentTable.Rows
            ' Unlike the other steps, the slice is added before the Deleted and format checks, so
            ' every row advances progress. For example, with a total of 60 and 5 rows, each row
            ' adds 2, even the rows that are skipped.
            dStatusBarPercentage += dTotalStatusBarPercentage / dMajorSteps / iResCount
            If AttachmentRow.RowState <> DataRowState.Deleted AndAlso Not AttachmentRow.IsFileFormatNull Then
                SetUpdateStatus(dStatusBarPercentage, "Copying Attachment-" & AttachmentRow.AttachmentID & "." & AttachmentRow.FileFormat)
                ' No existence check and no Try here, so an attachment absent from the cache ends
                ' the whole method with an exception.
                File.Copy(Main.Data.GetCachedFilePath(DataFileType.Attachment, AttachmentRow.AttachmentID, Nothing), sArchiveDirectory & AttachmentsDir & "Attachment-" & AttachmentRow.AttachmentID & "." & AttachmentRow.FileFormat, True)
            End If
        Next

        If Not (Directory.Exists(sArchiveDirectory & MinutesDir & sDocPath)) Then Directory.CreateDirectory(sArchiveDirectory & MinutesDir & sDocPath)
        iResCount = aMinutesRows.Count
        If iResCount = 0 Then
            dStatusBarPercentage += dTotalStatusBarPercentage / dMajorSteps
            SetUpdateStatus(dStatusBarPercentage, "Copying Minutes Documents")
        End If
        ' Download errors are swallowed, and copying goes on with whatever is already cached.
        ' Files absent from the cache are skipped.
        Try
            DownloadMinutes(aMinutesRows, SQLIn(DS.Meeting))
        Catch
        End Try
        For Each MinutesRow In MinutesTable.Select(SQLIn(DS.Meeting))
            If MinutesRow.RowState <> DataRowState.Deleted Then
                dStatusBarPercentage += dTotalStatusBarPercentage / dMajorSteps / iResCount
                '-------------------- Download Minutes---------------------------
                If Not DBNull.Value.Equals(MinutesRow.Item("FileFormat")) Then
                    SetUpdateStatus(dStatusBarPercentage, "Copying Minutes-" & MinutesRow.MinutesID & "." & MinutesRow.FileFormat)
                    If File.Exists(Main.Data.GetCachedFilePath(DataFileType.Minutes, MinutesRow.MinutesID, Nothing)) Then
                        File.Copy(Main.Data.GetCachedFilePath(DataFileType.Minutes, MinutesRow.MinutesID, Nothing), sArchiveDirectory & MinutesDir & sDocPath & "Minutes-" & MinutesRow.MinutesID & "." & MinutesRow.FileFormat, True)
                    End If
                ElseIf Not DBNull.Value.Equals(MinutesRow.Item("FileFormatPublic")) Then
                    ' Scans every meeting row for the matching ID. The date value goes through
                    ' DateTime.Parse, which reads it by the current culture and throws when it
                    ' can't be parsed.
                    For Each MeetingRow In MeetingTable.Rows
                        If MinutesRow.Item("MeetingID") = MeetingRow.Item("MeetingID") Then
                            Dim dd As DateTime = DateTime.Parse(MeetingRow.Item("MeetingDate"))
                            If dd.Year <= 2015 Then
                                SetUpdateStatus(dStatusBarPercentage, "Copying Minutes-" & MinutesRow.MinutesID & "." & MinutesRow.FileFormatPublic)
                                If File.Exists(Main.Data.GetCachedFilePath(DataFileType.PublicMinutes, MinutesRow.MinutesID, Nothing)) Then
                                    File.Copy(Main.Data.GetCachedFilePath(DataFileType.PublicMinutes, MinutesRow.MinutesID, Nothing), sArchiveDirectory & MinutesDir & sDocPath & "PublicMinutes-" & MinutesRow.MinutesID & "." & MinutesRow.FileFormatPublic, True)
                                End If
                            End If
                        End If
                    Next
                End If
            End If
        Next


        If Not (Directory.Exists(sArchiveDirectory & AgendasDir & sDocPath)) Then Directory.CreateDirectory(sArchiveDirectory & AgendasDir & sDocPath)
        iResCount = aAgendaRows.Count
        If iResCount = 0 Then
            dStatusBarPercentage += dTotalStatusBarPercentage / dMajorSteps
            SetUpdateStatus(dStatusBarPercentage, "Downloading Agendas")
        End If
        Try
            ' As with minutes, download failures are ignored, and only agenda files already in the
            ' cache are copied.
            DownloadAgendas(aAgendaRows, SQLIn(DS.Meeting))
        Catch
        End Try
        For Each AgendaRow In AgendaTable.Select(SQLIn(DS.Meeting))
            If AgendaRow.RowState <> DataRowState.Deleted Then
                dStatusBarPercentage += dTotalStatusBarPercentage / dMajorSteps / iResCount
                ' The public agenda is also copied when cached, named with the public format's
                ' extension when one is set.
                If Not DBNull.Value.Equals(AgendaRow.Item("FileFormat")) Then
                    SetUpdateStatus(dStatusBarPercentage, "Copying Agendas-" & AgendaRow.AgendaID & "." & AgendaRow.FileFormat)
                    If File.Exists(Main.Data.GetCachedFilePath(DataFileType.Agenda, AgendaRow.AgendaID, Nothing)) Then
                        File.Copy(Main.Data.GetCachedFilePath(DataFileType.Agenda, AgendaRow.AgendaID, Nothing), sArchiveDirectory & AgendasDir & sDocPath & "Agenda-" & AgendaRow.AgendaID & "." & AgendaRow.FileFormat, True)
                    End If
                    If File.Exists(Main.Data.GetCachedFilePath(DataFileType.PublicAgenda, AgendaRow.AgendaID, Nothing)) Then
                        ' The public copy takes the public format as its extension. It falls back
                        ' to the private FileFormat when FileFormatPublic is null.
                        File.Copy(Main.Data.GetCachedFilePath(DataFileType.PublicAgenda, AgendaRow.AgendaID, Nothing), sArchiveDirectory & AgendasDir & sDocPath & "PublicAgenda-" & AgendaRow.AgendaID & "." & If(DBNull.Value.Equals(AgendaRow.Item("FileFormatPublic")), AgendaRow.FileFormat, AgendaRow.FileFormatPublic), True)
                    End If
                ElseIf Not DBNull.Value.Equals(AgendaRow.Item("FileFormatPublic")) Then
                    ' Same rule as minutes: an agenda with only a public file is archived only
                    ' when its meeting is dated 2015 or earlier.
                    For Each MeetingRow In MeetingTable.Rows
                        If AgendaRow.Item("MeetingID") = MeetingRow.Item("MeetingID") Then
                            Dim dd As DateTime = DateTime.Parse(MeetingRow.Item("MeetingDate"))
                            If dd.Year <= 2015 Then
                                SetUpdateStatus(dStatusBarPercentage, "Copying Agendas-" & AgendaRow.AgendaID & "." & AgendaRow.FileFormatPublic)
                                If File.Exists(Main.Data.GetCachedFilePath(DataFileType.PublicAgenda, AgendaRow.AgendaID, Nothing)) Then
                                    File.Copy(Main.Data.GetCachedFilePath(DataFileType.PublicAgenda, AgendaRow.AgendaID, Nothing), sArchiveDirectory & AgendasDir & sDocPath & "PublicAgenda-" & AgendaRow.AgendaID & "." & AgendaRow.FileFormatPublic, True)
                                End If
                            End If
                        End If
                    Next
                End If
            End If
        Next


        If Not (Directory.Exists(sArchiveDirectory & LegalNoticesDir & sDocPath)) Then Directory.CreateDirectory(sArchiveDirectory & LegalNoticesDir & sDocPath)
        iResCount = LegalNoticeTable.Rows.Count
        If iResCount = 0 Then
            dStatusBarPercentage += dTotalStatusBarPercentage / dMajorSteps
            ' Legal notices and communications show an empty status text when their table is
            ' empty.
            SetUpdateStatus(dStatusBarPercentage, "")
        End If
        DownloadLegalNotices(LegalNoticeTable)
        For Each LegalNoticeRow In LegalNoticeTable.Rows
            If LegalNoticeRow.RowState <> DataRowState.Deleted Then
                dStatusBarPercentage += dTotalStatusBarPercentage / dMajorSteps / iResCount
                If Not DBNull.Value.Equals(LegalNoticeRow.Item("FileFormat")) Then
                    SetUpdateStatus(dStatusBarPercentage, "Copying Legal Notice-" & LegalNoticeRow.LegalNoticeID & "." & LegalNoticeRow.FileFormat)
                    ' The cached path is copied without an existence check, so a notice that
                    ' failed to download throws out of the method.
                    File.Copy(Main.Data.GetCachedLegalNoticePath(LegalNoticeRow.LegalNoticeID), sArchiveDirectory & LegalNoticesDir & sDocPath & "LegalNotice-" & LegalNoticeRow.LegalNoticeID & "." & LegalNoticeRow.FileFormat, True)
                End If
            End If
        Next

        ' The public-hearings folder is only created here; no public-hearing files are copied into
        ' it in this method.
        If Not (Directory.Exists(sArchiveDirectory & PublicHearingsDir)) Then Directory.CreateDirectory(sArchiveDirectory & PublicHearingsDir)
        If Not (Directory.Exists(sArchiveDirectory & CommunicationsDir & sDocPath)) Then Directory.CreateDirectory(sArchiveDirectory & CommunicationsDir & sDocPath)
        iResCount = CommunicationTable.Rows.Count
        If iResCount = 0 Then
            dStatusBarPercentage += dTotalStatusBarPercentage / dMajorSteps
            SetUpdateStatus(dStatusBarPercentage, "")
        End If
        DownloadCommunications(CommunicationTable)
        For Each CommunicationRow In CommunicationTable.Rows
            If CommunicationRow.RowState <> DataRowState.Deleted Then
                dStatusBarPercentage += dTotalStatusBarPercentage / dMajorSteps / iResCount
                If Not DBNull.Value.Equals(CommunicationRow.Item("FileFormat")) Then
                    SetUpdateStatus(dStatusBarPercentage, "Copying Communication-" & CommunicationRow.CommunicationID & "." & CommunicationRow.FileFormat)
                    ' The destination prefix is spelled exactly as written here, so anything
                    ' locating communications in the archive has to match it.
                    File.Copy(Main.Data.GetCachedCommunicationPath(CommunicationRow.CommunicationID), sArchiveDirectory & CommunicationsDir & sDocPath & "Communcation-" & CommunicationRow.CommunicationID & "." & CommunicationRow.FileFormat, True)
                End If
            End If
        Next

        If Not (Directory.Exists(sArchiveDirectory & MediaDir)) Then Directory.CreateDirectory(sArchiveDirectory & MediaDir)
        If chkIncludeVideos.Checked Then
            ' The counter advances for deleted rows too, so "video N of M" reflects the row's
            ' position in the table rather than the count actually downloaded.
            Dim iRowCount = MediaTable.Count
            Dim iCurrentDownload As Integer = 0
            For Each MediaRow In MediaTable.Rows
                iCurrentDownload += 1
                If MediaRow.RowState <> DataRowState.Deleted Then
                    SetUpdateStatus(dStatusBarPercentage, $"Downloading video {iCurrentDownload} of {iRowCount}")
                    If Not (Directory.Exists(sArchiveDirectory & MediaDir & MediaRow.MediaID)) Then Directory.CreateDirectory(sArchiveDirectory & MediaDir & MediaRow.MediaID)
                    ' Each media row gets its own folder named by MediaID. DownloadMedia receives
                    ' a base path with a "/" separator and no extension.
                    DownloadMedia(MediaRow, sArchiveDirectory & MediaDir & MediaRow.MediaID & "/Media-" & MediaRow.MediaID)
                End If
            Next
        End If


        ' Minutes items need no download, because their content is in FileData. Rows with no
        ' stored bytes are skipped.
        If Not (Directory.Exists(sArchiveDirectory & MinutesItemDir & sDocPath)) Then Directory.CreateDirectory(sArchiveDirectory & MinutesItemDir & sDocPath)
        For Each MinutesItemRow In MinutesItemTable.Rows
            If MinutesItemRow.RowState <> DataRowState.Deleted AndAlso Not MinutesItemRow.IsFileDataNull Then
                SetUpdateStatus(dStatusBarPercentage, "Copying MinutesItem-" & MinutesItemRow.MinutesItemID & "." & MinutesItemRow.FileFormat)
                WriteBinaryFile(sArchiveDirectory & MinutesItemDir & sDocPath & "MinutesItem-" & MinutesItemRow.MinutesItemID & "." & MinutesItemRow.FileFormat, MinutesItemRow.FileData)
            End If
        Next

    End Sub
#End Region

    ''' <summary>
    ''' Copies the agency logo into the archive's logo folder, always under the name Logo.gif
    ''' whatever the source format. Any failure, including a missing or unset logo path, is
    ''' swallowed.
    ''' </summary>
    Private Sub CopyLogo(ByVal dTotalStatusBarPercentage As Double)
        Dim sLogoLoc As String = Main.App.AgencyLogoPath

        If Not (Directory.Exists(sArchiveDirectory & sLogoPath)) Then Directory.CreateDirectory(sArchiveDirectory & sLogoPath)
        Try
            ' The full budget is added before the copy, so the shared percentage advances even if
            ' the copy fails. The bar only shows the new value after a successful copy; before
            ' that it is called with -1.
            dStatusBarPercentage += dTotalStatusBarPercentage
            SetUpdateStatus(-1, "Copying Logo")
            File.Copy(sLogoLoc, sArchiveDirectory & sLogoPath & "Logo.gif", True)
            SetUpdateStatus(dStatusBarPercentage, "Copying Logo")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Copies the files directly inside OriginalPath into DestinationPath; subfolders are not
    ''' copied. The percentage budget is split evenly across the files, and the default of -1 means
    ''' no progress is added.
    ''' </summary>
    Private Sub FilesCopy(ByVal OriginalPath As String, ByVal DestinationPath As String, Optional ByVal dPercentageAllowed As Double = -1)
        Dim sOrgLogo As String
        Dim sDestXml As String
        Dim dPercentage As Double
        ' CreateDirectory is harmless when the folder already exists, so the destination may be
        ' prepared beforehand.
        Directory.CreateDirectory(DestinationPath)

        If dPercentageAllowed <> -1 Then
            ' For example, a budget of 10 over 4 files adds 2.5 per file. With an empty source the
            ' quotient is infinite, but the loop never runs, so nothing is added.
            dPercentage = dPercentageAllowed / Directory.GetFiles(OriginalPath).Length
        Else
            dPercentage = 0
        End If

        For Each sOrgLogo In Directory.GetFiles(OriginalPath)
            dStatusBarPercentage += dPercentage
            SetUpdateStatus(dStatusBarPercentage, "Copying " & sOrgLogo.Replace(OriginalPath, ""))
            ' The destination path is made by text replacement on the full source path.
            ' String.Replace is case-sensitive whatever Option Compare says, and it replaces every
            ' occurrence of OriginalPath in the string.
            sDestXml = sOrgLogo.Replace(OriginalPath, DestinationPath)
            ' No overwrite flag is passed, so a file already present at the destination raises an
            ' exception and stops the remaining copies.
            File.Copy((sOrgLogo), sDestXml)
        Next
    End Sub

End Class
