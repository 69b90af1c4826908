' Builds generated documents by merging the shared master cache with caller data into a fresh DB
' and handing it to a Generator: legislative file printouts, agenda and minutes documents,
' appendix packets and supplemental reports. The four public printout overloads all funnel into
' GenerateResolutionPrintoutEx. It resolves the target meeting and item, picks a template, and
' reuses a recent output file when allowed. Otherwise it calls Aspose_GeneratePrintout to render,
' save, optionally convert and open the file. Agenda and minutes generation clears an item
' page-number column and refills it from the bookmark page numbers the generator reports, so the
' column reflects only the latest run.
Option Explicit On

Imports Aspose.Words
Imports MinuteTraqMisc
Imports M2Common
Imports CydeVio.GeneralUtils
Imports System.IO
Imports Util = M2Common.Util

Public Module M2Generator

    ''' <summary>
    ''' This method will check to see if the agency is so configured and then check
    ''' to see if the file is a docx file.
    ''' </summary>
    ''' <param name="filePath">Full path to file</param>
    ''' <returns>True if file can be and should be converted to docx</returns>
    Public Function CanConvertToDocx(filePath As String) As Boolean
        ' Returns False for a blank path or a file that does not exist, so the extension and
        ' agency checks run only against a real file.
        If Util.IsNullOrEmptyOrWhitespace(filePath) OrElse Not File.Exists(filePath) Then Return False
        ' Path.GetExtension keeps the leading dot, so the comparison is against ".docx". Because
        ' of AndAlso, the agency and version check runs only when the extension matches.
        Return Path.GetExtension(filePath) = ".docx" AndAlso DoesAgencySupportDocx()
    End Function

    ''' <summary>
    ''' True only when the agency's GenerateInDocx setting is on and OfficeUtils.GetWordVersion
    ''' reports a major part of at least 14. When no version is returned, the null-conditional chain
    ''' yields Nothing, the If falls back to 0, and the check fails.
    ''' </summary>
    Public Function DoesAgencySupportDocx() As Boolean
        Dim shouldGenerateDocx = Main.Master.AgencySettings.GenerateInDocx
        Dim verMin = If(OfficeUtils.GetWordVersion()?.FileMajorPart, 0)
        Dim wordVersionSupportsDocx = (verMin >= 14) 'Need at least version 2010 of MS Word for docx support
        Return shouldGenerateDocx AndAlso wordVersionSupportsDocx
    End Function

    Public Function GenerateResolutionPrintout(ByVal oResolution As DB_1_0.ResolutionRow, ByVal oFileRetriever As IGeneratorInterop, ByVal GenerateMode As M2Common.GenerateMode, ByVal Template As M2Common.ResolutionTemplateSetting, Optional ByVal TemplateID As Long = -1) As String
        ' Shows progress, always retrieves the template and forces a rebuild. The resolution
        ' itself is fetched only when its file data is not yet loaded.
        Return GenerateResolutionPrintoutEx(oResolution, oFileRetriever, Nothing, GenerateMode, Template, True, Not oResolution.Util.IsResolutionFileDataLoaded(oResolution), True, True, TemplateID, Nothing, Nothing)
    End Function

    Public Function GenerateResolutionPrintout(ByVal oResolution As DB_1_0.ResolutionRow, ByVal oFileRetriever As IGeneratorInterop, ByVal GenerateMode As M2Common.GenerateMode, ByVal Template As M2Common.ResolutionTemplateSetting, ByVal RetrieveData As Boolean, ByVal ForceReBuild As Boolean, Optional ByVal TemplateID As Long = -1) As String
        ' RetrieveData drives both resolution and template retrieval. Passing False still fetches
        ' the template later if its file is missing locally.
        Return GenerateResolutionPrintoutEx(oResolution, oFileRetriever, Nothing, GenerateMode, Template, True, RetrieveData, RetrieveData, ForceReBuild, TemplateID, Nothing, Nothing)
    End Function

    Public Function GenerateResolutionPrintout(ByVal oResolution As DB_1_0.ResolutionRow, ByVal oFileRetriever As IGeneratorInterop, ByVal oAgendaItem As DB_1_0.AgendaItemRow, ByVal Template As M2Common.ResolutionTemplateSetting, ByVal ForceReBuild As Boolean, Optional ByVal genParams As GenerateParams = Nothing, Optional ByVal entireCache As M2Common.DB = Nothing) As String
        ' Nothing is retrieved up front and the mode is Agenda. The template therefore comes from
        ' the file type according to Template, and a cached output may be reused unless
        ' ForceReBuild is set.
        Return GenerateResolutionPrintoutEx(oResolution, oFileRetriever, oAgendaItem, GenerateMode.Agenda, Template, True, False, False, ForceReBuild, -1, genParams, entireCache)
    End Function

    Public Function GenerateResolutionPrintout(ByVal oResolution As DB_1_0.ResolutionRow, ByVal oFileRetriever As IGeneratorInterop, ByVal oMinutesItem As DB_1_0.MinutesItemRow, ByVal Template As M2Common.ResolutionTemplateSetting, ByVal ForceReBuild As Boolean, ByVal params As GenerateParams, Optional ByVal entireCache As M2Common.DB = Nothing) As String
        ' The minutes item travels as the DataRow argument. Its table name later selects the
        ' MinutesItem lookup and the -M prefix in the cached file name.
        Return GenerateResolutionPrintoutEx(oResolution, oFileRetriever, oMinutesItem, GenerateMode.Agenda, Template, True, False, False, ForceReBuild, -1, params, entireCache)
    End Function

    ''' <summary>
    ''' Renders an agenda, minutes or letter document to sDestinationPath. For agenda and minutes
    ''' types, it also rewrites the item page-number column from the output bookmarks.
    ''' </summary>
    Public Sub GenerateMinutesOrAgendaOrLetter(ByVal oFileRetriever As IGeneratorInterop, ByVal sDestinationPath As String, ByVal iVersion As M2Common.TemplateSetDocType, ByVal itemID As Long, ByVal oParams As GenerateParams, ByVal dsMain As M2Common.DB)
        Dim fAgendaOnly As Boolean
        Dim fLetterOnly As Boolean

        ' Doc types not listed here leave both flags False, so they take the minutes page-number
        ' branch below. Letter types skip page numbers entirely.
        Select Case iVersion
            Case M2Common.TemplateSetDocType.AgendaPackets, M2Common.TemplateSetDocType.PublicAgendaPackets, M2Common.TemplateSetDocType.StaffAgendaPackets, _
                M2Common.TemplateSetDocType.BoardAgendaPackets
                fAgendaOnly = True
            Case M2Common.TemplateSetDocType.MinutesPackets, M2Common.TemplateSetDocType.PublicMinutesPackets, M2Common.TemplateSetDocType.StaffMinutesPackets, _
                M2Common.TemplateSetDocType.BoardMinutesPackets
                fAgendaOnly = False
            Case M2Common.TemplateSetDocType.Letter, M2Common.TemplateSetDocType.ActionLetter
                fLetterOnly = True
        End Select

        Dim dsGeneration As New DB
        ' Merging the master cache first and dsMain second lets dsMain rows replace cache rows
        ' with the same primary key. dsMain itself stays the table whose page numbers are updated.
        dsGeneration.Merge(Main.Master.Cache)
        dsGeneration.Merge(dsMain)

        ' The destination path reaches the generator only in quick-preview mode; otherwise it
        ' receives an empty string.
        Dim oGenerator As New Generator(oFileRetriever, IIf(oParams.QuickPreviewMode, sDestinationPath, ""))
        Dim oOutput As GeneratorOutput = oGenerator.GenerateDocument(iVersion, oParams, itemID, dsGeneration)

        If fAgendaOnly Then
            Dim pageNumColumnName = Util.GetPageNumColName(iVersion, False)
            ' Clears every non-null page number for this agenda first, so items missing from the
            ' new bookmarks end up null instead of keeping a stale page.
            Util.UpdateField(dsMain.AgendaItem, pageNumColumnName, DBNull.Value, "AgendaID = " & itemID & " AND " & pageNumColumnName & " Is Not Null")
            Aspose_SaveBookmarkPageNumbers(oOutput, dsMain.AgendaItem.Columns(pageNumColumnName), "AgendaItem")
        ElseIf Not fLetterOnly Then
            Dim pageNumColumnName = Util.GetPageNumColName(iVersion, False)
            ' Same clearing pass for minutes items, filtered by MinutesID.
            Util.UpdateField(dsMain.MinutesItem, pageNumColumnName, DBNull.Value, "MinutesID = " & itemID & " AND " & pageNumColumnName & " Is Not Null")
            Aspose_SaveBookmarkPageNumbers(oOutput, dsMain.MinutesItem.Columns(pageNumColumnName), "MinutesItem")
        End If
        ' The save happens after the page numbers are written, so a failing save still leaves
        ' dsMain holding the new numbers.
        oOutput.GeneratedDocument.Save(sDestinationPath)

    End Sub

    Public Function GeneratePacket(ByVal oFileRetriever As IGeneratorInterop, ByVal iVersion As M2Common.TemplateSetDocType, ByVal itemID As Long, ByVal oParams As GenerateParams, ByVal dsMain As M2Common.DB) As GeneratorPacketOutput
        ' Each packet type first clears its own appendix page-number column. It then returns
        ' Nothing without generating when the matching BuildAppendix flag is off. Doc types
        ' outside these eight cases generate with no clearing.
        Select Case iVersion
            Case TemplateSetDocType.AgendaPackets
                Util.UpdateField(dsMain.AgendaItem, "PageNumAppendix", DBNull.Value, "AgendaID = " & itemID & " AND PageNumAppendix Is Not Null")
                If Not oParams.BuildAppendix Then
                    Return Nothing
                End If
            Case TemplateSetDocType.PublicAgendaPackets
                Util.UpdateField(dsMain.AgendaItem, "PageNumPublicAppendix", DBNull.Value, "AgendaID = " & itemID & " AND PageNumPublicAppendix Is Not Null")
                If Not oParams.BuildAppendixPublic Then
                    Return Nothing
                End If
            Case TemplateSetDocType.StaffAgendaPackets
                Util.UpdateField(dsMain.AgendaItem, "PageNumStaffAppendix", DBNull.Value, "AgendaID = " & itemID & " AND PageNumStaffAppendix Is Not Null")
                If Not oParams.BuildAppendixStaff Then
                    Return Nothing
                End If
            Case TemplateSetDocType.BoardAgendaPackets
                Util.UpdateField(dsMain.AgendaItem, "PageNumBoardAppendix", DBNull.Value, "AgendaID = " & itemID & " AND PageNumBoardAppendix Is Not Null")
                If Not oParams.BuildAppendixBoard Then
                    Return Nothing
                End If
            Case TemplateSetDocType.MinutesPackets
                Util.UpdateField(dsMain.MinutesItem, "PageNumAppendix", DBNull.Value, "MinutesID = " & itemID & " AND PageNumAppendix Is Not Null")
                If Not oParams.BuildAppendix Then
                    Return Nothing
                End If
            Case TemplateSetDocType.PublicMinutesPackets
                Util.UpdateField(dsMain.MinutesItem, "PageNumPublicAppendix", DBNull.Value, "MinutesID = " & itemID & " AND PageNumPublicAppendix Is Not Null")
                If Not oParams.BuildAppendixPublic Then
                    Return Nothing
                End If
            Case TemplateSetDocType.StaffMinutesPackets
                Util.UpdateField(dsMain.MinutesItem, "PageNumStaffAppendix", DBNull.Value, "MinutesID = " & itemID & " AND PageNumStaffAppendix Is Not Null")
                If Not oParams.BuildAppendixStaff Then
                    Return Nothing
                End If
            Case TemplateSetDocType.BoardMinutesPackets
                Util.UpdateField(dsMain.MinutesItem, "PageNumBoardAppendix", DBNull.Value, "MinutesID = " & itemID & " AND PageNumBoardAppendix Is Not Null")
                If Not oParams.BuildAppendixBoard Then
                    Return Nothing
                End If
        End Select
        Dim dsGeneration As New DB
        dsGeneration.Merge(Main.Master.Cache)
        dsGeneration.Merge(dsMain)

        ' The generator gets no destination path and returns a packet object instead of saving a
        ' file here.
        Dim oGenerator As New Generator(oFileRetriever, "")
        Return oGenerator.GeneratePacket(iVersion, oParams, itemID, dsGeneration)

    End Function

    Public Sub GenerateSupplementalReport(ByVal oFileRetriever As IGeneratorInterop, ByVal sDestinationPath As String, ByVal iDocType As M2Common.TemplateSetDocType, ByVal iTemplateID As Integer, ByVal sReportName As String, ByVal iDocumentID As Integer, ByVal dsMain As M2Common.DB)
        Dim dsGeneration As New DB
        dsGeneration.Merge(Main.Master.Cache)
        dsGeneration.Merge(dsMain)

        Dim oGenerator As New Generator(oFileRetriever, "")
        ' The report is built with default GenerateParams, saved, and then opened through
        ' Process.Start with the shell's associated application.
        Dim oParams As New GenerateParams
        Dim oOutput As GeneratorOutput = oGenerator.GenerateSupplementalReport(iDocType, oParams, iDocumentID, iTemplateID, sReportName, dsGeneration)

        oOutput.GeneratedDocument.Save(sDestinationPath)
        System.Diagnostics.Process.Start(sDestinationPath)

    End Sub

    ''' <summary>
    ''' Shared body of every printout overload. Returns the printout file path, or Nothing when
    ''' there is no resolution or the template yields a blank document. Any failure is rethrown as a
    ''' new Exception carrying only the original message text.
    ''' </summary>
    Private Function GenerateResolutionPrintoutEx(ByVal oResolution As DB_1_0.ResolutionRow, ByVal FileRetriever As IGeneratorInterop, ByVal oAgendaMinutesItem As DataRow, ByVal GenerateMode As M2Common.GenerateMode, ByVal Template As M2Common.ResolutionTemplateSetting, ByVal fShowProgress As Boolean, ByVal fRetrieveResolution As Boolean, ByVal fRetrieveTemplate As Boolean, ByVal ForceReBuild As Boolean, Optional ByVal TemplateID As Long = -1, Optional ByVal params As GenerateParams = Nothing, Optional ByVal entireCache As M2Common.DB = Nothing) As String
        ' Defaults let DocTypeForAppendix and the generator read params without null checks.
        If params Is Nothing Then params = New GenerateParams
        Dim aApartmentThreadAttribute As New System.STAThreadAttribute()
        Try
            ' Returning here still runs the Finally block, so ProgressEnd is called even though
            ' ProgressBegin was not.
            If oResolution Is Nothing Then Return Nothing

            If (fShowProgress) Then
                FileRetriever.ProgressBegin("Generating " & Main.Master.Terminology.LegislativeFilePrintOut & " of " & oResolution.Util.GetResolutionTypeAndNum(oResolution, False))
            End If

            Dim ds As M2Common.DB
            ' Without a supplied cache, builds a private DB from the master cache plus the
            ' resolution's DataSet. A supplied entireCache is used as is and is also forwarded to
            ' Aspose_GeneratePrintout.
            If entireCache Is Nothing Then
                ds = New M2Common.DB
                ds.Merge(Main.Master.Cache)
                ds.Merge(oResolution.DS)
            Else
                ds = entireCache
            End If
            ' Rebinds the resolution and any passed item to their copies inside ds, so later
            ' lookups such as the item's agenda or minutes row walk the merged data.
            oResolution = ds.Resolution.FindByResolutionID(oResolution.ResolutionID)
            If oAgendaMinutesItem IsNot Nothing Then
                If oAgendaMinutesItem.Table.TableName = "AgendaItem" Then
                    oAgendaMinutesItem = ds.AgendaItem.FindByAgendaItemID(oAgendaMinutesItem("AgendaItemID"))
                Else
                    oAgendaMinutesItem = ds.MinutesItem.FindByMinutesItemID(oAgendaMinutesItem("MinutesItemID"))
                End If
            Else
                ' With no item given, the latest voted minutes item is used. It may still be
                ' Nothing, which GetMeetingForPrintout handles.
                oAgendaMinutesItem = GetBestAgendaOrMinutesItemForPrintout(oResolution, ds)
            End If
            If fRetrieveResolution Then
                oResolution.DS.Merge(FileRetriever.ResolutionGet(oResolution.ResolutionID))
                If oResolution Is Nothing Then Return Nothing
            End If
            Dim oMeeting As DB_1_0.MeetingRow = Nothing
            ' Both are passed by reference: oMeeting is filled in, and when no item exists the
            ' item may be set from the resolution's meeting.
            GetMeetingForPrintout(oMeeting, oAgendaMinutesItem, oResolution)

            If oMeeting Is Nothing Then
                Throw New Exception("The " & oResolution.LegiFileTypeRow.LegiFileTypeName & " must have a target meeting before it can be generated.")
            End If

            ' The prefix keeps cached files for different items apart. For minutes item 42 with
            ' DocTypeForAppendix 3 it becomes -M42-3.
            Dim templatePrefix As String = String.Empty
            If TypeOf oAgendaMinutesItem Is DB_1_0.MinutesItemRow Then
                templatePrefix = "-M" & CType(oAgendaMinutesItem, DB_1_0.MinutesItemRow).MinutesItemID
            ElseIf TypeOf oAgendaMinutesItem Is DB_1_0.AgendaItemRow Then
                templatePrefix = "-A" & CType(oAgendaMinutesItem, DB_1_0.AgendaItemRow).AgendaItemID
            End If
            If params.DocTypeForAppendix > 0 Then
                templatePrefix &= "-" & CInt(params.DocTypeForAppendix)
            End If

            Dim oLegiFileType As DB_1_0.LegiFileTypeRow = oResolution.Util.GetLegiFileType(oResolution)
            Dim iTemplateID As Integer

            ' An explicit TemplateID wins. Otherwise Agenda and Minutes modes choose by Template
            ' and every other mode uses the printout template. A Template value other than the two
            ' handled leaves iTemplateID at 0.
            If TemplateID <> -1 Then
                iTemplateID = TemplateID
            Else
                If (GenerateMode = GenerateMode.Agenda) Or (GenerateMode = GenerateMode.Minutes) Then
                    Select Case Template
                        Case ResolutionTemplateSetting.PrintoutTemplate
                            iTemplateID = oLegiFileType.PrintoutTemplateID
                        Case ResolutionTemplateSetting.AppendixTemplate
                            ' A null appendix template is reported with an explanatory message
                            ' instead of reading the null typed field.
                            If oLegiFileType.IsAppendixTemplateIDNull Then
                                Throw New Exception("The Legislative File Type does not have an " & "Appendix Template selected and can not generate the document as requested.")
                            End If
                            iTemplateID = oLegiFileType.AppendixTemplateID
                    End Select
                Else
                    iTemplateID = oLegiFileType.PrintoutTemplateID
                End If
            End If

            ' Even when the caller opted out, a template whose local file is missing is fetched so
            ' the generator has a source.
            If (fRetrieveTemplate = False) AndAlso (Not File.Exists(FileRetriever.GetTemplatePath(iTemplateID))) Then fRetrieveTemplate = True

            If (fRetrieveTemplate = True) Then
                oResolution.DS.Merge(FileRetriever.TemplateGet(iTemplateID, Nothing))
            End If
            If fShowProgress Then FileRetriever.ProgressUpdate(10)

            'Now check if the printout has already been generated, to save time.
            Dim oTemplateRow As DB_1_0.TemplateRow = oResolution.DS.Template.FindByTemplateID(iTemplateID)
            Dim sSourceFilePath As String = FileRetriever.GetTemplatePath(oTemplateRow.TemplateID)

            Dim sFileExtProduced As String
            ' Same test as DoesAgencySupportDocx, applied only to templates stored as doc.
            ' Templates in any other format produce a doc file name.
            If oTemplateRow.FileFormat = "doc" AndAlso Main.Master.AgencySettings.GenerateInDocx AndAlso If(OfficeUtils.GetWordVersion()?.FileMajorPart, 0) >= 14 Then
                'Changing the generator to produce .docx instead of .doc
                sFileExtProduced = "docx"
            Else
                sFileExtProduced = "doc"
            End If

            ' The name combines resolution, template and prefix. For example, resolution 7,
            ' template 5 and prefix -M42-3 give Printout-7-5-M42-3.docx in the temp work folder.
            Dim sDestinationFilePath As String = FileRetriever.GetTempWorkFilePath("Printout-" & CStr(oResolution.ResolutionID) & "-" & CStr(oTemplateRow.TemplateID) & templatePrefix & "." & sFileExtProduced)
            If (Not ForceReBuild) AndAlso File.Exists(sDestinationFilePath) Then
                Dim dtLastWrite As DateTime = File.GetLastWriteTime(sDestinationFilePath)
                ' Backdating the file time by five minutes means reuse requires both the template
                ' update and the resolution update to predate the write by at least five minutes.
                ' A file written at 10:00 counts as 9:55, so a resolution updated at 9:58 forces
                ' regeneration.
                dtLastWrite = dtLastWrite.AddMinutes(-5)
                ' Reuse also needs a known template update time and Agenda or Minutes mode, so
                ' every other mode always regenerates.
                If Not (oTemplateRow.IsFileUpdatedNull OrElse (dtLastWrite < oTemplateRow.FileUpdated) OrElse (dtLastWrite < oResolution.Updated)) AndAlso ((GenerateMode = GenerateMode.Agenda) Or (GenerateMode = GenerateMode.Minutes)) Then
                    Return sDestinationFilePath
                End If
            End If

            ' True only for an agenda item; a minutes item or no item gives False.
            Dim generatingFromAgenda As Boolean = oAgendaMinutesItem IsNot Nothing AndAlso TypeOf oAgendaMinutesItem Is DB_1_0.AgendaItemRow
            If Aspose_GeneratePrintout(FileRetriever, oResolution, oMeeting.MeetingID, iTemplateID, sDestinationFilePath, GenerateMode, generatingFromAgenda, params, entireCache) Then
                Return sDestinationFilePath
            End If
            ' Reached when Aspose_GeneratePrintout reports a blank document.
            Return Nothing
        Catch ex As Exception
            Throw New Exception("Error Generating " & Main.Master.Terminology.LegislativeFilePrintOut & " for " & oResolution.Util.GetResolutionTypeAndNum(oResolution, False) & vbCrLf & ex.Message)
        Finally
            ' Runs on success, early return and error alike, regardless of fShowProgress.
            FileRetriever.ProgressEnd()
        End Try

    End Function

    ''' <summary>
    ''' Prefers the meeting of the item's parent agenda or minutes, then falls back to the
    ''' resolution's own MeetingID. When falling back with no item, it also picks this resolution's
    ''' item on that meeting, and the results land in the ByRef arguments.
    ''' </summary>
    Private Function GetMeetingForPrintout(ByRef oMeeting As DB_1_0.MeetingRow, ByRef oAgendaMinutesItem As DataRow, ByVal oResolution As DB_1_0.ResolutionRow) As DB_1_0.MeetingRow
        Dim oAgendaRow As DB_1_0.AgendaRow, oMinutesRow As DB_1_0.MinutesRow
        If oAgendaMinutesItem IsNot Nothing Then
            If TypeOf oAgendaMinutesItem Is DB_1_0.AgendaItemRow Then
                oAgendaRow = CType(oAgendaMinutesItem, DB_1_0.AgendaItemRow).AgendaRow
                If oAgendaRow IsNot Nothing Then
                    oMeeting = oAgendaRow.DS.Meeting.FindByMeetingID(oAgendaRow.MeetingID)
                End If
            ElseIf TypeOf oAgendaMinutesItem Is DB_1_0.MinutesItemRow Then
                oMinutesRow = CType(oAgendaMinutesItem, DB_1_0.MinutesItemRow).MinutesRow
                If oMinutesRow IsNot Nothing Then
                    oMeeting = oMinutesRow.DS.Meeting.FindByMeetingID(oMinutesRow.MeetingID)
                End If
            End If
        End If
        If oMeeting Is Nothing AndAlso Not oResolution.IsMeetingIDNull Then
            oMeeting = oResolution.DS.Meeting.FindByMeetingID(oResolution.MeetingID)
            If oAgendaMinutesItem Is Nothing AndAlso oMeeting IsNot Nothing Then
                ' Looks up a minutes row and an agenda row for the meeting. If a minutes row
                ' exists but holds no item for this resolution, the item stays Nothing and the
                ' agenda is not tried.
                Dim oMinutes As DB_1_0.MinutesRow = CType(Util.FindRow(Util.GetDB(oResolution).Minutes, "MeetingID=" & oMeeting.MeetingID, Nothing, DataViewRowState.CurrentRows), DB_1_0.MinutesRow)
                Dim oAgenda As DB_1_0.AgendaRow = CType(Util.FindRow(Util.GetDB(oResolution).Agenda, "MeetingID=" & oMeeting.MeetingID, Nothing, DataViewRowState.CurrentRows), DB_1_0.AgendaRow)
                If oMinutes IsNot Nothing Then
                    oAgendaMinutesItem = Util.FindRow(Util.GetDB(oResolution).MinutesItem, "ResolutionID=" & oResolution.ResolutionID & " AND MinutesID=" & oMinutes.MinutesID, Nothing, DataViewRowState.CurrentRows)
                ElseIf oAgenda IsNot Nothing Then
                    oAgendaMinutesItem = Util.FindRow(Util.GetDB(oResolution).AgendaItem, "ResolutionID=" & oResolution.ResolutionID & " AND AgendaID=" & oAgenda.AgendaID, Nothing, DataViewRowState.CurrentRows)
                End If
            End If
        End If
        Return oMeeting
    End Function

    ''' <summary>
    ''' Among this resolution's minutes items that have a vote result and a reachable meeting,
    ''' returns the one with the latest meeting date, or Nothing when none qualify.
    ''' </summary>
    Private Function GetBestAgendaOrMinutesItemForPrintout(ByVal oResolution As DB_1_0.ResolutionRow, ByVal ds As M2Common.DB) As DataRow
        Dim oList As New List(Of KeyValuePair(Of DB_1_0.MeetingRow, DB_1_0.MinutesItemRow))
        Dim aAllMinutesItems As DataRow() = ds.MinutesItem.Select("ResolutionID=" & oResolution.ResolutionID & " AND VoteResultID IS NOT NULL")
        For Each oMinutesItem As DB_1_0.MinutesItemRow In aAllMinutesItems
            Dim oMinutes As DB_1_0.MinutesRow = oMinutesItem.MinutesRow
            Dim oMeeting As DB_1_0.MeetingRow = oMinutes?.MeetingRowByMeetingMinutes

            ' Items whose minutes or meeting is missing are dropped, which also keeps null keys
            ' away from the comparer.
            If oMeeting IsNot Nothing Then
                oList.Add(New KeyValuePair(Of DB_1_0.MeetingRow, DB_1_0.MinutesItemRow)(oMeeting, oMinutesItem))
            End If
        Next
        ' The ascending sort puts the latest meeting last. List.Sort is not stable, so among items
        ' with the same meeting date the one returned is not fixed.
        oList.Sort(New MeetingMinutesItemComparer)
        If oList.Count > 0 Then
            Return oList.Last.Value
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Orders the pairs by the meeting's MeetingDate alone, ascending. The minutes item plays no
    ''' part, so equal dates compare as 0.
    ''' </summary>
    Public Class MeetingMinutesItemComparer
        Implements IComparer(Of KeyValuePair(Of DB_1_0.MeetingRow, DB_1_0.MinutesItemRow))

        Public Function Compare(ByVal x As System.Collections.Generic.KeyValuePair(Of DB_1_0.MeetingRow, DB_1_0.MinutesItemRow), ByVal y As System.Collections.Generic.KeyValuePair(Of DB_1_0.MeetingRow, DB_1_0.MinutesItemRow)) As Integer Implements System.Collections.Generic.IComparer(Of System.Collections.Generic.KeyValuePair(Of DB_1_0.MeetingRow, DB_1_0.MinutesItemRow)).Compare
            Return x.Key.MeetingDate.CompareTo(y.Key.MeetingDate)
        End Function
    End Class

    ''' <summary>
    ''' Renders the printout through Generator, saves it to sDestinationPath, converts it when
    ''' CanConvertToDocx allows, and opens it in interactive modes. Returns False only for a blank
    ''' document.
    ''' </summary>
    Private Function Aspose_GeneratePrintout(ByVal interop As IGeneratorInterop, ByVal oResolution As M2Common.DB_1_0.ResolutionRow, ByVal iMeetingID As Long, ByVal iTemplateID As Long, ByVal sDestinationPath As String, ByVal GenMode As M2Common.GenerateMode, ByVal GeneratingFromAgenda As Boolean, ByVal params As GenerateParams, ByVal entireCache As M2Common.DB) As Boolean

        Dim oDocOutput As GeneratorOutput
        ' Interactive modes are anything other than Agenda, Minutes or ResolutionRaw; only they
        ' show the blank-template message and open the result.
        Dim bOpen As Boolean = (GenMode <> GenerateMode.Agenda) AndAlso (GenMode <> GenerateMode.Minutes) AndAlso (GenMode <> GenerateMode.ResolutionRaw)

        Dim ds As New M2Common.DB
        If entireCache Is Nothing Then
            ds = New M2Common.DB
            ds.Merge(Main.Master.Cache)
            ds.Merge(oResolution.DS)
        Else
            ds = entireCache
        End If

        Dim oGenerator As New Generator(interop, "")
        ' The mode becomes three separate flags, at most one of them True, and
        ' GeneratingFromAgenda is passed through unchanged.
        Dim aDoc As Aspose.Words.Document = oGenerator.GeneratePrintout(params, oResolution.ResolutionID, CInt(iMeetingID), iTemplateID, ds, GenMode = GenerateMode.Minutes, GenMode = GenerateMode.Agenda, GenMode = GenerateMode.ResolutionRaw, GeneratingFromAgenda)
        ' A blank result means the template declines this item, so nothing is saved and the caller
        ' returns Nothing.
        If AsposeHelper.DocumentIsBlank(aDoc) Then
            If bOpen Then
                MsgBox("This " & Main.Master.Terminology.LegislativeFilePrintOut & " template has been designed to not produce a document for this item.", MsgBoxStyle.Exclamation, "Zenralio Agendas + Minutes")
            End If
            Return False
        End If
        aDoc.Save(sDestinationPath)

        If CanConvertToDocx(sDestinationPath) Then
            Try
                ' Conversion writes to a fresh temp file, then deletes the original and moves the
                ' converted file to the same path with a .docx extension.
                Dim tempFileForConvertedDocument As String = Path.GetTempFileName
                CydeVio.DocxConverter.DocxConverter.ConvertToDocx(sDestinationPath, tempFileForConvertedDocument)
                File.Delete(sDestinationPath)
                sDestinationPath = Path.ChangeExtension(sDestinationPath, ".docx")
                File.Move(tempFileForConvertedDocument, sDestinationPath)
            Catch ex As Exception
                ' Conversion errors are logged and swallowed, so the method continues and still
                ' returns True.
                ExUtil.ExLog(ex, MTErrorLevel.Error, True)
            End Try
        End If

        If bOpen Then
            ' When conversion ran, the path opened here is the post-conversion name.
            interop.OpenDocument(sDestinationPath)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Copies page numbers from BookmarkPageNumbers into oPageNumColumn. Only keys shaped Prefix_ID
    ''' are used, and the row is found through the table's primary key. Keys with a non-numeric ID
    ''' or no matching row are ignored.
    ''' </summary>
    Private Sub Aspose_SaveBookmarkPageNumbers(ByVal oGeneratedDoc As GeneratorOutput, ByVal oPageNumColumn As DataColumn, ByVal Prefix As String)
        Dim oTable As DataTable = oPageNumColumn.Table
        Dim oRow As DataRow

        Dim sItemID As String
        Prefix = Prefix & "_"
        For Each sKey As String In oGeneratedDoc.BookmarkPageNumbers.Keys
            If sKey.StartsWith(Prefix) Then
                sItemID = sKey.Substring(Prefix.Length)
                ' Underscores in the ID part become hyphens. A key AgendaItem__5 leaves "_5",
                ' becomes "-5", and finds the row whose ID is -5.
                sItemID = sItemID.Replace("_", "-")
                If IsNumeric(sItemID) Then
                    ' Writing through the column object lets the same routine fill whichever
                    ' page-number column the caller chose.
                    oRow = oTable.Rows.Find(CLng(sItemID))
                    If oRow IsNot Nothing Then
                        oRow(oPageNumColumn) = oGeneratedDoc.BookmarkPageNumbers(sKey)
                    End If
                End If
            End If
        Next
    End Sub

End Module
