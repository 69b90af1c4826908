' Adds update launching, permission checks, a daily debug log, toolbar template buttons,
' change-grid helpers, a Laserfiche import-list writer and a recent-server-address file to the
' application object. Launching an update walks through up to three start methods, using
' DownloadedUpdatePath and the AutoUpdateRunAs settings, and stops at the first that does not
' throw. The change-grid routines share ChangesGrid_ItemWasModifiedSince, so the count and the row
' filter apply the same rule. Every launch step writes through DebugLog, which does nothing unless
' DebugMode is on. With Option Compare Text, string = and <> here ignore case.
Option Compare Text

Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.frmAgenda
Imports MinuteTraq.frmMinutes
Imports MinuteTraq.frmMinutes.MinutesItemResolutionStates
Imports MinuteTraqMisc.Enums
Imports System.IO
Imports System.Net
Imports System.Text
Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.SecurityGroupReportFrm
Imports MinuteTraqMisc
Imports MinuteTraqMisc.MTCUtil
Imports System.Security
Imports System.Runtime.InteropServices
Imports MinuteTraq.EditInNet
Imports M2Common.Util
Imports MinuteTraq.My.Resources
Imports MinuteTraq.GarnoDor
Imports M2Common.ModelExtension
Imports M2Common.MTWSClient
Imports M2Common.Model.Abstraction
Imports MinuteTraq.frmTemplate
Imports System.Security.Principal
Imports M2Common.Model.Agenda
Imports M2Common.Wrappers
Imports Infragistics.Win.UltraWinGrid
Imports M2Common.MTWSClient.Enums
Imports System.Management
Imports Microsoft.VisualBasic.Logging
Imports DataFileType = M2Common.DataFileType
Imports MinutesItemType = M2Common.MinutesItemType
Imports TemplateType = M2Common.TemplateType
Partial Public Class MinuteTraqApp
    Implements IDisposable


    Public Template As frmTemplate
    Public LegiFileType As frmLegiFileType

    ''' <summary>
    ''' Returns True as soon as one Process.Start call does not throw, trying in order: a plain
    ''' start, a start as the stored run-as account, then the shell "runas" verb. Failures move down
    ''' the chain through GoTo, so each later block runs only after the earlier ones failed or were
    ''' skipped.
    ''' </summary>
    Private Function LaunchUpdate_Helper() As Boolean
        Main.App.UpdateInstalledProgramPath()
        Dim bLaunchedSuccess As Boolean

        ' The credential overload of Process.Start takes the password only as a SecureString, so
        ' the stored text is copied into it one character at a time.
        Dim pwd As New System.Security.SecureString

        If Not M2Common.Util.Empty(Me.AutoUpdateRunAsPassword) Then
            For Each c As Char In Main.App.AutoUpdateRunAsPassword.ToCharArray
                pwd.AppendChar(c)
            Next
        End If

        'Try Launching normally...
        'This will succeed if the user has Administator Rights already on the system.
        Try
            Me.DebugLog("Launching update normally")
            ' Starts the file under the current user's token. If this throws, the code jumps
            ' straight to the stored-credential attempt.
            Process.Start(Me.DownloadedUpdatePath)
            bLaunchedSuccess = True
        Catch ex As Exception
            Me.DebugLog("Error launching update normally: " & ex.Message)
            GoTo UsingStoredCredentials
        End Try

        ' Reached only on success, because the failure path leaves through GoTo before this line.
        Return bLaunchedSuccess

UsingStoredCredentials:
        ' Needs both a domain user and a password. If either is empty, this block is skipped and
        ' control falls through to the runas label.
        If Not M2Common.Util.Empty(Main.App.AutoUpdateRunAsDomainUser) AndAlso Not M2Common.Util.Empty(Main.App.AutoUpdateRunAsPassword) Then
            'Try Launching using username and password specified in the App Settings.
            'This will succeed if the user has specified an administrator/update user
            'credentials in the app settings, that can start the program without need for
            'typing in a password.
            Try
                Me.DebugLog("Launching update using stored credentials")
                Dim sLoginNameArray() As String = Main.App.AutoUpdateRunAsDomainUser.Split("\")
                Dim sDomain As String = ""
                Dim sName As String = ""
                If sLoginNameArray.Length = 2 Then
                    sDomain = sLoginNameArray(0)
                    sName = sLoginNameArray(1)
                Else
                    sName = Main.App.AutoUpdateRunAsDomainUser
                End If

                ' Runs the file as the stored account, so no prompt is shown. Bad credentials or a
                ' missing logon right throw, which leads on to the runas attempt.
                Process.Start(Me.DownloadedUpdatePath, sName, pwd, sDomain)
                bLaunchedSuccess = True
            Catch ex As Exception
                Me.DebugLog("Error launching update using stored credentials: " & ex.Message)
                GoTo UsingRunAs
            End Try

            Return bLaunchedSuccess
        End If

UsingRunAs:
        ''RUNAS starts a program using the installing windows User's credentials
        'access_security_error, may_need_administrator_error, access_denied,
        'error, Errors with code 5 or an Access Security Error, requires a user 
        'with Administrative Rights or RunAs mechanism to try again.
        Try
            Me.DebugLog("Launching update using runas")
            Dim p As New ProcessStartInfo
            p.FileName = Me.DownloadedUpdatePath
            ' Major version 6 and above means Vista or later. Older systems start the file with no
            ' verb, so there is no elevation prompt.
            If System.Environment.OSVersion.Version.Major >= 6 Then
                'Vista and Windows 7, Windows 10...but not XP
                'verb "runas" provides "right click -> run as administrator" functionality
                p.Verb = "runas"
            End If
            p.Arguments = ""
            p.WindowStyle = ProcessWindowStyle.Normal
            ' The shell must handle the start for the "runas" verb to apply. If the user cancels
            ' the elevation prompt, Process.Start throws and the method returns False.
            p.UseShellExecute = True
            Process.Start(p)
            bLaunchedSuccess = True
        Catch ex As Exception
            Me.DebugLog("Error launching update using runas: " & ex.Message)
            bLaunchedSuccess = False
        End Try

        Return bLaunchedSuccess
    End Function

    ''' <summary>
    ''' The write-check file is created in the download folder before anything else, but it is only
    ''' looked at when the user is not an administrator. An administrator always gets True.
    ''' </summary>
    Public Function CanDownloadUpdate() As Boolean
        Dim sTestFilePath As String
        sTestFilePath = MTCUtil.StandardUtil.CreateWritePermissionCheckFile(Main.App.DownloadedUpdateFolderPath)

        ''See if we can write to the folder path we will be downloading to.
        ''If not, then it is a permissions issue and the user will need to
        ''log in as a different user or run with different credentials.
        If M2Common.Util.IsInRole(WindowsBuiltInRole.Administrator) Then
            ''Running as Administrator on Vista and UAC is enabled on the system
            Return True
        ElseIf M2Common.Util.HasWritePermissions(sTestFilePath) Then
            ''If the user has Write permissions in the folder, then we 
            ''just have to run the process using the user's credentials.
            Return True
        Else
            ''We know the folder is Writable under UAC when running
            ''as an Administrator, but under non-elevated process, the
            ''folder is not Writable, this is by design to respect UAC.
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same rule as CanDownloadUpdate, but the write test is made against the running executable's
    ''' path, not the download folder.
    ''' </summary>
    Public Function CanRunUpdate() As Boolean
        ''See if we have Write permissions in the Main Executables or App DataFiles folder.
        ''If not, then it is a permissions issue and the user will need to
        ''log in as a different user or run with different credentials.
        If M2Common.Util.IsInRole(WindowsBuiltInRole.Administrator) Then
            ''Running as Administrator on Vista and UAC is enabled on the system
            Return True
        ElseIf M2Common.Util.HasWritePermissions(System.Windows.Forms.Application.ExecutablePath) Then
            ''If the user has Write permissions in the main EXE folder, then we 
            ''just have to run the process using the user's credentials.
            Return True
        Else
            ''We know the folder is Writable under UAC when running
            ''as an Administrator, but under non-elevated process, the
            ''folder is not Writable, this is by design to respect UAC.
            Return False
        End If
    End Function


#Region "Misc Methods"
    ''' <summary>
    ''' Gives one log file per calendar day under the user's temp folder. The folder and the empty
    ''' file are created the first time the property is read. On any failure it logs the exception
    ''' and returns an empty string.
    ''' </summary>
    Public ReadOnly Property DebugLogFile() As String
        Get
            Try
                Dim sFolderPath As String
                sFolderPath = System.IO.Path.GetTempPath & "MinuteTraq\DebugLog\"

                If Not System.IO.Directory.Exists(sFolderPath) Then
                    System.IO.Directory.CreateDirectory(sFolderPath)
                End If

                sFolderPath &= "DebugLog_" & Now.ToString("yyyy-MM-dd") & ".txt"
                If Not System.IO.File.Exists(sFolderPath) Then
                    ' File.Create returns an open stream. It is disposed at once so the file is
                    ' not left locked when DebugLog appends to it.
                    System.IO.File.Create(sFolderPath).Dispose()
                End If

                Return sFolderPath
            Catch ex As Exception
                M2Common.ExUtil.ExLog(ex)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Opens, appends one time-stamped line and closes the file on every call, so no handle stays
    ''' open between messages. If DebugLogFile returned an empty path, AppendText throws and the
    ''' error is only logged.
    ''' </summary>
    Public Sub DebugLog(ByVal sMessage As String)
        Try
            If Not Me.DebugMode Then Exit Sub
            Dim sw As StreamWriter = File.AppendText(Me.DebugLogFile)
            sw.WriteLine(DateTime.Now.ToLongTimeString() & " - " & sMessage)
            'close the stream
            sw.Close()
        Catch ex As Exception
            M2Common.ExUtil.ExLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one button per matching template under the area's AddStatement and AddMotion popups.
    ''' Keys look like "AgendaAddStatement_12", built from the area and the template ID. Nothing
    ''' here removes buttons added by earlier calls.
    ''' </summary>
    Public Sub RefreshTemplatesForAgendaOrMinutes(ByVal tbForm As ToolBarsManager, ByVal isAgenda As Boolean)
        Dim sArea As String
        If isAgenda Then
            sArea = "Agenda"
        Else
            sArea = "Minutes"
        End If

        Dim pmtAddStatement As PopupMenuTool = CType(tbForm.Tools(sArea & "AddStatement"), PopupMenuTool)
        Dim pmtAddMotion As PopupMenuTool = CType(tbForm.Tools(sArea & "AddMotion"), PopupMenuTool)

        Dim templateRow As M2Common.DB_1_0.TemplateRow
        Dim tbDynamicButton As ButtonTool

        ' With strict matching on, the first pass gets only plain HTML templates and the second
        ' pass only motion templates. A template therefore goes under just one of the two popups.
        Dim oTempType As New M2Common.Model.Abstraction.TemplateUsage
        With oTempType
            .Kind = TemplateKind.ContentSegment
            .TemplateType = TemplateType.HTMLTemplate
            .UseStrictTemplateTypeMatching = True
        End With
        For Each oTemp As M2Common.Model.Abstraction.ITemplate In oTempType.GetTemplatesForUsage(Main.Data.Cache.Template.GetITemplates)
            templateRow = CType(oTemp, M2Common.DB_1_0.TemplateRow)
            tbDynamicButton = New ButtonTool(sArea & "AddStatement_" & templateRow.TemplateID)
            tbDynamicButton.SharedProps.Caption = templateRow.Name
            If Not templateRow.IsDescriptionNull Then
                tbDynamicButton.SharedProps.ToolTipText = templateRow.Description
                tbDynamicButton.SharedProps.StatusText = templateRow.Description
            End If
            tbForm.Tools.Add(tbDynamicButton)
            pmtAddStatement.Tools.AddTool(tbDynamicButton.Key)
        Next

        oTempType = New M2Common.Model.Abstraction.TemplateUsage
        With oTempType
            .Kind = TemplateKind.ContentSegment
            .TemplateType = TemplateType.HTMLTemplateMotion
            .UseStrictTemplateTypeMatching = True
        End With
        For Each oTemp As M2Common.Model.Abstraction.ITemplate In oTempType.GetTemplatesForUsage(Main.Data.Cache.Template.GetITemplates)
            templateRow = CType(oTemp, M2Common.DB_1_0.TemplateRow)
            tbDynamicButton = New ButtonTool(sArea & "AddMotion_" & templateRow.TemplateID)
            tbDynamicButton.SharedProps.Caption = templateRow.Name
            If Not templateRow.IsDescriptionNull Then
                tbDynamicButton.SharedProps.ToolTipText = templateRow.Description
                tbDynamicButton.SharedProps.StatusText = templateRow.Description
            End If
            tbForm.Tools.Add(tbDynamicButton)
            pmtAddMotion.Tools.AddTool(tbDynamicButton.Key)
        Next
    End Sub

    ''' <summary>
    ''' Agenda takes priority: if iAgendaID is nonzero, iMinutesID is ignored, and if both are zero
    ''' the count is 0. For example, an agenda with 5 items of which 2 were changed after
    ''' dModifiedSince returns 2.
    ''' </summary>
    Public Function ChangesGrid_ChangedItemCount(ByVal ds As M2Common.DB, ByVal iAgendaID As Integer, ByVal iMinutesID As Integer, ByVal dModifiedSince As Date) As Integer
        Dim rws() As DataRow
        Dim iRowCount As Integer

        iRowCount = 0
        If iAgendaID <> 0 Then
            rws = ds.AgendaItem.Select("AgendaID = " & iAgendaID)
            For Each rwItem As AgendaItemRow In rws
                If ChangesGrid_ItemWasModifiedSince(ds, rwItem.AgendaItemID, 0, dModifiedSince) Then
                    iRowCount += 1
                End If
            Next
        ElseIf iMinutesID <> 0 Then
            rws = ds.MinutesItem.Select("MinutesID = " & iMinutesID)
            For Each rwItem As MinutesItemRow In rws
                If ChangesGrid_ItemWasModifiedSince(ds, 0, rwItem.MinutesItemID, dModifiedSince) Then
                    iRowCount += 1
                End If
            Next
        End If
        Return iRowCount
    End Function

    ''' <summary>
    ''' Hides grid rows that belong to another agenda or minutes, or that were not changed after
    ''' dModifiedSince. If both IDs are zero or less, RowFilteredOut is left as it was. Any
    ''' exception, such as a missing cell, hides the row.
    ''' </summary>
    Public Sub ChangesGrid_Filter(ByVal ds As M2Common.DB, ByVal iAgendaID As Integer, ByVal iMinutesID As Integer, ByVal oArgs As Infragistics.Win.UltraWinGrid.FilterRowEventArgs, ByVal dModifiedSince As Date)
        Try
            If iAgendaID > 0 Then
                If oArgs.Row.Cells("AgendaID").Value <> iAgendaID Then
                    oArgs.RowFilteredOut = True
                Else
                    oArgs.RowFilteredOut = Not ChangesGrid_ItemWasModifiedSince(ds, CInt(oArgs.Row.Cells("AgendaItemID").Value), 0, dModifiedSince)
                End If
            ElseIf iMinutesID > 0 Then
                If oArgs.Row.Cells("MinutesID").Value <> iMinutesID Then
                    oArgs.RowFilteredOut = True
                Else
                    oArgs.RowFilteredOut = Not ChangesGrid_ItemWasModifiedSince(ds, 0, CInt(oArgs.Row.Cells("MinutesItemID").Value), dModifiedSince)
                End If
            End If
        Catch ex As Exception
            oArgs.RowFilteredOut = True
        End Try
    End Sub

    ''' <summary>
    ''' If both IDs are positive, the minutes item wins because it is assigned last. The test is a
    ''' strict greater-than, so an item last changed exactly at dModifiedSince counts as unchanged.
    ''' </summary>
    Private Function ChangesGrid_ItemWasModifiedSince(ByVal ds As M2Common.DB, ByVal iAgendaItemID As Integer, ByVal iMinutesItemID As Integer, ByVal dModifiedSince As Date) As Boolean
        Dim oItem As M2Common.AgendaOrMinutesItem = Nothing
        If iAgendaItemID > 0 Then
            oItem = New M2Common.AgendaOrMinutesItem(ds.AgendaItem.FindByAgendaItemID(iAgendaItemID), ds)
        End If
        If iMinutesItemID > 0 Then
            oItem = New M2Common.AgendaOrMinutesItem(ds.MinutesItem.FindByMinutesItemID(iMinutesItemID), ds)
        End If
        If oItem Is Nothing Then
            Return False
        End If

        Return oItem.LastModified(True) > dModifiedSince
    End Function

    ''' <summary>
    ''' Treats the row as an agenda item first. If reading AgendaItemID or building that item
    ''' throws, the catch rebuilds it from MinutesItemID instead. It then fills the title, log, type
    ''' and last-change cells.
    ''' </summary>
    Public Sub ChangesGrid_InitializeRow(ByVal ds As M2Common.DB, ByVal oArgs As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        Dim oItem As M2Common.AgendaOrMinutesItem = Nothing
        Try
            oItem = New M2Common.AgendaOrMinutesItem(ds.AgendaItem.FindByAgendaItemID(oArgs.Row.Cells("AgendaItemID").Value), ds)
        Catch ex As Exception
            oItem = New M2Common.AgendaOrMinutesItem(ds.MinutesItem.FindByMinutesItemID(oArgs.Row.Cells("MinutesItemID").Value), ds)
        End Try
        oArgs.Row.Cells("ItemTitle").Value = oItem.Title(False)

        Dim rwLogs() As M2Common.DB_1_0.ResLogRow = oItem.GetLogs
        Dim sLog As String = ""
        Dim iCount As Integer = 0
        ' Takes at most the first five log rows, each put in front of the text so far, so the
        ' tooltip lists them newest-last-first. With logs A to G, the tooltip reads E, D, C, B, A
        ' while the cell shows G, the last row of the whole array.
        For Each rwLog As M2Common.DB_1_0.ResLogRow In rwLogs
            sLog = rwLog.Comment & vbCrLf & sLog
            iCount += 1
            If iCount >= 5 Then Exit For
        Next
        sLog = sLog.Trim
        If rwLogs.Length > 0 Then
            oArgs.Row.Cells("Log").Value = rwLogs(rwLogs.Length - 1).Comment
            oArgs.Row.Cells("Log").ToolTipText = sLog
        Else
            oArgs.Row.Cells("Log").Value = String.Empty
            oArgs.Row.Cells("Log").ToolTipText = String.Empty
        End If

        ' Items linked to a resolution show that resolution's LegiFile type name. All other items
        ' get a fixed label based on the item type.
        If oItem.HasResolution Then
            oArgs.Row.Cells("ItemType").Value = Main.Data.Cache.LegiFileType.FindByLegiFileTypeID(oItem.GetResolution.LegiFileTypeID).LegiFileTypeName
        Else
            Select Case oItem.ItemType
                Case MinutesItemType.Communication
                    oArgs.Row.Cells("ItemType").Value = "Communication"
                Case MinutesItemType.Attachment
                    oArgs.Row.Cells("ItemType").Value = "Attachment"
                Case Else
                    oArgs.Row.Cells("ItemType").Value = "Item"
            End Select
        End If

        oArgs.Row.Cells("Updated").Value = oItem.LastModified(True)
        oArgs.Row.Cells("UpdatedBy").Value = ds.Util.GetUserName(oItem.LastModifiedByUserID(True), "")
    End Sub

    ''' <summary>
    ''' Items of type Other always take the department of the meeting of their accepted minutes,
    ''' whatever the file type. Otherwise the file type decides: attachment, LegiFile and
    ''' communication files go through oItem, so they need a non-null item. Agenda and minutes files
    ''' look up iFileID as an agenda or minutes ID. Any other type returns Nothing.
    ''' </summary>
    Public Function EDMSGetDepartmentForLocalCopy(ByVal oDS As M2Common.DB, ByVal iFileType As M2Common.DataFileType, ByVal iFileID As Long, ByVal oItem As M2Common.AgendaOrMinutesItem) As M2Common.DB_1_0.DepartmentRow
        If oItem IsNot Nothing AndAlso oItem.DataRow IsNot Nothing AndAlso oItem.ItemType = MinutesItemType.Other Then
            Return oItem.GetAcceptMinutes.MeetingRowByMeetingMinutes.DepartmentRow
        End If

        Select Case iFileType
            Case DataFileType.Attachment
                Return oItem.GetAttachment.DepartmentRow
            Case DataFileType.ItemLegiFile
                Return oItem.GetResolution.DepartmentRowByDepartmentResolution
            Case DataFileType.CommunicationContent
                Return oItem.GetCommunication.MeetingRow.DepartmentRow
            Case DataFileType.Agenda, DataFileType.AgendaContent, DataFileType.AgendaCover, DataFileType.AgendaTOC, DataFileType.SessionContent, DataFileType.AgendaAppendix, DataFileType.AgendaSummary, DataFileType.AgendaTableFinancial
                Return oDS.Agenda.FindByAgendaID(iFileID).MeetingRow.DepartmentRow
            Case DataFileType.Minutes, DataFileType.MinutesContent, DataFileType.MinutesCover, DataFileType.MinutesTOC, DataFileType.MinutesSessionContent, DataFileType.MinutesAppendix, DataFileType.MinutesProposedRevision, DataFileType.MinutesSummary
                Return oDS.Minutes.FindByMinutesID(iFileID).MeetingRowByMeetingMinutes.DepartmentRow
        End Select
        Return Nothing
    End Function

#End Region

#Region "Laser Fiche"
    ''' <summary>
    ''' Builds a Laserfiche import-list text file: a folder path of Meetings, group, year and
    ''' date-time, then one STARTFIELDS…ENDFIELDS block with an ELECTRONIC line for each file.
    ''' Nothing is written if there is no meeting row or no matching file. Errors are logged as
    ''' warnings, and no file is written in that case.
    ''' </summary>
    Public Sub SaveEDMSDataToLaserFicheList(ByVal dsEDMS As DMSLocalCopy, ByVal dsLegiFile As M2Common.DB, ByVal filePath As String)
        Try
            'https://knowledgebase.laserfiche.com/Knowledgebase/Public/Template_Repository/Laserfiche_Template_Repository_-_Importing_Documents_via_Automation#library_imports_with_placeholders
            Dim oStr As New StringBuilder
            Dim oMeeting As DMSLocalCopy.MeetingInfoRow = dsEDMS.MeetingInfo.FirstOrDefault
            If oMeeting Is Nothing Then Exit Sub

            ' The filter lists the agenda and minutes file types as a comma-separated set of enum
            ' values. Resolution files are selected on their own on the next line.
            Dim aryAM As DMSLocalCopy.FileRow() = dsEDMS.File.Select("DataFileType in (" & M2Common.Util.CSVEnum(DatafileTypeUtil.DataFileTypesForAgendaMinutesIncludingHeaders, False) & ")")
            Dim aryRes As DMSLocalCopy.FileRow() = dsEDMS.File.Select("DataFileType = " & DataFileType.ItemLegiFile)

            If M2Common.Util.IsEmpty(aryAM) AndAlso M2Common.Util.IsEmpty(aryRes) Then
                ''No files to save.
                Exit Sub
            End If

            oStr.AppendLine("LASERFICHE IMPORT LIST")
            oStr.AppendLine("OVERWRITE(1)")
            oStr.AppendLine()
            oStr.AppendLine("FOLDERS(Meetings)")
            oStr.AppendLine("FOLDERS(" & EscapeLaserFicheText(oMeeting.MeetingGroupName) & ")")
            oStr.AppendLine("FOLDERS(" & oMeeting.MeetingDate.ToString("yyyy") & ")")
            ' This folder name uses dashes and a 12-hour clock with AM/PM. The matching field
            ' value below uses slashes.
            oStr.AppendLine("FOLDERS(" & oMeeting.MeetingDate.ToString("MM-dd-yyyy hh:mm tt") & ")")
            oStr.AppendLine()
            For Each row As DMSLocalCopy.FileRow In aryAM
                oStr.AppendLine("STARTFIELDS")
                oStr.AppendLine("Imported Agenda/Minutes")
                oStr.AppendLine(EscapeLaserFicheText(row.MeetingInfoRow.MeetingTypeName))
                oStr.AppendLine(EscapeLaserFicheText(row.MeetingInfoRow.MeetingGroupName))
                oStr.AppendLine(EscapeLaserFicheText(row.MeetingInfoRow.MeetingDate.ToString("MM/dd/yyyy hh:mm tt")))
                oStr.AppendLine(EscapeLaserFicheText(DataFileTypeToTerminology(CType(row.DataFileType, M2Common.DataFileType))))
                oStr.AppendLine(EscapeLaserFicheText(row.UniqueFileID))
                oStr.AppendLine("ENDFIELDS")
                oStr.AppendLine()
                oStr.AppendLine("ELECTRONIC(" & row.FullPath & ", " & EscapeLaserFicheText(DataFileTypeToTerminology(CType(row.DataFileType, M2Common.DataFileType))) & ")")
                oStr.AppendLine()
                oStr.AppendLine()
            Next

            ' The Supporting Documents folder line is written once, and only when at least one
            ' LegiFile file exists. It comes after every agenda and minutes block.
            If aryRes.Count > 0 Then
                oStr.AppendLine("FOLDERS(Supporting Documents)")
                oStr.AppendLine()
            End If

            For Each row As DMSLocalCopy.FileRow In aryRes
                ' Files whose FileID matches no resolution in dsLegiFile are skipped, with no
                ' block written for them.
                Dim oRes As DB_1_0.ResolutionRow = dsLegiFile.Resolution.FindByResolutionID(row.FileID)
                If oRes Is Nothing Then Continue For

                oStr.AppendLine("STARTFIELDS")
                oStr.AppendLine("Imported Legi Files")
                ' Each missing value still writes an empty line, so every LegiFile block has the
                ' same number of field lines in the same order.
                oStr.AppendLine(If(oRes.LegiFileTypeRow IsNot Nothing, EscapeLaserFicheText(oRes.LegiFileTypeRow.LegiFileTypeName), ""))
                oStr.AppendLine(EscapeLaserFicheText(Ne(oRes.ShortTitle, "")))
                oStr.AppendLine(EscapeLaserFicheText(Ne(oRes.Title, "")))
                oStr.AppendLine(If(oRes.DepartmentRowByDepartmentResolution IsNot Nothing, EscapeLaserFicheText(oRes.DepartmentRowByDepartmentResolution.DepartmentName), ""))
                Dim oUserAccount = dsLegiFile.UserAccount.FindByUserID(oRes.InitiatorUserID)
                oStr.AppendLine(If(oUserAccount IsNot Nothing, EscapeLaserFicheText(M2Common.DBExtensions.GetFullName(oUserAccount, "Unknown")), ""))
                oStr.AppendLine(If(oRes.ResolutionCategoryRow IsNot Nothing, EscapeLaserFicheText(oRes.ResolutionCategoryRow.ResolutionCategoryName), ""))
                ' Project names are joined with semicolons. Function names are joined with commas,
                ' but EscapeLaserFicheText turns those commas into spaces, so "Parks,Roads" is
                ' written as "Parks Roads".
                Dim sProjNames As String = StringJoin((From x In oRes.GetResolutionProjectRows Where x.ProjectRow IsNot Nothing Select y = x.ProjectRow.ProjectName), ";")
                oStr.AppendLine(If(Not Empty(sProjNames), EscapeLaserFicheText(sProjNames), ""))
                Dim sFuncNames As String = StringJoin((From x In oRes.GetResolutionFunctionRows Where x.FunctionalCategoryRow IsNot Nothing Select y = x.FunctionalCategoryRow.FunctionalCategoryName), ",")
                oStr.AppendLine(If(Not Empty(sFuncNames), EscapeLaserFicheText(sFuncNames), ""))
                oStr.AppendLine(Ne(row.MeetingInfoRow.MeetingDate.ToString("MM/dd/yyyy hh:mm tt"), ""))
                oStr.AppendLine(EscapeLaserFicheText(Ne(row.UniqueFileID, "")))

                oStr.AppendLine("ENDFIELDS")
                oStr.AppendLine()
                oStr.AppendLine("ELECTRONIC(" & row.FullPath & ", " & EscapeLaserFicheText(row.FileName) & ")")
                oStr.AppendLine()
                oStr.AppendLine()
            Next

            File.WriteAllText(filePath, oStr.ToString())
        Catch ex As Exception
            M2Common.ExUtil.ExLog(ex, M2Common.MTErrorLevel.Warning, True)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces every comma, parenthesis, carriage return and line feed with a space, because these
    ''' characters delimit the import list's FOLDERS and ELECTRONIC syntax and its
    ''' one-value-per-line fields. "Council (Regular)" becomes "Council  Regular ". Null or empty
    ''' input returns "".
    ''' </summary>
    Public Function EscapeLaserFicheText(ByVal str As String) As String
        If Empty(str) Then Return ""

        Return str.Replace(",", " ").Replace("(", " ").Replace(")", " ").Replace(vbCr, " ").Replace(vbLf, " ")
    End Function
#End Region

#Region "IP Address Memory"
    ''' <summary>
    ''' Keeps a most-recent-first list: the new address goes on top, followed by the old lines minus
    ''' blanks and any line equal to it, compared without case. The counter counts every old line
    ''' read, even skipped ones, so at most 10 old lines are examined and the file holds at most 11.
    ''' All errors are ignored.
    ''' </summary>
    Public Sub UpdateEBServerIPFile(ByVal sNewIP As String)
        'We do not override the app settings, just informally save the most common IP Addresses
        'that were last used for Remote EB connection.
        If M2Common.Util.Empty(sNewIP) Then Exit Sub
        Try
            ' Starts as a single empty line, so when no file exists the loop adds nothing and only
            ' the new address is written.
            Dim sAllLines() As String = {""}
            If System.IO.File.Exists(Me.PathEBServerConnectionIPsFile) Then
                sAllLines = System.IO.File.ReadAllLines(Me.PathEBServerConnectionIPsFile)
            End If

            Dim builder As New System.Text.StringBuilder
            builder.AppendLine(sNewIP.Trim)
            Dim MAX_IPs As Integer = 10
            Dim iCount As Integer = 1
            For Each sLine As String In sAllLines
                If iCount > MAX_IPs Then Exit For
                If Not M2Common.Util.Empty(sLine) AndAlso sLine.Trim <> sNewIP.Trim Then
                    builder.AppendLine(sLine.Trim)
                End If
                iCount += 1
            Next
            System.IO.File.WriteAllText(Me.PathEBServerConnectionIPsFile, builder.ToString)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A line of the form "address:port" uses its own port, and a bare address uses iPort. A line
    ''' with more than one colon splits into more than two parts and is skipped. Lines that are not
    ''' valid addresses are ignored.
    ''' </summary>
    Public Function GetSavedEBServerIPsFromFile(ByVal iPort As Integer) As List(Of System.Net.IPEndPoint)
        Dim aryIPEndPoint As New List(Of System.Net.IPEndPoint)
        Try
            Dim oIP As IPAddress = Nothing
            If System.IO.File.Exists(Me.PathEBServerConnectionIPsFile) = False Then Return aryIPEndPoint
            Dim aryLines() As String = System.IO.File.ReadAllLines(Me.PathEBServerConnectionIPsFile)
            For Each sLine As String In aryLines
                If sLine.Contains(":") Then
                    Dim aryEntry() As String = sLine.Split(":")
                    If aryEntry.Length = 2 AndAlso IPAddress.TryParse(aryEntry(0), oIP) AndAlso IsNumeric(aryEntry(1)) Then
                        ' The port text is converted to Integer implicitly. A value outside the
                        ' valid port range makes IPEndPoint throw, which ends the loop, and the
                        ' endpoints gathered so far are returned.
                        aryIPEndPoint.Add(New System.Net.IPEndPoint(oIP, aryEntry(1)))
                    End If
                ElseIf M2Common.Util.Empty(sLine) = False AndAlso IPAddress.TryParse(sLine, oIP) Then
                    aryIPEndPoint.Add(New System.Net.IPEndPoint(oIP, iPort))
                End If
            Next
        Catch ex As Exception
        End Try
        Return aryIPEndPoint
    End Function
#End Region

End Class
