' Builds a static HTML archive site and an XML export from the in-memory DataSet DS. The site has
' listing pages, one detail page per meeting, detail pages for resolutions and public hearings,
' per-media pages and a video frame page. Each full page is written the same way: "<html><body>",
' then AddHeader, then AddLeftControl, then the page body, then AddFooter, then the closing tags.
' The order matters because AddHeader opens the layout table and the navigation cell,
' AddLeftControl closes that cell and opens the content cell, and AddFooter closes both. Option
' Compare Text makes Visual Basic string comparisons here, including Select Case on file names,
' ignore case.
Option Compare Text
Imports MIBEVEL.Library
Partial Public Class frmArchiveCD
    Inherits GarnoDor.Controls.Form

#Region "Member Variables"

#End Region


#Region "Archive Website"
#Region "Main Method"
    ''' <summary>
    ''' Writes one listing page whose file name picks the body writer. FilePath is joined to
    ''' FileName with no separator, so it must already end with one. A name that matches no case
    ''' still produces a page with header, navigation and footer but an empty content area.
    ''' StreamWriter(path) replaces any existing file.
    ''' </summary>
    Private Sub BuilingIndexHtml(ByVal FileName As String, ByVal FilePath As String)
        Dim sw As New System.IO.StreamWriter(FilePath + FileName)
        sw.WriteLine("<html><body>")
        AddHeader(sw)
        AddLeftControl(sw)


        ' Matching ignores case under Option Compare Text, so "meetings.html" still reaches
        ' AddMeeting.
        Select Case FileName
            Case "Meetings.html"
                AddMeeting(sw, False)
            Case "ResolutionsByMeeting.html"
                AddResolutionByMeeting(sw)
            Case "MinutesByMeeting.html"
                AddMinutesByMeeting(sw)
            Case "AgendasByMeeting.html"
                AddAdendasByMeeting(sw)
            Case "LegalNoticesByMeeting.html"
                AddLegalNoticesByMeeting(sw)
            Case "PublicHearingsByMeeting.html"
                AddPublicHearingsByMeeting(sw)
            Case "CommunicationsByMeeting.html"
                AddCommunicationsByMeeting(sw)
            Case "ResolutionsByNumber.html"
                AddResolutionsByNumber(sw)
            Case "ResolutionsBySponsor.html"
                AddResolutionsBySponsor(sw)
            Case "ResolutionsByCategory.html"
                AddResolutionsByCategory(sw)
            Case "ResolutionsByFunctionalCategory.html"
                AddResolutionsByFunctionalCategory(sw)
            Case "ResolutionsByProject.html"
                AddResolutionsByProject(sw)
            Case "ResolutionsByName.html"
                AddResolutionsByName(sw)
            Case "ResolutionsByTitle.html"
                AddResolutionsByTitle(sw)
            Case "VideoByMeetings.html"
                AddVideosByMeeting(sw)
        End Select

        ' Closes the content cell and layout table that AddHeader and AddLeftControl left open, so
        ' it must run after the body and before the closing tags.
        AddFooter(sw)
        sw.WriteLine("</body></html>")
        sw.Close()

    End Sub

    ''' <summary>
    ''' Writes one page per meeting, named Meeting-&lt;MeetingID&gt;.html. Each page has a table of
    ''' date, location and status, a link column for the agenda files, minutes and page sections,
    ''' and then roll call, documents, public hearings and communications sections in that order.
    ''' Many of the tables declared below are only assigned here.
    ''' </summary>
    Private Sub BuildingAllByEachMeeting(ByVal FilePath As String)
        Dim mTable As M2Common.DB.MeetingDataTable = DS.Meeting
        Dim mrMeetings As M2Common.DB.MeetingRow
        Dim rResolutions As M2Common.DB.ResolutionDataTable = DS.Resolution
        Dim rMinutes As M2Common.DB.MinutesDataTable = DS.Minutes
        Dim rAgendas As M2Common.DB.AgendaDataTable = DS.Agenda
        Dim mrMinutes As M2Common.DB.MinutesRow
        Dim mrAgedas As M2Common.DB.AgendaRow
        Dim mrLegalNotices As M2Common.DB.LegalNoticeDataTable = DS.LegalNotice
        Dim mrPublicHearings As M2Common.DB.PublicHearingDataTable = DS.PublicHearing
        Dim mrCommunications As M2Common.DB.CommunicationDataTable = DS.Communication

        For Each mrMeetings In mTable
            ' The progress text names the page being built.
            SetUpdateStatus(dStatusBarPercentage, "Making Detail Pages (Meeting-" & mrMeetings.MeetingID & ".html")
            ' Using disposes the writer even if an exception is thrown while this meeting's page
            ' is written, so the file handle is not left open for the next iteration.
            Using sw As New System.IO.StreamWriter(FilePath + "Meeting-" & mrMeetings.MeetingID & ".html")
            sw.WriteLine("<html><body>")
            AddHeader(sw)
            AddLeftControl(sw)
            ' Outer layout row with three cells: the info table, a 200px spacer and the link
            ' table.
            sw.WriteLine("<TABLE   border='0' cellSpacing='0' cellPadding='0' class=TableStyle>")
            sw.WriteLine("<TR>")
            sw.WriteLine("<TD align = 'LEFT' valign = 'TOP'>")

            sw.WriteLine("<TABLE   border='1' cellSpacing='0' cellPadding='0' class=TableStyle>")
            sw.WriteLine("<THEAD>")
            sw.WriteLine("<TD WIDTH ='300px'  align ='CENTER' colspan =2>Info</TD>")
            sw.WriteLine("</THEAD>")
            sw.WriteLine("<TR>")
            sw.WriteLine("<TD WIDTH ='100px'  align ='CENTER'><B>Meeting</B></TD>")
            ' The custom format uses 12-hour time with an AM/PM marker. A meeting at 19:30
            ' therefore shows the hour as 7 with PM.
            sw.WriteLine("<TD WIDTH ='200px'  align ='CENTER'>" & mrMeetings.MeetingDate.ToString("MMM d, yyyy h:mm tt") & "</TD>")
            sw.WriteLine("</TR>")
            sw.WriteLine("<TR>")
            sw.WriteLine("<TD WIDTH ='100px'  align ='CENTER'><B>Location</B></TD>")
            ' MeetingLocationRow and MeetingStatusRow follow parent relations, so each meeting
            ' needs a matching location and status row for these reads to succeed.
            sw.WriteLine("<TD WIDTH ='200px'  align ='CENTER'>" & mrMeetings.MeetingLocationRow.MeetingLocationName & " </TD>")
            sw.WriteLine("</TR>")
            sw.WriteLine("<TR>")
            sw.WriteLine("<TD WIDTH ='100px'  align ='CENTER'><B>Status</B></TD>")
            sw.WriteLine("<TD WIDTH ='200px'  align ='CENTER'>" & mrMeetings.MeetingStatusRow.MeetingStatusName & "</TD>")
            sw.WriteLine("</TR>")
            sw.WriteLine("</TABLE>")

            sw.WriteLine("</TD>")
            sw.WriteLine("<TD WIDTH ='200px'>")
            sw.WriteLine("</TD>")
            sw.WriteLine("<TD valign ='TOP'>")

            sw.WriteLine("<TABLE   border='1' cellSpacing='0' cellPadding='0'>")
            sw.WriteLine("<TR>")
            sw.WriteLine("<TD WIDTH ='100px'  align ='CENTER' bgcolor ='3333cc'><FONT COLOR = 'ffffff'><B>LINK</B></FONT></TD>")
            sw.WriteLine("</TR>")
            Dim Rows() As System.Data.DataRow
            ' Only the first agenda row of the meeting is linked. Any other agenda rows are
            ' ignored.
            Rows = mrMeetings.GetAgendaRows
            If Rows.Length > 0 Then
                mrAgedas = CType(Rows(0), M2Common.DB.AgendaRow)
                ' Both agenda links depend on FileFormat being set. When it is null, no full or
                ' public agenda link is written, even if a public format exists.
                If mrAgedas.IsFileFormatNull = False Then
                    ' Existence is checked against the archive folder on disk, while the href is
                    ' relative ("../" from this page). This way only files that were really copied
                    ' get a link.
                    Dim sPath As String = sArchiveDirectory & AgendasDir & sDocPath & "Agenda-" & mrMeetings.GetAgendaRows(0).AgendaID & "." & mrAgedas.FileFormat
                    If System.IO.File.Exists(sPath) = True Then

                        sw.WriteLine("<TR>")
                        sw.WriteLine("<TD WIDTH ='100px'  align ='LEFT'><FONT><a href= ../" & AgendasDir & sDocPath & "Agenda-" & mrAgedas.AgendaID & "." & mrAgedas.FileFormat & ">Full Agenda</a></FONT></TD>")
                        sw.WriteLine("</TR>")
                    End If


                    ' The public agenda is checked on its own. A meeting can show a full agenda, a
                    ' public agenda, both, or neither. It was copied in its own format when it has one.
                    Dim sPublicFormat As String = If(mrAgedas.IsFileFormatPublicNull, mrAgedas.FileFormat, mrAgedas.FileFormatPublic)
                    ' Example: if FileFormatPublic is null and FileFormat is "pdf", the public
                    ' file looked for is PublicAgenda-<AgendaID>.pdf.
                    Dim sPath1 As String = sArchiveDirectory & AgendasDir & sDocPath & "PublicAgenda-" & mrMeetings.GetAgendaRows(0).AgendaID & "." & sPublicFormat
                    If System.IO.File.Exists(sPath1) = True Then

                        sw.WriteLine("<TR>")
                        sw.WriteLine("<TD WIDTH ='100px'  align ='LEFT'><FONT><a href= ../" & AgendasDir & sDocPath & "PublicAgenda-" & mrAgedas.AgendaID & "." & sPublicFormat & ">Public Agenda</a></FONT></TD>")
                        sw.WriteLine("</TR>")
                    End If
                End If
            End If

            ' Only the first minutes row is used. Unlike the agendas, its link is written whenever
            ' FileFormat is set, without checking that the file exists on disk.
            Rows = mrMeetings.GetMinutesRowsByMeetingMinutes
            If Rows.Length > 0 Then
                mrMinutes = CType(Rows(0), M2Common.DB.MinutesRow)
                If mrMinutes.IsFileFormatNull = False Then
                    sw.WriteLine("<TR>")
                    sw.WriteLine("<TD WIDTH ='100px'  align ='LEFT'><FONT><a href= ../" & MinutesDir & sDocPath & "Minutes-" & mrMinutes.MinutesID & "." & mrMinutes.FileFormat & ">Minutes</a></FONT></TD>")
                    sw.WriteLine("</TR>")
                End If
            End If

            ' These three are fragment links to anchors within the same page, for the sections
            ' written after the tables.
            sw.WriteLine("<TR>")
            sw.WriteLine("<TD WIDTH ='100px'  align ='LEFT'><FONT><a href='#Resolutions'>Documents</a></FONT></TD>")
            sw.WriteLine("</TR>")
            sw.WriteLine("<TR>")
            sw.WriteLine("<TD WIDTH ='100px'  align ='LEFT'><FONT><a href='#PublicHearings'>Public Hearings</a></FONT></TD>")
            sw.WriteLine("</TR>")
            sw.WriteLine("<TR>")
            sw.WriteLine("<TD WIDTH ='100px'  align ='LEFT'><FONT><a href='#Communications'>Communications</a></FONT></TD>")
            sw.WriteLine("</TR>")

            ' Closes the link table, the right cell, the layout row and the outer table, in
            ' reverse order of opening.
            sw.WriteLine("</TABLE>")
            sw.WriteLine("</TD>")
            sw.WriteLine("</TR>")
            sw.WriteLine("</TABLE>")
            sw.WriteLine("</Br>")
            ' Each section writer receives the same writer and meeting row. The "</Br>" lines only
            ' space the sections apart.
            AddRollCallByOneMeeting(sw, mrMeetings)
            sw.WriteLine("</Br>")
            addResolutionByOneMeeting(sw, mrMeetings)
            sw.WriteLine("</Br>")
            AddPublicHearingsByOneMeeting(sw, mrMeetings)
            sw.WriteLine("</Br>")
            AddCommunicationsByOneMeeting(sw, mrMeetings)
            sw.WriteLine("</Br>")
            AddFooter(sw)

            sw.WriteLine("</body></html>")
            sw.Close()
            End Using
        Next


    End Sub

    ''' <summary>
    ''' Writes a resolution detail page for every minutes item that refers to a resolution. The file
    ''' name comes from FormatYearNum, not from the ID. A resolution referred to by several minutes
    ''' items has its file rewritten once per item. A resolution referred to by none gets no page.
    ''' </summary>
    Private Sub BuildingDetailResolutionHtml(ByVal FilePath As String)
        Dim rResolutions As M2Common.DB.ResolutionDataTable = DS.Resolution
        Dim rMinutes As M2Common.DB.MinutesDataTable = DS.Minutes
        Dim rMinutesItem As M2Common.DB.MinutesItemDataTable = DS.MinutesItem
        Dim rMeeting As M2Common.DB.MeetingDataTable = DS.Meeting
        Dim rResolution As M2Common.DB.ResolutionRow
        Dim arrResolutions() As M2Common.DB.ResolutionRow
        Dim rMinutesItems As M2Common.DB.MinutesItemRow

        ' DataTable.Select filter syntax: only items with a ResolutionID take part.
        For Each rMinutesItems In rMinutesItem.Select("ResolutionID is not NULL")
            ' The ID is concatenated into the filter as a number. At most one row is expected, and
            ' the first match is used.
            arrResolutions = CType(rResolutions.Select("ResolutionID = " & rMinutesItems.ResolutionID), M2Common.DB.ResolutionRow())
            If arrResolutions.Length > 0 Then
                rResolution = arrResolutions(0)
                Dim sName As String = FormatYearNum(rResolution)
                SetUpdateStatus(dStatusBarPercentage, "Making Detail Pages (Resolution-" & sName & ".html")
                ' Unlike the meeting pages, this writer is not in a Using block. It is released
                ' only by the Close call below.
                Dim sw As New System.IO.StreamWriter(FilePath + "Resolution-" & sName & ".html")
                sw.WriteLine("<html><body>")
                AddHeader(sw)
                AddLeftControl(sw)
                AddDetailResolution(sw, rResolution, False)
                AddFooter(sw)
                sw.WriteLine("</body></html>")
                sw.Close()
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same pattern as the resolution pages, for public hearings reached through minutes items.
    ''' Here the file name is PublicHearing-&lt;PublicHearingID&gt;.html, and hearings referred to
    ''' by several items are rewritten each time.
    ''' </summary>
    Private Sub BuildingDetailPublicHearingHtml(ByVal FilePath As String)
        Dim rPublicHearings As M2Common.DB.PublicHearingDataTable = DS.PublicHearing
        Dim rMinutes As M2Common.DB.MinutesDataTable = DS.Minutes
        Dim rMinutesItem As M2Common.DB.MinutesItemDataTable = DS.MinutesItem
        Dim rMeeting As M2Common.DB.MeetingDataTable = DS.Meeting
        Dim PublicHearing As M2Common.DB.PublicHearingRow
        Dim arrPublicHearings() As M2Common.DB.PublicHearingRow
        Dim rMinutesItems As M2Common.DB.MinutesItemRow

        For Each rMinutesItems In rMinutesItem.Select("PublicHearingID is not NULL")
            arrPublicHearings = CType(rPublicHearings.Select("PublicHearingID = " & rMinutesItems.PublicHearingID), M2Common.DB.PublicHearingRow())
            If arrPublicHearings.Length > 0 Then
                PublicHearing = arrPublicHearings(0)
                SetUpdateStatus(dStatusBarPercentage, "Making Detail Pages (PublicHearing-" & PublicHearing.PublicHearingID & ".html")
                Dim sw As New System.IO.StreamWriter(FilePath + "PublicHearing-" & PublicHearing.PublicHearingID & ".html")
                sw.WriteLine("<html><body>")
                AddHeader(sw)
                AddLeftControl(sw)
                AddDetailPublicHearing(sw, PublicHearing, False)
                AddFooter(sw)
                sw.WriteLine("</body></html>")
                sw.Close()
            End If
        Next

    End Sub
#End Region

#Region "Media "

    ''' <summary>
    ''' Writes the outer page of a video view: only a HEAD with title and stylesheet, then whatever
    ''' frameset AddVideoFrameset writes. There is no header, navigation or footer.
    ''' </summary>
    Private Sub BuildingMainVideoHtml(ByVal FileName As String, ByVal FilePath As String)
        ' Takes the key from the file name. "VideoMain-42.html" becomes "42". String.Replace is
        ' case-sensitive regardless of Option Compare, so the prefix and suffix must match
        ' exactly.
        Dim sFileName As String = FileName.Replace("VideoMain-", String.Empty)
        sFileName = sFileName.Replace(".html", String.Empty)
        Dim sPath As String = "../"


        Dim sw As New System.IO.StreamWriter(FilePath + FileName)
        sw.WriteLine("<HTML>")
        sw.WriteLine("<HEAD>")
        sw.WriteLine("<title>Webcast for " & Main.Data.AgencySettings.BoardName(0) & "</title>")
        ' The stylesheet is one folder up, so this page must sit one level below the site root.
        sw.WriteLine("<LINK href=" & sPath & "Styles.css type=text/css rel=stylesheet>")
        sw.WriteLine("</HEAD>")
        AddVideoFrameset(sw, sFileName)
        sw.WriteLine("</HTML>")
        sw.Close()

    End Sub


    ''' <summary>
    ''' Writes a bare page for each resolution of the media's meeting, to be shown inside the video
    ''' view. These pages have no header, navigation or footer. The styles link goes two folders up,
    ''' so these pages sit two levels below the root. Files are named by ResolutionID, not by
    ''' FormatYearNum as the main resolution pages are.
    ''' </summary>
    Private Sub BuildingDetailResolutionPerMediaHtml(ByVal oMedia As M2Common.DB.MediaRow, ByVal FilePath As String)
        Dim rResolutions As M2Common.DB.ResolutionDataTable = DS.Resolution
        Dim rMeeting As M2Common.DB.MeetingDataTable = DS.Meeting
        Dim rMeetings As M2Common.DB.MeetingRow
        Dim rResolution As M2Common.DB.ResolutionRow

        ' FindByMeetingID returns Nothing when no row has that key, so the media's meeting must be
        ' in DS.Meeting before this runs.
        rMeetings = rMeeting.FindByMeetingID(oMedia.MeetingID)
        For Each rResolution In rResolutions.Select("MeetingID=" & rMeetings.MeetingID)
            SetUpdateStatus(dStatusBarPercentage, "Making Media Pages (Resolution-" & rResolution.ResolutionID & ".html)")
            Dim sw As New System.IO.StreamWriter(FilePath + "Resolution-" & rResolution.ResolutionID & ".html")
            sw.WriteLine("<html><LINK href=../../Styles.css type=text/css rel=stylesheet><body>")
            sw.WriteLine("<Center>")
            sw.WriteLine("</BR></BR></BR></BR>")
            ' True selects the media variant of the shared resolution detail writer. The main
            ' pages pass False.
            AddDetailResolution(sw, rResolution, True)
            sw.WriteLine("</Center>")
            sw.WriteLine("</body></html>")
            sw.Close()
        Next

    End Sub


    ''' <summary>
    ''' Same as the resolution media pages, for each public hearing of the media's meeting. Files
    ''' are named PublicHearing-&lt;PublicHearingID&gt;.html and link styles two folders up.
    ''' </summary>
    Private Sub BuildingDetailPublicHearingPerMediaHtml(ByVal oMedia As M2Common.DB.MediaRow, ByVal FilePath As String)
        Dim rPublicHearings As M2Common.DB.PublicHearingDataTable = DS.PublicHearing
        Dim rMeeting As M2Common.DB.MeetingDataTable = DS.Meeting
        Dim rMeetings As M2Common.DB.MeetingRow
        Dim rPublicHearing As M2Common.DB.PublicHearingRow

        rMeetings = rMeeting.FindByMeetingID(oMedia.MeetingID)
        For Each rPublicHearing In rPublicHearings.Select("MeetingID=" & rMeetings.MeetingID)
            SetUpdateStatus(dStatusBarPercentage, "Making Media Pages (PublicHearing-" & rPublicHearing.PublicHearingID & ".html)")
            Dim sw As New System.IO.StreamWriter(FilePath + "PublicHearing-" & rPublicHearing.PublicHearingID & ".html")
            sw.WriteLine("<html><LINK href=../../Styles.css type=text/css rel=stylesheet><body>")
            sw.WriteLine("<Center>")
            sw.WriteLine("</BR></BR></BR></BR>")
            AddDetailPublicHearing(sw, rPublicHearing, True)
            sw.WriteLine("</Center>")
            sw.WriteLine("</body></html>")
            sw.Close()
        Next

    End Sub
#End Region

#Region "XML Generator"
    ''' <summary>
    ''' Exports the whole DataSet as XML. It works on a copy, so clearing UserAccount rows leaves
    ''' the live DS untouched. A table named "UserAccount" must exist, because Tables(name) gives
    ''' Nothing otherwise. The folder is created if needed, and WriteXml writes the data only,
    ''' without schema.
    ''' </summary>
    Private Sub XMLwrite(ByVal FileName As String, ByVal FilePath As String)
        Dim tDS As DataSet = DS.Copy()
        tDS.Tables("UserAccount").Clear()
        If Not System.IO.Directory.Exists(FilePath) Then System.IO.Directory.CreateDirectory(FilePath)
        tDS.WriteXml(FilePath + FileName)
    End Sub

#End Region

#Region "Common Function"

#Region "Common Page"
    ''' <summary>
    ''' Writes the HEAD and the banner (logo and board name both linking to Index.html, the date
    ''' range, the generation time, and a note when unfinalized minutes are included). It then opens
    ''' the layout table, its row and the left navigation cell, and leaves them open for
    ''' AddLeftControl. With isRoot the relative links drop "../", for pages in the site root.
    ''' </summary>
    Private Sub AddHeader(ByVal sw As System.IO.StreamWriter, Optional ByVal isRoot As Boolean = False)
        Dim sPath As String = "../"
        If isRoot Then sPath = ""
        sw.WriteLine("<HEAD>")
        sw.WriteLine("<title>Archive for " & Main.Data.AgencySettings.BoardName(0) & "</title>")
        sw.WriteLine("<LINK href=" & sPath & "Styles.css type=text/css rel=stylesheet>")
        sw.WriteLine("</HEAD>")
        sw.WriteLine("<TABLE border='0' WIDTH = '780' class=TableStyle>")
        sw.WriteLine("<TR>")
        sw.WriteLine("<TD WIDTH = '155px' align ='CENTER'><H3><A Href=" & sPath & "Index.html><Img Name='TownLogo' Src='" & sPath & "Images/Logo.gif' Width='100' Height='100' Border='0' Alt=''></A></TD>")


        ' The board name is HTML-encoded. The date range comes from the form's date controls in
        ' the current culture's short date format. The generation time uses MM/dd/yyyy hh:mm tt,
        ' so it is the same for every page of one run.
        sw.WriteLine("<TD WIDTH = '625px' align ='CENTER'><H1><A Href=" & sPath & "Index.html>" & M2Common.Util.EncodeHtmlText(sBoardName) & "</A></H1><H2>" & txtDateFrom.ValueDateTime.ToShortDateString() & " to " & txtDateTo.ValueDateTime.ToShortDateString() & "</H2>" & "Generated on " & dGeneratedTime.ToString("MM/dd/yyyy hh:mm tt") & "<BR>" & IIf(chkIncludeUnfinalizedMinustes.Checked = True, "(Unfinalized Minutes Included)", "") & "</TD>")
        sw.WriteLine("</TR>")
        sw.WriteLine("<TR>")
        sw.WriteLine("<TD WIDTH = '100%' HEIGHT='5px' bgcolor ='3333cc' align ='CENTER' colspan=2></TD>")
        sw.WriteLine("</TR>")
        sw.WriteLine("</Table>")
        sw.WriteLine("<TABLE  border='0'  cellSpacing='0' cellPadding='0' WIDTH = '780px'>")
        sw.WriteLine("<TR valign = 'TOP'>")
        ' A 15px grey gutter, then the navigation cell, which is opened but not closed here.
        sw.WriteLine("<TD WIDTH = '15px'  bgcolor = 'eeeeee' ></TD>")
        sw.WriteLine("<TD WIDTH ='135px' vAlign='top' align ='CENTER' bgcolor = 'eeeeee'>")

    End Sub

    ''' <summary>
    ''' Fills the navigation cell with links to every listing page in its folder, then closes that
    ''' cell. It then writes a 5px blue divider and a 20px spacer, and opens the 600px content cell
    ''' that the page body goes into and AddFooter closes. sPath works as in AddHeader.
    ''' </summary>
    Private Sub AddLeftControl(ByVal sw As System.IO.StreamWriter, Optional ByVal isRoot As Boolean = False)
        Dim sPath As String = "../"
        If isRoot Then sPath = ""
        sw.WriteLine("<TABLE WIDTH = '135px' border='0'  cellSpacing='0' cellPadding='0' class=LeftControlTableStyle>")

        sw.WriteLine("<TR valign = 'TOP'>")
        sw.WriteLine("<TD WIDTH = '135px'><A Href=" & sPath & MeetingsDir & "Meetings.html>Meetings</A></TD>")
        sw.WriteLine("</TR>")

        sw.WriteLine("<TR>")
        sw.WriteLine("<TD><A Href=" & sPath & ResolutionsDir & "ResolutionsByMeeting.html>Resolution</A></TD>")
        sw.WriteLine("</TR>")

        sw.WriteLine("<TR>")
        sw.WriteLine("<TD>&nbsp;&nbsp;<A Href=" & sPath & ResolutionsDir & "ResolutionsByTitle.html>by Title</A></TD>")
        sw.WriteLine("</TR>")

        sw.WriteLine("<TR>")
        sw.WriteLine("<TD>&nbsp;&nbsp;<A Href=" & sPath & ResolutionsDir & "ResolutionsByName.html>by Short Title</A></TD>")
        sw.WriteLine("</TR>")

        sw.WriteLine("<TR>")
        sw.WriteLine("<TD>&nbsp;&nbsp;<A Href=" & sPath & ResolutionsDir & "ResolutionsByMeeting.html>by Meeting</A></TD>")
        sw.WriteLine("</TR>")

        sw.WriteLine("<TR>")
        sw.WriteLine("<TD>&nbsp;&nbsp;<A Href=" & sPath & ResolutionsDir & "ResolutionsByNumber.html>by Number</A></TD>")
        sw.WriteLine("</TR>")

        sw.WriteLine("<TR>")
        sw.WriteLine("<TD>&nbsp;&nbsp;<A Href=" & sPath & ResolutionsDir & "ResolutionsBySponsor.html>by Sponsor</A></TD>")
        sw.WriteLine("</TR>")

        sw.WriteLine("<TR>")
        sw.WriteLine("<TD>&nbsp;&nbsp;<A Href=" & sPath & ResolutionsDir & "ResolutionsByCategory.html>by Category</A></TD>")
        sw.WriteLine("</TR>")

        sw.WriteLine("<TR>")
        sw.WriteLine("<TD>&nbsp;&nbsp;<A Href=" & sPath & ResolutionsDir & "ResolutionsByFunctionalCategory.html>by Functional Category</A></TD>")
        sw.WriteLine("</TR>")

        sw.WriteLine("<TR>")
        sw.WriteLine("<TD>&nbsp;&nbsp;<A Href=" & sPath & ResolutionsDir & "ResolutionsByProject.html>by Project</A></TD>")
        sw.WriteLine("</TR>")

        sw.WriteLine("<TR>")
        sw.WriteLine("<TD><A Href=" & sPath & MinutesDir & "MInutesByMeeting.html>Minutes</A></TD>")
        sw.WriteLine("</TR>")

        sw.WriteLine("<TR>")
        sw.WriteLine("<TD><A Href=" & sPath & AgendasDir & "AgendasByMeeting.html>Agendas</A></TD>")
        sw.WriteLine("</TR>")

        sw.WriteLine("<TR>")
        sw.WriteLine("<TD><A Href=" & sPath & MediaDir & "VideoByMeetings.html>Videos</A></TD>")
        sw.WriteLine("</TR>")

        sw.WriteLine("<TR>")
        sw.WriteLine("<TD><A Href=" & sPath & LegalNoticesDir & "LegalNoticesByMeeting.html>Legal Notices</A></TD>")
        sw.WriteLine("</TR>")

        sw.WriteLine("<TR>")
        sw.WriteLine("<TD><A Href=" & sPath & PublicHearingsDir & "PublicHearingsByMeeting.html>Public Hearings</A></TD>")
        sw.WriteLine("</TR>")

        sw.WriteLine("<TR>")
        sw.WriteLine("<TD><A Href=" & sPath & CommunicationsDir & "CommunicationsByMeeting.html>Communications</A></TD>")
        sw.WriteLine("</TR>")

        sw.WriteLine("<TR>")
        ' Points to Archive.xml under sXMLPath, so XMLwrite must be given that folder and name for
        ' the link to resolve.
        sw.WriteLine("<TD><A Href=" & sPath & sXMLPath & "Archive.xml>XML</A></TD>")
        sw.WriteLine("</TR>")

        sw.WriteLine("</TABLE>")
        sw.WriteLine("</TD>")
        sw.WriteLine("<TD  WIDTH = '5px' bgcolor ='3333cc'></TD>")
        sw.WriteLine("<TD  WIDTH = '20px'></TD>")
        ' Content cell left open. Everything the caller writes next lands in this 600px column.
        sw.WriteLine("<TD WIDTH ='600px' valign = 'TOP' align ='CENTER'>")
        sw.WriteLine("<BR>")
    End Sub

    ''' <summary>
    ''' Writes a 25px spacer, then closes the content cell, the row and the layout table opened by
    ''' AddHeader and AddLeftControl. It then adds a separate bottom bar with a 5px blue rule and a
    ''' grey credit row of three cells.
    ''' </summary>
    Private Sub AddFooter(ByVal sw As System.IO.StreamWriter, Optional ByVal isRoot As Boolean = False)
        sw.WriteLine("<TABLE border='0' WIDTH = '600px' cellSpacing='0' cellPadding='0'>")
        sw.WriteLine("<TR>")
        sw.WriteLine("<TD WIDTH = '100%' HEIGHT ='25px'  ></TD>")
        sw.WriteLine("</TR>")
        sw.WriteLine("</Table>")
        sw.WriteLine("</TD>")
        sw.WriteLine("</TR>")
        sw.WriteLine("</TABLE>")

        sw.WriteLine("<TABLE border='0' WIDTH = '780px'  HEIGHT ='25px' cellSpacing='0' cellPadding='0'>")

        sw.WriteLine("<TR>")
        sw.WriteLine("<TD WIDTH = '780px' HEIGHT ='5px'  bgcolor ='3333cc' colspan=3></TD>")
        sw.WriteLine("</TR>")


        sw.WriteLine("<TR>")
        sw.WriteLine("<TD WIDTH = '255px' HEIGHT ='20px'  bgcolor = 'eeeeee' align ='RIGHT'></TD>")
        sw.WriteLine("<TD WIDTH = '380px' HEIGHT ='20px'  bgcolor = 'eeeeee' align ='CENTER'><FONT><I><a target='_blank' href='http://www.vendor.example/'>Powered by MinuteTraq</a></I></FONT></TD>")
        sw.WriteLine("<TD WIDTH = '145px' HEIGHT ='20px'  bgcolor = 'eeeeee' align ='RIGHT'><FONT><A target='_blank' Href='http://www.vendor.example/'>www.vendor.example</a></FONT></TD>")
        sw.WriteLine("</TR>")

        sw.WriteLine("</Table>")
    End Sub

    ''' <summary>
    ''' Writes CSS rules to the given writer: element defaults (body 12px Arial, font 11px, heading
    ''' sizes), link colours and the classes TableStyle, LeftControlTableStyle and MainTable. Class
    ''' names here must match the class attributes the page writers emit. The link colour 3333cc
    ''' matches the bgcolor used for the divider bars.
    ''' </summary>
    Private Sub AddStyle(ByVal sw As System.IO.StreamWriter)
        sw.WriteLine("Body")
        sw.WriteLine("{")
        sw.WriteLine("BACKGROUND-COLOR:" & vbTab & "WHITE;")
        sw.WriteLine("FONT-SIZE:" & vbTab & vbTab & "    12px;")
        sw.WriteLine("FONT-WEIGHT:" & vbTab & vbTab & "Normal;")
        sw.WriteLine("FONT-FAMILY:" & vbTab & vbTab & " Arial;")
        sw.WriteLine("border-color:" & vbTab & vbTab & " Gray;")
        sw.WriteLine("border-style:" & vbTab & vbTab & " none;")
        sw.WriteLine("}")

        sw.WriteLine("Font")
        sw.WriteLine("{")
        sw.WriteLine("FONT-SIZE:" & vbTab & vbTab & "    11px;")
        sw.WriteLine("FONT-WEIGHT:" & vbTab & vbTab & "Normal;")
        sw.WriteLine("FONT-FAMILY:" & vbTab & vbTab & " Arial;")
        sw.WriteLine("}")

        sw.WriteLine("H1")
        sw.WriteLine("{")
        sw.WriteLine("FONT-SIZE:" & vbTab & vbTab & "    18px;")
        sw.WriteLine("FONT-WEIGHT:" & vbTab & vbTab & "BOLD;")
        sw.WriteLine("FONT-FAMILY:" & vbTab & vbTab & " Arial;")
        sw.WriteLine("}")

        sw.WriteLine("H2")
        sw.WriteLine("{")
        sw.WriteLine("FONT-SIZE:" & vbTab & vbTab & "    14px;")
        sw.WriteLine("FONT-WEIGHT:" & vbTab & vbTab & "BOLD;")
        sw.WriteLine("FONT-FAMILY:" & vbTab & vbTab & " Arial;")
        sw.WriteLine("}")

        sw.WriteLine("H3")
        sw.WriteLine("{")
        sw.WriteLine("FONT-SIZE:" & vbTab & vbTab & "    14px;")
        sw.WriteLine("FONT-WEIGHT:" & vbTab & vbTab & "NORMAL;")
        sw.WriteLine("FONT-FAMILY:" & vbTab & vbTab & " Arial;")
        sw.WriteLine("}")

        sw.WriteLine("A:link" & vbTab & "{")
        sw.WriteLine("    text-decoration:" & vbTab & "none;")
        sw.WriteLine(vbTab & "color:" & vbTab & "#3333cc;")
        sw.WriteLine(vbTab & "}")
        sw.WriteLine("A:visited" & vbTab & "{")
        sw.WriteLine(vbTab & "text-decoration:" & vbTab & "none;")
        sw.WriteLine(vbTab & "color:" & vbTab & "#333399;")
        sw.WriteLine(vbTab & "}")
        sw.WriteLine("A:active" & vbTab & "{")
        sw.WriteLine(vbTab & "text-decoration:" & vbTab & "none;")
        sw.WriteLine(vbTab & "}")
        sw.WriteLine("A:hover" & vbTab & "{")
        sw.WriteLine(vbTab & "text-decoration:" & vbTab & "underline;")
        sw.WriteLine(vbTab & "color:" & vbTab & "#3333cc;")
        sw.WriteLine(vbTab & "}")

        sw.WriteLine(".TableStyle" & vbTab & "{")
        sw.WriteLine("FONT-SIZE:" & vbTab & vbTab & "    11px;")
        sw.WriteLine("FONT-WEIGHT:" & vbTab & vbTab & "Normal;")
        sw.WriteLine("FONT-FAMILY:" & vbTab & vbTab & " Arial;")
        sw.WriteLine("}")
        ' Gives 2px padding to every cell of tables marked TableStyle, such as the meeting info
        ' table.
        sw.WriteLine(".TableStyle TD          {padding: 2px; }")


        sw.WriteLine("THEAD {")
        sw.WriteLine("FONT-SIZE:" & vbTab & vbTab & "    11px;")
        sw.WriteLine("FONT-WEIGHT:" & vbTab & vbTab & "BOLD;")
        sw.WriteLine("FONT-FAMILY:" & vbTab & vbTab & " Arial;")
        sw.WriteLine("}")

        sw.WriteLine(".LeftControlTableStyle" & vbTab & "{")
        sw.WriteLine("FONT-SIZE:" & vbTab & vbTab & "    11px;")
        sw.WriteLine("FONT-WEIGHT:" & vbTab & vbTab & "Normal;")
        sw.WriteLine("FONT-FAMILY:" & vbTab & vbTab & " Arial;")
        sw.WriteLine("}")
        ' Same cell padding for the navigation table, which uses LeftControlTableStyle instead of
        ' TableStyle.
        sw.WriteLine(".LeftControlTableStyle TD          {padding: 2px; }")

        sw.WriteLine("THEAD {")
        sw.WriteLine("FONT-SIZE:" & vbTab & vbTab & "    11px;")
        sw.WriteLine("FONT-WEIGHT:" & vbTab & vbTab & "BOLD;")
        sw.WriteLine("FONT-FAMILY:" & vbTab & vbTab & " Arial;")
        sw.WriteLine("}")

        sw.WriteLine(".MainTable" & vbTab & "{")
        sw.WriteLine("Width:" & vbTab & vbTab & "    780px;")
        sw.WriteLine("}")


    End Sub

#End Region



#End Region

#End Region


End Class
