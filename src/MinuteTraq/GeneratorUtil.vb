' Builds one merged PDF "mini packet" from a list of resolution IDs. AddPDFTask decides whether a
' source file needs converting and, if so, queues a BatchTask and returns the PDF path it will
' produce. GenerateMiniPacket runs in two passes: first it queues attachments and each
' resolution's generated printout, then runs one batch conversion. Second, it appends the
' resulting PDFs in ResList order with nested bookmarks, saves to a temp file and opens it. RidMap
' carries each resolution's output path from the first pass to the second, and the
' denied-attachment list filters both passes.
Imports TalraLix.BelleTorUtilPublic
Imports M2Common
Imports MinuteTraq.PDFPrinting
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports System.Text
Imports DataFileType = M2Common.DataFileType
Imports M2Table = MinuteTraqMisc.Enums.M2Table

Public Module GeneratorUtil

    'Adds a file to a PDF conversion task list and returns the converted file path.
    Public Function AddPDFTask(oTasks As List(Of BatchTask), sOrigin As String, Optional ByVal bUseCachedCopy As Boolean = True) As String
        Dim sOutputFile As String
        Dim bOutdated As Boolean

        'No conversion necessary.
        If Not Main.App.PDFPrintingAlwaysProcessPDFs AndAlso Util.IsPDF(sOrigin) Then Return sOrigin

        sOutputFile = System.IO.Path.ChangeExtension(sOrigin, ".pdf")

        ' When PDFs are forced through conversion, the output gets a distinct name so it does not
        ' overwrite its source, e.g. report.pdf becomes report_Converted.pdf.
        If Main.App.PDFPrintingAlwaysProcessPDFs AndAlso Util.IsPDF(sOrigin) Then
            sOutputFile = sOutputFile.Replace(".pdf", "_Converted.pdf")
        End If

        'Check date on origin file to see if the cached file needs to be rebuilt.
        If Main.App.PDFPrintingAlwaysProcessPDFs OrElse Not bUseCachedCopy Then
            'Always regenerate
        ElseIf System.IO.File.Exists(sOutputFile) Then
            'Use the cached copy if it is not older than the origin file
            bOutdated = System.IO.File.GetLastWriteTime(sOutputFile) >= System.IO.File.GetLastWriteTime(sOrigin)

            ' True when the cached PDF was written at or after the origin, e.g. cache 10:05 vs
            ' origin 10:00, so the cached copy is returned and nothing is queued.
            If bOutdated Then
                Return sOutputFile
            End If
        End If

        'Do not continue generating until output file is not open.
        Do While Util.IsFileOpen(sOutputFile)
            ' Loops until the output file is closed or the user cancels; the thrown exception ends
            ' the whole mini packet run in GenerateMiniPacket's Catch.
            If MsgBox(Main.ProgramName & " can not continue while the following file is open:" & vbNewLine & vbNewLine & sOutputFile & vbNewLine & vbNewLine & "Please close the file and choose Retry or Cancel the operation.", MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation, "File Is Open") = MsgBoxResult.Cancel Then
                Throw New Exception("The operation was cancelled by the user because the file was open.")
            End If
        Loop

        'Add a PDF generation task
        oTasks.Add(New BatchTask(sOrigin, sOutputFile))

        'Return the name of the pending file
        Return sOutputFile
    End Function

    Private Function WarnUserAboutDeniedAttachmentsInMiniPacket(ds As M2Common.DB) As SecurityAuditEntry()
        Dim moAuditReport As SecurityAuditReport = SecurityAuditReport.Load(ds)
        ' Returning an empty array instead of Nothing lets callers call Any on the result without
        ' a null check, and then no attachment is skipped.
        If moAuditReport Is Nothing Then Return New SecurityAuditEntry() {}

        ' Only attachment entries are kept; each entry's ID is later compared with AttachmentID to
        ' leave that file out.
        Dim DeniedAttachmentList As IEnumerable(Of SecurityAuditEntry) = moAuditReport.Entries.Where(
            Function(x) x.TableType = M2Table.Attachment
        )

        If Util.IsEmpty(DeniedAttachmentList) Then Return New SecurityAuditEntry() {}

        Dim sb As New StringBuilder
        sb.Append("One or more attachments in the selected list is not configured to be visible.").AppendLine().AppendLine().Append("The mini packet will be generated without the following attachments:")
        sb.AppendLine().AppendLine()

        For Each item As SecurityAuditEntry In DeniedAttachmentList
            sb.AppendLine(item.Description)
        Next
        If DeniedAttachmentList.Any Then
            MsgBox(sb.ToString(), MsgBoxStyle.Critical)
        End If
        ' Materialising here avoids re-running the deferred Where inside every Any lambda in
        ' GenerateMiniPacket.
        Return DeniedAttachmentList.ToArray()
    End Function

    'Generates a MiniPacket for a list of resolution IDs.
    Public Sub GenerateMiniPacket(ResList As ArrayList, IncludeAttachments As Boolean, ForceRebuild As Boolean, Optional TemplateMap As Dictionary(Of Long, Long) = Nothing)
        Dim oRes As M2Common.DB_1_0.ResolutionRow
        Dim moMergeDoc As ceTe.BelleTor.Merger.MergeDocument
        Dim sFilePath As String
        Dim sMiniPacket As String
        Dim lResID As Long
        Dim lPage As Integer
        Dim lTemplateID As Long

        Try
            Dim oTasks As New List(Of BatchTask)

            Dim RidMap As New Hashtable 'Holds final output file names for each resolution id.
            ' The same comma-separated ID list drives both the data fetch and the attachment SQL
            ' filter.
            Dim sList As String = Util.CSV(ResList)
            Dim m2DB = Main.Data.MiniPacketGet_FromIDList(sList, IncludeAttachments)

            'Fill PDFPrint Task List
            Dim DeniedAttachmentList As SecurityAuditEntry() = New SecurityAuditEntry() {}
            If IncludeAttachments Then
                DeniedAttachmentList = WarnUserAboutDeniedAttachmentsInMiniPacket(m2DB)

                'Add all attachments in this list to the pending tasks list.
                Dim sAttachmentList As String = Util.CSV(Main.Data.Cache.Attachment, "AttachmentID", Util.SQLIn("ResolutionID", sList, False, False) & " AND IncludeAgendaID = " & CStr(CByte(30)) & " AND FileFormat Is Not Null")

                ' Only attachments with IncludeAgendaID 30 and a non-null FileFormat are queued;
                ' the second pass applies the same filter, so both passes cover the same set.
                For Each oatt As DB_1_0.AttachmentRow In Main.Data.Cache.Attachment.Select(Util.SQLIn("AttachmentID", sAttachmentList))
                    If DeniedAttachmentList.Any(Function(x) x.ID = oatt.AttachmentID) Then
                        Continue For
                    End If
                    ' The cached file is first written out as a work file in its stored format,
                    ' and that copy is what gets queued; the returned PDF path is not kept because
                    ' the second pass looks attachments up by work-file path.
                    AddPDFTask(oTasks, Main.Data.CreateWorkFileFromCached(Main.Data.GetCachedFilePath(DataFileType.MiniPacket, oatt.AttachmentID, Nothing), oatt.FileFormat, ""), True)
                Next
            End If

            ' A repeated ID in ResList makes RidMap.Add throw on its second occurrence, which
            ' aborts the whole packet through the Catch.
            For Each lResID In ResList
                oRes = Main.Data.Cache.Resolution.FindByResolutionID(lResID)

                ' -1 means no template override; TemplateMap is keyed by LegiFileTypeID, so one
                ' entry applies to every resolution of that type.
                lTemplateID = -1
                If TemplateMap IsNot Nothing AndAlso TemplateMap.ContainsKey(oRes.LegiFileTypeID) Then
                    lTemplateID = TemplateMap(oRes.LegiFileTypeID)
                End If

                sFilePath = TalraLix.M2Generator.GenerateResolutionPrintout(oRes,
                    New AMClientGeneratorInterop(New MinuteTraqMisc.NewApiModelsForOldGenerator(oRes)), GenerateMode.Printout, ResolutionTemplateSetting.None, False, ForceRebuild, lTemplateID)

                'Add to task list
                If Not Util.Empty(sFilePath) Then
                    ' From here the path names the PDF output, which may not exist until
                    ' BatchConvert runs.
                    sFilePath = AddPDFTask(oTasks, sFilePath, True)
                End If

                'Cache results
                RidMap.Add(lResID, sFilePath)
            Next

            'Batch print any resolution printouts
            If oTasks.Count > 0 Then
                ' Conversion must finish before the merge pass, which reads the converted files
                ' from disk.
                Main.App.PDFPrintManager.BatchConvert(oTasks, True)
            End If

            'Generate Mini Packet
            moMergeDoc = New ceTe.BelleTor.Merger.MergeDocument
            Dim FailedConversions As New StringBuilder '  Cache error message about which documents failed due to file protection.

            For Each lResID In ResList
                Dim moRes = Main.Data.Cache.Resolution.FindByResolutionID(lResID)

                'Retrieve path
                sFilePath = CStr(RidMap(lResID))

                ' An empty path means no printout was produced; that resolution and all its
                ' attachments are left out of the packet.
                If Util.Empty(sFilePath) Then Continue For

                ' A file that cannot be appended is recorded and skipped, so the packet is still
                ' produced without it.
                If CanAppendPDFToMergeDocument(sFilePath) <> PDFAppendResult.Success Then
                    FailedConversions.AppendLine("Unable to include " & moRes.LegiFileTypeRow.LegiFileTypeName & " " & moRes.Title)
                    Continue For
                End If

                'Add resolution + attachments
                lPage = moMergeDoc.Pages.Count + 1
                ' The start page is taken before appending, e.g. with 10 pages already merged the
                ' new file's bookmark points at page 11.
                BelleTorUtil.AppendFile(moMergeDoc, sFilePath)
                ' This top-level bookmark is the parent under which the resolution's attachment
                ' bookmarks are nested.
                Dim oOutline As ceTe.BelleTor.Outline = BelleTorUtil.AddBookmark(moMergeDoc, Nothing, Main.Data.Cache.Util.GetResolutionNumShortTitle(moRes, True), lPage, Nothing)
                If IncludeAttachments Then
                    ' Sorted by Sort then Title, which fixes both page order and bookmark order of
                    ' the attachments.
                    For Each oatt As DB_1_0.AttachmentRow In Main.Data.Cache.Attachment.Select("ResolutionID=" & moRes.ResolutionID & " AND IncludeAgendaID = " & CStr(CByte(30)) & " AND FileFormat Is Not Null", "Sort, Title")
                        If DeniedAttachmentList.Any(Function(x) x.ID = oatt.AttachmentID) Then
                            Continue For
                        End If
                        sFilePath = Main.Data.GetWorkFilePath(DataFileType.MiniPacket, oatt.AttachmentID, "pdf")

                        If CanAppendPDFToMergeDocument(sFilePath) <> PDFAppendResult.Success Then
                            FailedConversions.AppendLine("Unable to include Attachment " & oatt.Title)
                            Continue For
                        End If

                        lPage = moMergeDoc.Pages.Count + 1
                        BelleTorUtil.AppendFile(moMergeDoc, sFilePath)
                        BelleTorUtil.AddBookmark(moMergeDoc, oOutline.ChildOutlines, oatt.Title, lPage, Nothing)
                    Next
                End If
            Next

            sMiniPacket = Main.Data.CreateNewTempWorkFile("Mini-Packet.pdf", True)
            ' Opens the saved packet with the bookmark panel showing, starting on the first page.
            moMergeDoc.InitialPageMode = ceTe.BelleTor.PageMode.UseOutlines
            moMergeDoc.InitialPage = 1
            BelleTorUtil.SaveDocWithTemp(moMergeDoc, sMiniPacket)

            Dim sMessage = FailedConversions.ToString
            ' Failures are reported only after the packet is saved, so the user still gets the
            ' partial document.
            If Not Util.Empty(sMessage) Then MsgBox("Warning: Some documents could not be added to the Mini-Packet." & vbNewLine & vbNewLine & sMessage, MsgBoxStyle.Exclamation)

            'Open
            System.Diagnostics.Process.Start(sMiniPacket)

        Catch exp As Exception
            ' Any failure, including the user cancelling over an open file, lands here, and then
            ' no packet is opened.
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "Error Generating Mini-Packet")
        Finally
            moMergeDoc = Nothing
        End Try
    End Sub

End Module
