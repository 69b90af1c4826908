' Builds the static HTML pages of the archive and supports the archive window around that work.
' For each video there is a four-frame page with title, player, index and meeting detail frames,
' plus public hearing blocks and resolution number labels, all read from the DS dataset. Shared
' fields tie the parts together. SetVariables fills sArchiveDirectory and the folder names that
' page links and IsBuilt rely on, so it must run first. CD holds the burner object, and mfRunning
' and bIsBuiltIndex drive which controls are enabled. The status and message methods pass
' themselves to the window's thread, so the build and copy threads can call them directly.
Option Compare Text
Option Explicit On

Imports log4net
Imports ElteVia.PresentationModels.MediaModels
Imports System.IO
Imports System.Threading
Imports XPBurn
Imports ElteVia.PresentationModels.DocumentModels
Imports ElteVia.PresentationModels.Common

Partial Public Class frmArchiveCD
    Inherits GarnoDor.Controls.Form

    ''' <summary>
    ''' Turns a resolution number of five or more digits into "year-sequence": 2019005 gives year
    ''' "2019" and rest "005", and CLng drops the zeros, giving "2019-5". Shorter or null numbers
    ''' fall back to the ResolutionID. A null row returns "".
    ''' </summary>
    Public Function FormatYearNum(ByVal res As M2Common.DB_1_0.ResolutionRow) As String
        Dim resolutionnum As Long
        Dim resolutionString As String
        Dim resolutionYear As String
        Dim strYear As String

        FormatYearNum = ""
        If res Is Nothing Then Exit Function

        ' A null number is treated as 0, so it takes the ResolutionID branch below.
        If res.IsResolutionNumNull Then
            resolutionnum = 0
        Else
            resolutionnum = res.ResolutionNum
        End If

        ' Only numbers above 9999 have at least five digits, so Substring(0, 4) always finds a
        ' year and at least one digit after it.
        If (resolutionnum > 9999) Then
            resolutionString = resolutionnum.ToString
            resolutionYear = resolutionString.Substring(0, 4)
            strYear = resolutionString.Substring(4)
            ' Assigning the Long back to the String removes leading zeros from the sequence part.
            resolutionString = CLng(strYear)

            FormatYearNum = resolutionYear + "-" + resolutionString
        Else
            ' Example: ResolutionNum 42 is not above 9999, so the label is the row's ResolutionID,
            ' not 42.
            FormatYearNum = res.ResolutionID.ToString
        End If
    End Function

#Region "variables"
    ''' <summary>
    ''' Writes one public hearing block to sw: a centred title table, then one table per minutes
    ''' item that refers to this hearing. fMedia selects how many folders up the document links
    ''' climb, one level for normal pages and two for pages one folder deeper.
    ''' </summary>
    Private Sub AddDetailPublicHearing(ByVal sw As StreamWriter, ByVal oPublicHearing As M2Common.DB_1_0.PublicHearingRow,
                                       Optional ByVal fMedia As Boolean = False)

        Dim sVoteResult As String

        Dim oMeeting As M2Common.DB_1_0.MeetingRow
        Dim oMinutesItem As M2Common.DB_1_0.MinutesItemRow

        sw.WriteLine("<TABLE  border='0' cellSpacing='0' cellPadding='0'>")
        sw.WriteLine("<TR>")
        sw.WriteLine("<TD WIDTH ='600px' align ='CENTER'><H2>Public Hearings</H2></TD>")
        sw.WriteLine("</TR>")
        sw.WriteLine("<TR>")
        sw.WriteLine("<TD WIDTH ='600px' align ='CENTER'><H2>- " + oPublicHearing.Title + " -</H2></TD>")
        sw.WriteLine("</TR>")
        sw.WriteLine("</TABLE>")

        ' The filter is built by concatenating the numeric ID. Each matching minutes item may
        ' belong to a different meeting.
        For Each oMinutesItem In DS.MinutesItem.Select("PublicHearingID = " & oPublicHearing.PublicHearingID)

            oMeeting = oMinutesItem.MinutesRow.MeetingRowByMeetingMinutes
            ' Items whose minutes have no meeting row are skipped entirely, including their file
            ' content.
            If oMeeting IsNot Nothing Then
                sVoteResult = "&nbsp;"

                sw.WriteLine("<TABLE  border='1' cellSpacing='0' cellPadding='0' class=TableStyle>")
                sw.WriteLine("<TR>")
                sw.WriteLine("<TD WIDTH ='300px' align ='CENTER'>Meeting (" + oMeeting.MeetingDate.ToString("MMM d, yyyy h:mm tt") + ")</TD>")
                ' With no vote result the cell keeps "&nbsp;" so the bordered cell still renders.
                If Not oMinutesItem.IsVoteResultIDNull Then sVoteResult = oMinutesItem.VoteResultRow.VoteResultName
                sw.WriteLine("<TD WIDTH ='300px' align ='CENTER'>" + sVoteResult + "</TD>")
                sw.WriteLine("</TR>")
                sw.WriteLine("</TABLE>")

                ' The second table is written only when the item has attached file data.
                If Not oMinutesItem.IsFileDataNull Then
                    sw.WriteLine("<TABLE  border='1' cellSpacing='0' cellPadding='0' class=TableStyle>")
                    sw.WriteLine("<TR>")
                    sw.WriteLine("<TD WIDTH ='600px' align ='LEFT' valign ='TOP'>")

                    ' Text files are decoded as ASCII and HTML-encoded inline. Any other format
                    ' becomes a link to MinutesItem-<id>.<format> under MinutesItemDir and
                    ' sDocPath, so those names must already be set by SetVariables.
                    If oMinutesItem.FileFormat = "txt" Then
                        sw.WriteLine(M2Common.Util.EncodeHtmlText(New System.Text.ASCIIEncoding().GetString(oMinutesItem.FileData)))
                    Else
                        ' The only difference between the branches is the "../../" versus "../"
                        ' prefix, which matches the page's depth below the archive root.
                        If fMedia Then
                            sw.WriteLine("<A Href='../../" + MinutesItemDir & sDocPath & "MinutesItem-" & oMinutesItem.MinutesItemID & "." & oMinutesItem.FileFormat & "'>Open</a>")
                        Else
                            sw.WriteLine("<A Href='../" + MinutesItemDir & sDocPath & "MinutesItem-" & oMinutesItem.MinutesItemID & "." & oMinutesItem.FileFormat & "'>Open</a>")
                        End If
                    End If


                        sw.WriteLine("</TD>")
                        sw.WriteLine("</TR>")
                        sw.WriteLine("</TABLE>")

                    End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Writes the outer frameset that loads the other four video pages by file name. The pages must
    ''' be written beside it as VideoTitle-, VideoScreen-, VideoIndex- and
    ''' VideoDetail-&lt;VideoID&gt;.html.
    ''' </summary>
    Private Sub AddVideoFrameset(ByVal sw As StreamWriter, ByVal VideoID As String)

        ' The left 35% column is split into a 40-pixel title row, a 45% player row and the rest
        ' for the index. The remaining width is the detail frame.
        sw.WriteLine("<frameset cols='35%,*' border='0' frameborder='no' framespacing='0'>")
        sw.WriteLine("<frameset rows='40,45%,*'>")
        ' The frame names matter: the index page script addresses the 'Video' frame, and
        ' resolution and hearing links target 'Detail'.
        sw.WriteLine("<frame name='Title' scrolling='no' src='VideoTitle-" + VideoID.ToString + ".html'>")
        sw.WriteLine("<frame name='Video' scrolling='no' src='VideoScreen-" + VideoID.ToString + ".html'>")
        sw.WriteLine("<frame name='Meeting' src='VideoIndex-" + VideoID.ToString + ".html'>")
        sw.WriteLine("</frameset>")
        ' Links in the index with target 'Detail' open here.
        sw.WriteLine("<frame name='Detail' src='VideoDetail-" + VideoID.ToString + ".html'>")
        sw.WriteLine("<noframes>")
        sw.WriteLine("<body>")
        sw.WriteLine("<p>This page uses frames, but your browser doesn't support them.</p>")
        sw.WriteLine("</body>")
        sw.WriteLine("</noframes>")
        sw.WriteLine("</frameset>")

    End Sub
    ''' <summary>
    ''' Writes the small title page for the top-left frame. FileName is appended directly to
    ''' FilePath, so FilePath must end with a separator.
    ''' </summary>
    Private Sub AddVideoTitle(ByVal FileName As String, ByVal FilePath As String)

        Dim sw As StreamWriter

        ' StreamWriter creates or overwrites the file, and Close below flushes it.
        sw = New StreamWriter(FilePath + FileName)

        sw.WriteLine("<html><body>")

        'Page HEader
        sw.WriteLine("<HEAD>")
        sw.WriteLine("<title>Webcast for " + Main.Data.AgencySettings.BoardName + "</title>")
        ' The stylesheet path climbs two folders, so this page is expected two levels below the
        ' archive root, where Styles.css sits.
        sw.WriteLine("<LINK href=../../Styles.css type=text/css rel=stylesheet>")
        sw.WriteLine("</HEAD>")

        sw.WriteLine("<table border='0' id='table1' cellpadding='2'>")
        sw.WriteLine("<tr>")
        sw.WriteLine("<td><span style='font-size: 14pt'><strong>MediaTraq Webcast</strong></span></td>")
        sw.WriteLine("</tr>")
        sw.WriteLine("</table>")

        sw.WriteLine("</body></html>")
        sw.Close()

    End Sub
    ''' <summary>
    ''' Writes the player page. The media source is either a file copied into the archive or a file
    ''' on the agency's media URL, chosen by the include-videos check box.
    ''' </summary>
    Private Sub AddVideoScreen(ByVal FileName As String, ByVal FilePath As String, ByVal drMediaRow As M2Common.DB_1_0.MediaRow)

        Dim infoMedia As DataFileModel
        Dim MediaURI As String
        Dim sw As StreamWriter

        infoMedia = GetDataFileFromMediaRow(drMediaRow)

        ' When videos are included, the page uses a bare relative name "Media-<id>.<ext>", which
        ' resolves in the same folder as this page. Trim removes dots from the ends of the stored
        ' format, so ".wmv" becomes "wmv".
        If chkIncludeVideos.Checked Then
            MediaURI = "Media-" & drMediaRow.MediaID & "." & infoMedia.FileFormat.Trim("."c)
        Else
            ' When videos are not included, the agency MediaURL is prefixed directly to the ID
            ' with no separator added, so the URL itself must end with one.
            MediaURI = M2Common.Main.Master.CurrentAgency.MediaURL & drMediaRow.MediaID & "." & infoMedia.FileFormat.Trim("."c)
        End If

        sw = New StreamWriter(FilePath + FileName)

        sw.WriteLine("<html><body>")
        ' The player object is given the ID MediaPlayer1, which the index page's SetPosition
        ' script looks up by that name.
        sw.WriteLine("<object ID='MediaPlayer1' classid='CLSID:6BF52A52-394A-11d3-B153-00C04F79FAA6' width='100%' height='100%' CODEBASE='http://activex.microsoft.com/activex/controls/mplayer/en/nsmp2inf.cab#Version=6,4,5,715' standby='Loading Microsoft® Windows® Media Player components...' type='application/x-oleobject'>")
        sw.WriteLine("<param name='AutoStart' value='1'>")
        ' The object parameter and the EMBED fallback below both receive the same MediaURI.
        sw.WriteLine("<param name='URL' value='" + MediaURI + "'>")
        sw.WriteLine("<PARAM NAME='CaptioningId' VALUE=CC>")
        sw.WriteLine("<param name='stretchToFit' value='1'>")
        'NOTE: Long width's and heights so the videos expand dynamically for the Port version Windows updated 2017-02-14
        sw.WriteLine("<EMBED TYPE='application/x-mplayer2' SRC='" + MediaURI + "' ID='MediaPlayer1' NAME='MediaPlayer1' CaptioningId='CC' WIDTH='100%' HEIGHT='100%' ShowStatusBar='0' showdisplay='1' autostart='1' stretchToFit='1' showtracker='1' showcontrols='1' autosize='1'> </EMBED>")
        sw.WriteLine("</OBJECT>")
        sw.WriteLine("</body></html>")

        sw.Close()

    End Sub
    ''' <summary>
    ''' Writes the index frame: a SetPosition script, then the meeting's outline of minutes items
    ''' produced by OutputItemMinutes.
    ''' </summary>
    Private Sub AddVideoIndexingHtml(ByVal FileName As String, ByVal FilePath As String, ByVal drMediaRow As M2Common.DB_1_0.MediaRow)
        Dim sw As StreamWriter

        sw = New StreamWriter(FilePath + FileName)

        sw.WriteLine("<html><body>")
        sw.WriteLine("<script language='javascript' type='text/javascript'>")
        sw.WriteLine("function SetPosition (position)")
        sw.WriteLine("{")
        ' The script reaches across frames from the top window, so it works only when this page is
        ' loaded inside the frameset with a 'Video' frame holding MediaPlayer1.
        sw.WriteLine("top.frames['Video'].window.document.MediaPlayer1.controls.currentPosition = position;")
        sw.WriteLine("}")
        sw.WriteLine("</script>")
        sw.WriteLine("<style type='text/css'>")
        sw.WriteLine("body{font-size: 8pt;	font-family: Verdana; font-weight:normal;}")
        sw.WriteLine("</style>")

        ' Passing Nothing makes OutputItemMinutes start from the meeting's top-level items and
        ' recurse through their children.
        Call OutputItemMinutes(Nothing, drMediaRow.MeetingID, sw)

        sw.WriteLine("</body></html>")
        sw.Close()

    End Sub
    ''' <summary>
    ''' Writes the meeting detail frame: logo, board name, and the meeting type, date and location
    ''' when known.
    ''' </summary>
    Private Sub AddVideoMeetingDetailHtml(ByVal FileName As String, ByVal FilePath As String, ByVal drMediaRow As M2Common.DB_1_0.MediaRow)

        Dim sw As StreamWriter
        Dim MeetingDate As String = String.Empty
        Dim Location As String = String.Empty
        Dim Type As String = String.Empty

        Dim meeting = DS.Meeting.FindByMeetingID(drMediaRow.MeetingID)

        ' With no matching meeting, the three strings stay empty and their header rows are left
        ' out below. Type and location are likewise blank when their related rows are missing.
        If meeting IsNot Nothing Then
            MeetingDate = meeting.MeetingDate.ToString("dddd, MMMM d, yyyy h:mm tt")
            If meeting.MeetingTypeRow IsNot Nothing Then Type = meeting.MeetingTypeRow.MeetingTypeName
            If meeting.MeetingLocationRow IsNot Nothing Then Location = meeting.MeetingLocationRow.MeetingLocationName
        End If

        ' The file is opened only after the lookups above, so a failed lookup does not leave an
        ' empty file behind.
        sw = New StreamWriter(FilePath + FileName)

        sw.WriteLine("<html><body>")
        sw.WriteLine("<Center>")

        'Page HEader
        sw.WriteLine("<HEAD>")
        sw.WriteLine("<title>Archive for " + Main.Data.AgencySettings.BoardName + "</title>")
        sw.WriteLine("<LINK href=../../Styles.css type=text/css rel=stylesheet>")
        sw.WriteLine("</HEAD>")

        'Space down page a little
        sw.WriteLine("</BR></BR></BR></BR></BR></BR></BR></BR>")

        'Insert Company Logo and Name
        sw.WriteLine("<table border='0' class=TableStyle>")
        sw.WriteLine("<tr><td align='center'><H3><Img Name='TownLogo' Src='../../" + "Images/Logo.gif' Width='100' Height='100' Border='0' Alt=''></td></tr>")
        sw.WriteLine("<tr><td align='center'></BR></td></tr>")
        sw.WriteLine("<tr><td align='center'><H1>" + M2Common.Util.EncodeHtmlText(sBoardName) + "</H1></td></tr>")
        ' The empty-string checks suppress rows with no content instead of writing empty headings.
        If Type <> String.Empty Then
            sw.WriteLine("<tr><td align='center'><H3>" + Type + "</H3></td></tr>")
        End If
        If MeetingDate <> String.Empty Then
            sw.WriteLine("<tr><td align='center'><H3>" + MeetingDate + "</H3></td></tr>")
        End If
        If Location <> String.Empty Then
            sw.WriteLine("<tr><td align='center'><H3>" + Location + "</H3></td></tr>")
        End If

        'End Page HEader
        sw.WriteLine("</table>")


        sw.WriteLine("</Center>")
        sw.WriteLine("</body></html>")
        sw.Close()

    End Sub
#End Region

#Region "Drive & CD Copy Information"

    ''' <summary>
    ''' Fills the shared path fields that every page writer and IsBuilt combine with file names. It
    ''' must run after the temp-path box is set and before any build or check.
    ''' </summary>
    Private Sub SetVariables()
        ' The system's separator ("\" on Windows), so the folders are folders here too.
        Dim sSeparator As String = Path.DirectorySeparatorChar

        ' A path already ending in "/" or "\" is kept as typed. Otherwise a separator is added, so
        ' "C:\Temp" becomes "C:\Temp\" and file names can be appended directly.
        If txtArchiveCDTempPath.Text.EndsWith("/") Or txtArchiveCDTempPath.Text.EndsWith("\") Then
            sArchiveDirectory = txtArchiveCDTempPath.Text
        Else
            sArchiveDirectory = txtArchiveCDTempPath.Text + sSeparator
        End If
        ' Each subfolder name ends in the separator for the same reason, so they can be chained, e.g.
        ' MinutesItemDir & sDocPath.
        MeetingsDir = "Meetings" & sSeparator
        ResolutionsDir = "Resolutions" & sSeparator
        MinutesDir = "Minutes" & sSeparator
        MinutesItemDir = "MinutesItem" & sSeparator
        AgendasDir = "Agendas" & sSeparator
        LegalNoticesDir = "LegalNotices" & sSeparator
        PublicHearingsDir = "PublicHearings" & sSeparator
        CommunicationsDir = "Communications" & sSeparator
        AttachmentsDir = "Attachments" & sSeparator
        MediaDir = "Media" & sSeparator

        sDocPath = "Documents" & sSeparator
        sLogoPath = "Images" & sSeparator
        sXMLPath = "XML" & sSeparator
    End Sub
    ''' <summary>
    ''' Tests only whether a burner object can be created. The object is released either way, so CD
    ''' is Nothing after this call.
    ''' </summary>
    Private Function canCopyToCD() As Boolean

        Try
            ' If construction throws, the error is swallowed and reported as False.
            CD = New XpBurnCD
        Catch ex As Exception
            CD = Nothing
            canCopyToCD = False
            Exit Function
        End Try

        ' Creation succeeded, so the instance is dropped again, and callers that need a burner
        ' create their own.
        CD = Nothing
        canCopyToCD = True
    End Function

    ''' <summary>
    ''' Maps Environment.OSVersion to a display name. Platforms or versions not listed return an
    ''' empty string, for example any Win32NT version with Major 6 or higher.
    ''' </summary>
    Public Function GetOS_Version() As String
        Dim os As OperatingSystem = Environment.OSVersion
        Dim pid As PlatformID = os.Platform
        Dim revision As String
        GetOS_Version = String.Empty

        ' Win32Windows uses the minor version to tell the 9x releases apart: 0, 10 and 90.
        Select Case pid
            Case PlatformID.Win32Windows
                Select Case os.Version.Minor
                    Case 0
                        GetOS_Version = "Windows 95"
                    Case 10
                        revision = os.Version.Build.ToString()
                        ' Minor 10 with build 2222 is reported as Second Edition, and any other
                        ' build of minor 10 as plain 98.
                        Select Case revision
                            Case "2222"
                                GetOS_Version = "Windows 98 Second Edition"
                            Case Else
                                GetOS_Version = "Windows 98"
                        End Select
                    Case 90
                        GetOS_Version = "Windows Me"
                End Select

            ' On NT the major version decides, and within Major 5 the minor picks 2000, XP or
            ' Server 2003. A Minor 3 or higher becomes "Unknown Windows Version".
            Case PlatformID.Win32NT
                Select Case os.Version.Major
                    Case 3
                        GetOS_Version = "Windows NT 3.51"
                    Case 4
                        GetOS_Version = "Windows NT 4.0"
                    Case 5
                        If os.Version.Minor = 0 Then
                            GetOS_Version = "Windows 2000"
                        ElseIf os.Version.Minor = 1 Then
                            GetOS_Version = "Windows XP"
                        ElseIf os.Version.Minor = 2 Then
                            GetOS_Version = "Windows Server 2003"
                        Else
                            GetOS_Version = "Unknown Windows Version"
                        End If
                End Select
        End Select
        os = Nothing
    End Function
    ''' <summary>
    ''' Returns True only for Win32NT 5.1 and 5.2. Any Major 6 or later system returns False.
    ''' </summary>
    Private Function IsXpOrUp() As Boolean
        Dim os As OperatingSystem = Environment.OSVersion
        If os.Platform = PlatformID.Win32NT AndAlso os.Version.Major = 5 AndAlso _
           (os.Version.Minor = 1 Or os.Version.Minor = 2) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' An archive counts as built when its folder exists and its three root marker files are
    ''' present. This relies on sArchiveDirectory ending in a separator, as SetVariables ensures.
    ''' </summary>
    Private Function IsBuilt() As Boolean
        ' A missing folder short-circuits through AndAlso before any file check.
        If Directory.Exists(sArchiveDirectory) AndAlso
            File.Exists(sArchiveDirectory & "Index.html") And
            File.Exists(sArchiveDirectory & "autorun.inf") And
            File.Exists(sArchiveDirectory & "Styles.css") Then

            Return True
        Else
            Return False
        End If
    End Function
#End Region

#Region "UI Functions"
    ''' <summary>
    ''' The build and copy threads show their messages on the window's thread (under Mono a box or a
    ''' control changed from another thread drew at the same time as the window and broke the program).
    ''' </summary>
    Private Function MsgBox(ByVal Prompt As Object, Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal Title As Object = Nothing) As MsgBoxResult
        ' When called from a worker thread, the call is sent to this same method on the window's
        ' thread, where InvokeRequired is False and the real message box is shown. The worker
        ' blocks until the user answers, and the result is passed back.
        If InvokeRequired Then Return CType(Invoke(New Func(Of Object, MsgBoxStyle, Object, MsgBoxResult)(AddressOf MsgBox), Prompt, Buttons, Title), MsgBoxResult)
        Return Interaction.MsgBox(Prompt, Buttons, Title)
    End Function

    ''' <summary>
    ''' The defaults act as "leave unchanged": a negative Percentage keeps the bar, and a Nothing
    ''' Status keeps the label. Callers can therefore update either one alone.
    ''' </summary>
    Private Sub SetUpdateStatus(Optional ByVal Percentage As Double = -1,
                                Optional ByVal Status As String = Nothing)
        If InvokeRequired Then
            Invoke(New Action(Of Double, String)(AddressOf SetUpdateStatus), Percentage, Status)
            Return
        End If


        ' Zero is a valid value, so the test is ">= 0" and not "> 0".
        If (Percentage >= 0) Then
            pbMain.Value = Percentage
        End If

        If Status IsNot Nothing Then
            lblStatus.Text = Status
        End If

        ' DoEvents lets the form repaint the new values while the caller keeps working on the same
        ' thread.
        Application.DoEvents()

    End Sub


    ''' <summary>
    ''' Re-reads whether the archive is built, then enables or disables every input and command from
    ''' mfRunning. Unless setProgressZero is passed, an idle form shows the bar full.
    ''' </summary>
    Private Sub RefreshControls(Optional ByVal setProgressZero As Boolean = False)
        If InvokeRequired Then
            Invoke(New Action(Of Boolean)(AddressOf RefreshControls), setProgressZero)
            Return
        End If

        'these are here to avoid rewriting the code in new routine bIsBuilt
        'and bShowCD which would have to be transformed to functions instead of subs
        bIsBuiltIndex = IsBuilt()

        'this turns off the controls when the thread is running
        'Buttons will be enabled OnThreadStop
        'just means we are going to disable all the buttons0
        lblDateFrom.Enabled = Not mfRunning
        ' Date range, path and option controls are locked while a build or copy is running.
        txtDateFrom.Enabled = Not mfRunning

        lblDateTo.Enabled = Not mfRunning
        txtDateTo.Enabled = Not mfRunning

        txtArchiveCDTempPath.Enabled = Not mfRunning
        lnkViewArchive.Visible = Not mfRunning
        lnkViewArchive.Enabled = (Not mfRunning) And (bIsBuiltIndex)

        chkIncludeUnfinalizedMinustes.Enabled = Not mfRunning
        chkResolutionsPrintPreview.Enabled = Not mfRunning

        gbCD.Enabled = Not mfRunning
        chkIncludeVideos.Enabled = Not mfRunning

        ' Copying to CD needs a built archive, bShowCD, and no running job. Copying to a folder
        ' needs only the first and last of these.
        cmdCopyToCD.Enabled = (bIsBuiltIndex And bShowCD) And (Not mfRunning)
        cmdCopyToFolder.Enabled = bIsBuiltIndex And Not mfRunning
        cmdBuild.Enabled = Not mfRunning
        cmdCDBurn.Enabled = Not mfRunning


        ' When idle and not asked to keep zero, the bar is set to 100 to show the last run as
        ' complete. InitializeStatus passes True to keep it at 0.
        If Not setProgressZero And Not mfRunning Then
            pbMain.Value = 100
        End If

    End Sub
#End Region

#Region "CD Routines"

#Region "Support Routines"

    ''' <summary>
    ''' Finds the logical drive, such as "D:\", whose DOS device name equals OsPath, the device path
    ''' a recorder reports. It returns "" when nothing matches or when an exception occurs.
    ''' </summary>
    Public Function GetDriveLetter(ByVal OsPath As String) As String

        Dim sLetter As String = ""
        Dim OsDrive As String = OsPath
        Try
            Dim alLogicalDrives() As String = IO.Directory.GetLogicalDrives()
            For Each sLogicalDrive As String In alLogicalDrives
                ' Drops the trailing backslash, so "D:\" becomes "D:", the form QueryDosDevice
                ' expects.
                Dim sTest As String = sLogicalDrive.Substring(0, sLogicalDrive.Length - 1)
                ' The buffer is pre-filled to 260 characters because the API writes into the
                ' string's storage.
                Dim sPath As New String("\"c, 260)
                Dim iReturn As Integer
                ' The Win32 QueryDosDevice returns the number of characters stored, including the
                ' terminating nulls at the end of its list. It returns 0 on failure.
                iReturn = QueryDosDevice(sTest, sPath, 260)
                ' Removing the last two characters strips the double null terminator and leaves
                ' one device name. On failure the buffer of backslashes is kept and cannot match.
                If iReturn >= 2 Then sPath = sPath.Substring(0, iReturn - 2)
                ' The comparison is exact text, so OsPath must be in the same device-name form
                ' QueryDosDevice returns.
                If sPath.Equals(OsDrive) Then
                    sLetter = sLogicalDrive
                    Exit For
                End If
            Next
            Return sLetter
        Catch ex As Exception
            Return sLetter
        End Try

    End Function

    ''' <summary>
    ''' Refills the drive list with one entry per recorder, showing its letter, vendor and product.
    ''' It requires CD to hold a burner object.
    ''' </summary>
    Private Sub RefreshDrives()
        'Updates our combo box with all logical CD writing drives present
        'in the system

        Try
            cboDrives.Items.Clear()
            ' Each recorder name is the device path that GetDriveLetter maps back to a letter.
            For Each DriveName As String In CD.RecorderDrives
                ' Setting BurnerDrive selects that recorder, so the Vendor and ProductID read next
                ' belong to it.
                CD.BurnerDrive = DriveName
                cboDrives.Items.Add(GetDriveLetter(DriveName) & " " & CD.Vendor & " " & CD.ProductID)
            Next
            ' The first drive is selected by default only when nothing is selected yet.
            If cboDrives.SelectedIndex = -1 Then
                If cboDrives.Items.Count > 0 Then
                    cboDrives.SelectedIndex = 0
                End If
            End If

            'Any messages to display if no cd drives were found?
            If cboDrives.Items.Count = 0 Then
                If MessageBox.Show(Me, "No CD Writing drives detected.", "No CD Drives Found",
                        MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                    ' Retry calls this method again to re-enumerate. It repeats for as long as the
                    ' user keeps choosing Retry with no drives found.
                    RefreshDrives()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Getting CD Drives")
        End Try
    End Sub

    ''' <summary>
    ''' Reports whether the disc in the current drive can be written. It returns False while an
    ''' erase or burn is in progress, because the function result keeps its default, and also on any
    ''' exception.
    ''' </summary>
    Private Function CheckDriveInfo() As Boolean

        Try

            ' Leaving here returns the Boolean default False without reading MediaInfo during an
            ' operation.
            If CD.IsErasing OrElse CD.IsBurning Then
                Exit Function
            End If

            ' The result follows the media's writable flag directly.
            If CD.MediaInfo.isWritable Then
                CheckDriveInfo = True
            Else
                CheckDriveInfo = False
            End If
        Catch ex As Exception
            ' Any failure, such as no disc or no burner in CD, reads as not writable.
            CheckDriveInfo = False
        End Try

    End Function


#End Region

#End Region


#Region "Thread Function/Routine"

    '/// <summary>
    '/// Thread function that recursively deletes all files
    '/// </summary>
    '/// <param name="dirName">Directory to delete</param>
    '/// <returns></returns>
    Public Function DeleteDirectory(ByVal dirName As String) As DeleteResult
        'We are going to provide this method so we can recursively delete
        'every file and directory underneath the root directory.
        Dim deleteresults As New DeleteResult

        ' Instantiate a teporary DirectoryInfo object so we can recursively cal 
        ' this method on any subdirectories this set has
        Dim dirinfo As New System.IO.DirectoryInfo(dirName)

        ' DeleteDirectory works depth-first: subfolders are emptied and removed before this
        ' folder's own files. A missing dirName is not caught, so GetDirectories throws to the
        ' caller.
        Dim objDir As System.IO.DirectoryInfo
        Dim result As DeleteResult

        ' if this directory call is being made on has subdirectories
        ' We'll recursively call this method to make sure those
        ' subdirectories and their sub-subdirectories get deleted
        For Each objDir In dirinfo.GetDirectories
            ' Failures from deeper levels are merged upward, so the top-level result lists every
            ' path that could not be removed.
            result = DeleteDirectory(objDir.FullName)
            deleteresults.FailedDirectoryDeletes.AddRange(result.FailedDirectoryDeletes)
            deleteresults.FailedFileDeletes.AddRange(result.FailedFileDeletes)
        Next

        ' if we are here we can safely start deleting. First off
        ' we instantiate out last temporary DirectoryInfo object 
        ' and use the GetFileInfoS() method of this object to get
        ' an array of the FileInfo objects of all the files and 
        ' directories underneath this one. We can then easily use the
        ' Delete method on each file until all the files are gone
        For Each objFile As System.IO.FileInfo In dirinfo.GetFiles("*.*")
            ' Each file is deleted in its own Try, so one locked file is recorded and the rest are
            ' still deleted.
            Try
                objFile.Delete()
            Catch e As Exception
                deleteresults.FailedFileDeletes.Add(objFile.FullName)
            End Try
        Next
        ' The recursive Directory.Delete removes whatever is left. If anything is still locked it
        ' throws, and the folder itself is recorded as failed.
        Try
            ' Now that all the files are deleted we can kill the
            ' directory we passed in that now has no subdirectories
            ' or files
            Directory.Delete(dirName, True)

        Catch e As Exception
            ' This folder's name is recorded even when only a file inside it was the cause.
            deleteresults.FailedDirectoryDeletes.Add(dirName)
        End Try
        Return deleteresults
    End Function

    ''' <summary>
    ''' Resets the window to idle: progress 0, mfRunning False and controls re-enabled. It then
    ''' prepares the selected tab, either by showing the build hint or by opening the burner and
    ''' listing its drives.
    ''' </summary>
    Private Sub InitializeStatus()
        If InvokeRequired Then
            Invoke(New MethodInvoker(AddressOf InitializeStatus))
            Return
        End If

        ' mfRunning must be cleared before RefreshControls, since the enabled states are computed
        ' from it.
        pbMain.Value = 0
        mfRunning = False

        'this turns off the controls when the thread is running
        'Buttons will be enabled OnThreadStop
        'just means we are going to disable all the buttons0
        RefreshControls(True)

        'Clear Status
        If Me.TabMain.SelectedTab.Index = 0 Then
            ' bIsBuiltIndex was just refreshed by RefreshControls, so the hint offers Copy only
            ' when an archive exists.
            lblStatus.Text = "Click the Build " & IIf(bIsBuiltIndex, "or Copy Buttons to start...", "Button to start")

        ElseIf Me.TabMain.SelectedTab.Index = 1 Then
            ' The CD tab creates its own burner object, which RefreshDrives then uses.
            Try
                CD = New XPBurnCD
                RefreshDrives()
                lblStatus.Text = "Click Burn Now..."
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Archive CD Error")
                ' On failure, AbortThread releases any partial burner, and the user is sent back
                ' to the Build tab.
                AbortThread()
                cmdCDBack.Text = "Back"
                TabMain.SelectedTab = TabMain.Tabs("Build")
            End Try

        End If


    End Sub

    ''' <summary>
    ''' Stops the copy thread and cancels and releases the burner. Both fields are set to Nothing,
    ''' so repeated calls do nothing.
    ''' </summary>
    Private Sub AbortThread()

        ' Thread.Abort raises an abort exception inside the worker at whatever point it has
        ' reached.
        If Not (oCopyThread Is Nothing) Then
            oCopyThread.Abort()
            oCopyThread = Nothing
        End If

        ' The burner is cancelled and cleared before Close, so an operation in progress is stopped
        ' first.
        If Not (CD Is Nothing) Then
            CD.Cancel = True
            CD.clear()
            CD.Close()
            CD = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Writes a meeting's minutes outline in pre-order: an item's line, then its children sorted by
    ''' ItemNum. Called with Nothing, it starts at the top-level items of the meeting's first
    ''' minutes row.
    ''' </summary>
    Public Sub OutputItemMinutes(ByVal oItem As M2Common.DB_1_0.MinutesItemRow, ByVal MeetingID As Long, ByVal sw As StreamWriter)


        Dim arMinutesItem() As M2Common.DB_1_0.MinutesItemRow = Nothing
        Dim oMinutesItem As M2Common.DB_1_0.MinutesItemRow
        Dim sSpaces As String = String.Empty
        Dim sOnClick As String = String.Empty
        Dim sFileFormat As String = String.Empty
        Dim sLinkStart As String = String.Empty
        Dim sLinkEnd As String = String.Empty
        Dim ColumnWidthPX As Integer = 30
        Dim MediaPosition As String = String.Empty

        Dim fClass As String = "VideoMeeting"
        Dim RealTime As String = "Meeting"
        Dim strTarget As String = String.Empty

        Try
            'If oItem details are blank, then don't pass it to bill information.
            If Not IsNothing(oItem) Then
                ' A stored media position makes the item clickable and seeks the player through
                ' SetPosition.
                If oItem.IsMediaPositionNull Then
                    MediaPosition = String.Empty
                Else
                    MediaPosition = oItem.MediaPosition
                End If
                ' fClass is fixed to "VideoMeeting", so in practice the test depends only on
                ' MediaPosition.
                If fClass = "VideoMeeting" And MediaPosition <> String.Empty Then
                    sOnClick = "OnClick='javascript:SetPosition(" & MediaPosition & ")'"
                Else
                    sOnClick = String.Empty
                End If
                If oItem.IsFileFormatNull Then
                    sFileFormat = String.Empty
                End If
                ' With no position there is no anchor at all. With a position the anchor has only
                ' the click handler and a hand cursor, and no href.
                If sFileFormat = String.Empty And sOnClick = String.Empty Then
                    sLinkStart = String.Empty
                    sLinkEnd = String.Empty
                ElseIf sFileFormat = String.Empty Then
                    sLinkStart = "<a target='" & strTarget & "' class='" & fClass & "' " & sOnClick & " style='cursor: hand'>"
                    sLinkEnd = "</a>"
                Else
                    sLinkStart = "<a target='" & strTarget & "' class='" & fClass & "' " & sOnClick & " href='Detail_Comments.aspx?" & "Frame=" & RealTime & "&MeetingID=" & MeetingID & "&MinutesID=" & oItem.MinutesID & "&MediaPosition=" & MediaPosition & "&ID=" & oItem.ResolutionID & "&CssClass=" & fClass & " style='cursor: hand'>"
                    sLinkEnd = "</a>"
                End If

                ' Indentation comes from a spacer image width of (level - 1) * 30 pixels, so level
                ' 1 gets 0 and level 3 gets 60.
                sSpaces = "<img src='' border='0' height='5' width='" & ((MTUtil.GetLevel(oItem) - 1) * ColumnWidthPX) & "'>"


                ' Normal items are bold. Resolutions and public hearings always link to their own
                ' pages in the Detail frame, with the seek handler added when a position exists.
                If oItem.MinutesItemTypeID = M2Common.MinutesItemType.Normal Then
                    sw.WriteLine(sSpaces & sLinkStart & "<b>" & MTUtil.GetOutlineNum(oItem) & ". " & Main.Data.Cache.Util.GetItemTitle(oItem, False, False, True) & "</b>" & sLinkEnd & "<br><br>")
                ElseIf oItem.MinutesItemTypeID = M2Common.MinutesItemType.Resolution Then
                    ' The link points to Resolution-<ResolutionID>.html, which must sit beside the
                    ' index page.
                    sw.WriteLine(sSpaces & "<a target='Detail' " & sOnClick & " Href='Resolution-" & oItem.ResolutionID & ".html'>" & MTUtil.GetOutlineNum(oItem) & ". " & Main.Data.Cache.Util.GetItemTitle(oItem, False, False, True) & "</a><br><br>")
                ElseIf oItem.MinutesItemTypeID = M2Common.MinutesItemType.PublicHearing Then
                    sw.WriteLine(sSpaces & "<a target='Detail'" & sOnClick & "href='PublicHearing-" & oItem.PublicHearingID & ".html'>" & MTUtil.GetOutlineNum(oItem) & ". " & Main.Data.Cache.Util.GetItemTitle(oItem, False, False, True) & "</a><br><br>")
                Else
                    sw.WriteLine(sSpaces & sLinkStart & MTUtil.GetOutlineNum(oItem) & ". " & Main.Data.Cache.Util.GetItemTitle(oItem, False, False, True) & sLinkEnd & "<br><br>")
                End If
            End If

            ' Only the first minutes row of the meeting is used. A meeting with no minutes leaves
            ' arMinutesItem as Nothing.
            If oItem Is Nothing Then
                Dim arrMinutes As M2Common.DB_1_0.MinutesRow() = CType(DS.Minutes.Select("MeetingID = " & MeetingID), M2Common.DB_1_0.MinutesRow())

                If arrMinutes.Length >= 1 Then
                    ' Top-level items are those with a null ParentItemID, ordered by ItemNum.
                    arMinutesItem = CType(DS.MinutesItem.Select("MinutesID = " & arrMinutes(0).MinutesID & " AND ParentItemID Is Null", "ItemNum"), M2Common.DB_1_0.MinutesItemRow())
                End If
            Else
                ' Children of the current item are selected by ParentItemID and are also ordered
                ' by ItemNum.
                arMinutesItem = CType(DS.MinutesItem.Select("ParentItemID =" & oItem.MinutesItemID, "ItemNum"), M2Common.DB_1_0.MinutesItemRow())
            End If

            If arMinutesItem Is Nothing Then Exit Sub

            ' Each child call has its own Try, so an error in one subtree is reported and its
            ' siblings are still written.
            For Each oMinutesItem In arMinutesItem
                OutputItemMinutes(oMinutesItem, MeetingID, sw)
            Next

        Catch ex As Exception
            ' The message goes through the MsgBox wrapper, so it appears on the window's thread
            ' even during a background build.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Generating Index")
        End Try

    End Sub

    ''' <summary>
    ''' Collects the full paths that DeleteDirectory could not remove, split into files and folders.
    ''' </summary>
    Public Class DeleteResult
        Public FailedFileDeletes As New List(Of String)
        Public FailedDirectoryDeletes As New List(Of String)

        ''' <summary>
        ''' SuccessFul is True only when both lists are empty.
        ''' </summary>
        Public ReadOnly Property SuccessFul() As Boolean
            Get
                Return Not FailedFileDeletes.Any AndAlso Not FailedDirectoryDeletes.Any
            End Get
        End Property
    End Class

#End Region

End Class
