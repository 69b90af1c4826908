' Writes HTML fragments for the archive's list pages, meeting sections and resolution detail into
' a StreamWriter the caller supplies, reading only the DS dataset plus the archive folder on disk.
' The list sections share BeginListTable, AddListRow and EndListTable, while the resolution,
' hearing and communication tables serve both the cross-meeting lists and the one-meeting
' sections. Option Compare Text makes every = and <> string test in this file case-insensitive, so
' a FileFormat of "TXT" matches "txt". Whether a document or detail page is linked depends on
' File.Exists under sArchiveDirectory or on matching MinutesItem rows, so the documents must
' already be copied before these writers run.
Option Compare Text

Imports System.IO
Imports M2Common.DB_1_0

' The list pages of the archive website (BuilingIndexHtml), the sections of each meeting's page
' (BuildingAllByEachMeeting), the resolution detail page and the body of Index.html. They follow
' the existing page writers: every page sits one folder below the archive root (the root's
' Index.html excepted) and reaches the other folders through "../"; the documents are the files
' CopyDocuments wrote, linked only when they are there.
Partial Public Class frmArchiveCD
    Inherits GarnoDor.Controls.Form

#Region "Index Pages"

    ''' <summary>
    ''' Body of Index.html at the archive root: a title and the meeting list.
    ''' </summary>
    Private Sub AddDefaultPage(ByVal sw As StreamWriter)
        ' The heading table is fixed at 600px, the same total width the list and resolution tables
        ' use, so titles line up over the tables written below them.
        sw.WriteLine("<TABLE  border='0' cellSpacing='0' cellPadding='0'>")
        sw.WriteLine("<TR>")
        sw.WriteLine("<TD WIDTH ='600px' align ='CENTER'><H2>Archive of Meetings</H2></TD>")
        sw.WriteLine("</TR>")
        sw.WriteLine("</TABLE>")
        ' Passing isRoot as True drops the "../" prefix from the meeting links, because Index.html
        ' sits at the archive root rather than one folder down.
        AddMeeting(sw, True)
    End Sub

    ''' <summary>
    ''' The meeting list: date (linked to the meeting's page), type, location and status, by date.
    ''' isRoot is True on the root's Index.html.
    ''' </summary>
    Private Sub AddMeeting(ByVal sw As StreamWriter, Optional ByVal isRoot As Boolean = False)
        ' This is the prefix from the current page to the meetings folder: empty at the root, and
        ' "../" from any page one level down. MeetingLink, by contrast, always uses "../".
        Dim sPath As String = If(isRoot, "", "../")
        AddSectionTitle(sw, "Meetings", Nothing)
        BeginListTable(sw, "Meeting", "Type", "Location", "Status")
        ' An empty filter returns every meeting, sorted by MeetingDate ascending. The link text
        ' shows the month abbreviation, the day, the year and the time on a 12-hour clock.
        For Each oMeeting As MeetingRow In DS.Meeting.Select("", "MeetingDate")
            ' Location and status are read through parent-row relations and become "" when the row
            ' has none, which AddListRow then renders as &nbsp;.
            AddListRow(sw, "<a href=" & sPath & MeetingsDir & "Meeting-" & oMeeting.MeetingID & ".html>" & oMeeting.MeetingDate.ToString("MMM d, yyyy h:mm tt") & "</a>",
                       DS.Util.GetMeetingTypeName(oMeeting.MeetingTypeID, ""),
                       If(oMeeting.MeetingLocationRow Is Nothing, "", oMeeting.MeetingLocationRow.MeetingLocationName),
                       If(oMeeting.MeetingStatusRow Is Nothing, "", oMeeting.MeetingStatusRow.MeetingStatusName))
        Next
        EndListTable(sw)
    End Sub

    Private Sub AddResolutionByMeeting(ByVal sw As StreamWriter)
        AddSectionTitle(sw, "Resolutions by Meeting", Nothing)
        ' A meeting without resolutions is skipped entirely, so this section writes no empty
        ' tables. Each table is headed by the meeting's linked date.
        For Each oMeeting As MeetingRow In DS.Meeting.Select("", "MeetingDate")
            Dim aRes As ResolutionRow() = CType(DS.Resolution.Select("MeetingID = " & oMeeting.MeetingID, "ResolutionNum"), ResolutionRow())
            If aRes.Length > 0 Then AddResolutionTable(sw, MeetingLink(oMeeting.MeetingID), aRes)
        Next
    End Sub

    Private Sub AddResolutionsByNumber(ByVal sw As StreamWriter)
        AddSectionTitle(sw, "Resolutions by Number", Nothing)
        ' ResolutionID breaks ties between equal or null numbers, so such rows keep a fixed order
        ' from one build to the next.
        AddResolutionTable(sw, "Number", CType(DS.Resolution.Select("", "ResolutionNum, ResolutionID"), ResolutionRow()))
    End Sub

    Private Sub AddResolutionsByTitle(ByVal sw As StreamWriter)
        AddSectionTitle(sw, "Resolutions by Title", Nothing)
        AddResolutionTable(sw, "Title", CType(DS.Resolution.Select("", "Title"), ResolutionRow()))
    End Sub

    Private Sub AddResolutionsByName(ByVal sw As StreamWriter)
        AddSectionTitle(sw, "Resolutions by Short Title", Nothing)
        AddResolutionTable(sw, "Short Title", CType(DS.Resolution.Select("", "ShortTitle"), ResolutionRow()))
    End Sub

    ''' <summary>
    ''' One table per sponsor (ResolutionSponsor rows), by sponsor name; a resolution with several
    ''' sponsors is listed under each.
    ''' </summary>
    Private Sub AddResolutionsBySponsor(ByVal sw As StreamWriter)
        AddSectionTitle(sw, "Resolutions by Sponsor", Nothing)
        ' Joins each sponsor link to its resolution and drops links whose resolution is not in DS.
        ' It then groups by the sponsor's full name ("Unknown" when the user cannot be named) and
        ' sorts the groups by that name. Two users who resolve to the same name therefore fall
        ' into one group.
        Dim oGroups = From oSponsor As ResolutionSponsorRow In DS.ResolutionSponsor
                      Let oRes = DS.Resolution.FindByResolutionID(oSponsor.ResolutionID)
                      Where oRes IsNot Nothing
                      Group oRes By sName = DS.Util.GetUserFullName(oSponsor.UserID, "Unknown") Into aRes = Group
                      Order By sName
        For Each oGroup In oGroups
            ' Within a group, resolutions are ordered by number, with a null number taken as 0 so
            ' unnumbered ones come first. The group name is HTML-encoded because
            ' AddResolutionTable writes its heading as is.
            AddResolutionTable(sw, M2Common.Util.EncodeHtmlText(oGroup.sName), oGroup.aRes.OrderBy(Function(r) If(r.IsResolutionNumNull, 0, r.ResolutionNum)).ToArray)
        Next
    End Sub

    Private Sub AddResolutionsByCategory(ByVal sw As StreamWriter)
        AddSectionTitle(sw, "Resolutions by Category", Nothing)
        ' Resolutions without a category are left out rather than listed under "Unknown".
        ' "Unknown" appears only when a category ID has no name.
        Dim oGroups = From oRes As ResolutionRow In DS.Resolution
                      Where Not oRes.IsResolutionCategoryIDNull
                      Group oRes By sName = DS.Util.GetResolutionCategoryName(oRes.ResolutionCategoryID, "Unknown") Into aRes = Group
                      Order By sName
        For Each oGroup In oGroups
            AddResolutionTable(sw, M2Common.Util.EncodeHtmlText(oGroup.sName), oGroup.aRes.OrderBy(Function(r) If(r.IsResolutionNumNull, 0, r.ResolutionNum)).ToArray)
        Next
    End Sub

    ''' <summary>
    ''' The functional category is the one of the resolution's category.
    ''' </summary>
    Private Sub AddResolutionsByFunctionalCategory(ByVal sw As StreamWriter)
        AddSectionTitle(sw, "Resolutions by Functional Category", Nothing)
        ' A resolution without a category is looked up under ID 0. The Where clause then drops it
        ' whenever that lookup finds nothing, or when the category has no functional category.
        Dim oGroups = From oRes As ResolutionRow In DS.Resolution
                      Let oCategory = DS.ResolutionCategory.FindByResolutionCategoryID(If(oRes.IsResolutionCategoryIDNull, 0, oRes.ResolutionCategoryID))
                      Where oCategory IsNot Nothing AndAlso Not oCategory.IsFunctionalCategoryIDNull
                      Group oRes By sName = DS.Util.GetFunctionalCategoryName(oCategory.FunctionalCategoryID, "Unknown") Into aRes = Group
                      Order By sName
        For Each oGroup In oGroups
            AddResolutionTable(sw, M2Common.Util.EncodeHtmlText(oGroup.sName), oGroup.aRes.OrderBy(Function(r) If(r.IsResolutionNumNull, 0, r.ResolutionNum)).ToArray)
        Next
    End Sub

    Private Sub AddResolutionsByProject(ByVal sw As StreamWriter)
        AddSectionTitle(sw, "Resolutions by Project", Nothing)
        ' A resolution linked to several projects appears under each project's table. A link whose
        ' resolution is missing from DS is dropped.
        Dim oGroups = From oLink As ResolutionProjectRow In DS.ResolutionProject
                      Let oRes = DS.Resolution.FindByResolutionID(oLink.ResolutionID)
                      Where oRes IsNot Nothing
                      Group oRes By sName = DS.Util.GetProjectName(oLink.ProjectID, "Unknown") Into aRes = Group
                      Order By sName
        For Each oGroup In oGroups
            AddResolutionTable(sw, M2Common.Util.EncodeHtmlText(oGroup.sName), oGroup.aRes.OrderBy(Function(r) If(r.IsResolutionNumNull, 0, r.ResolutionNum)).ToArray)
        Next
    End Sub

    ''' <summary>
    ''' Each meeting with minutes: the full and public minutes documents that were copied.
    ''' </summary>
    Private Sub AddMinutesByMeeting(ByVal sw As StreamWriter)
        AddSectionTitle(sw, "Minutes by Meeting", Nothing)
        BeginListTable(sw, "Meeting", "Minutes", "Public Minutes", "Status")
        ' Writes one row for each minutes record, so a meeting with two minutes rows gets two rows
        ' and a meeting with none gets no row at all.
        For Each oMeeting As MeetingRow In DS.Meeting.Select("", "MeetingDate")
            For Each oMinutes As MinutesRow In DS.Minutes.Select("MeetingID = " & oMeeting.MeetingID)
                ' A null format leaves the cell empty without touching the disk. Otherwise
                ' DocumentLink still returns "" when the copy is missing. For example, minutes 7
                ' in pdf format looks for Minutes-7.pdf in the Documents folder under MinutesDir.
                Dim sFull As String = If(oMinutes.IsFileFormatNull, "", DocumentLink(MinutesDir, "Minutes-" & oMinutes.MinutesID & "." & oMinutes.FileFormat, "Minutes"))
                Dim sPublic As String = If(oMinutes.IsFileFormatPublicNull, "", DocumentLink(MinutesDir, "PublicMinutes-" & oMinutes.MinutesID & "." & oMinutes.FileFormatPublic, "Public Minutes"))
                AddListRow(sw, MeetingLink(oMeeting.MeetingID), sFull, sPublic, DS.Util.GetMinutesStatusName(oMinutes.MinutesStatusID, ""))
            Next
        Next
        EndListTable(sw)
    End Sub

    ''' <summary>
    ''' Each meeting with an agenda: the full and public agenda documents that were copied.
    ''' </summary>
    Private Sub AddAdendasByMeeting(ByVal sw As StreamWriter)
        AddSectionTitle(sw, "Agendas by Meeting", Nothing)
        BeginListTable(sw, "Meeting", "Agenda", "Public Agenda")
        For Each oMeeting As MeetingRow In DS.Meeting.Select("", "MeetingDate")
            For Each oAgenda As AgendaRow In DS.Agenda.Select("MeetingID = " & oMeeting.MeetingID)
                ' An agenda without a full-version format is left out entirely, even when it has a
                ' public format.
                If oAgenda.IsFileFormatNull Then Continue For
                ' The public agenda was copied in its own format when it has one, else in the agenda's.
                Dim sPublic As String = If(oAgenda.IsFileFormatPublicNull, "", DocumentLink(AgendasDir, "PublicAgenda-" & oAgenda.AgendaID & "." & oAgenda.FileFormatPublic, "Public Agenda"))
                ' This fallback also runs when a public format is set but its file is missing. For
                ' example, agenda 5 with FileFormat docx and no PublicAgenda-5 in its public
                ' format tries PublicAgenda-5.docx next.
                If sPublic = "" Then sPublic = DocumentLink(AgendasDir, "PublicAgenda-" & oAgenda.AgendaID & "." & oAgenda.FileFormat, "Public Agenda")
                ' A missing full document leaves the Agenda cell as &nbsp;, but the row is still
                ' written.
                AddListRow(sw, MeetingLink(oMeeting.MeetingID),
                           DocumentLink(AgendasDir, "Agenda-" & oAgenda.AgendaID & "." & oAgenda.FileFormat, "Full Agenda"), sPublic)
            Next
        Next
        EndListTable(sw)
    End Sub

    ''' <summary>
    ''' A legal notice belongs to the meeting of the resolution it came from.
    ''' </summary>
    Private Sub AddLegalNoticesByMeeting(ByVal sw As StreamWriter)
        AddSectionTitle(sw, "Legal Notices by Meeting", Nothing)
        BeginListTable(sw, "Meeting", "Legal Notice", "Published", "Status")
        For Each oMeeting As MeetingRow In DS.Meeting.Select("", "MeetingDate")
            For Each oRes As ResolutionRow In DS.Resolution.Select("MeetingID = " & oMeeting.MeetingID, "ResolutionNum")
                ' A notice reaches a meeting only through its origin resolution. A notice without
                ' one, or whose resolution has no meeting, is never listed.
                For Each oNotice As LegalNoticeRow In DS.LegalNotice.Select("OriginResolutionID = " & oRes.ResolutionID)
                    ' The title is encoded once and passed both as the link text and as the
                    ' missing-file fallback, so a notice whose file was not copied still shows its
                    ' plain title. For example, notice 9 without a short title shows "Legal Notice
                    ' 9".
                    Dim sTitle As String = M2Common.Util.EncodeHtmlText(If(oNotice.IsShortTitleNull, "Legal Notice " & oNotice.LegalNoticeID, oNotice.ShortTitle))
                    If Not oNotice.IsFileFormatNull Then sTitle = DocumentLink(LegalNoticesDir, "LegalNotice-" & oNotice.LegalNoticeID & "." & oNotice.FileFormat, sTitle, sTitle)
                    ' Publish dates are formatted with ToShortDateString, which follows the
                    ' current culture of the machine building the archive.
                    AddListRow(sw, MeetingLink(oMeeting.MeetingID), sTitle,
                               If(oNotice.IsPublishNull, "", oNotice.Publish.ToShortDateString()),
                               If(oNotice.IsLegalNoticeStatusIDNull, "", DS.Util.GetLegalNoticeStatusName(oNotice.LegalNoticeStatusID, "")))
                Next
            Next
        Next
        EndListTable(sw)
    End Sub

    Private Sub AddPublicHearingsByMeeting(ByVal sw As StreamWriter)
        AddSectionTitle(sw, "Public Hearings by Meeting", Nothing)
        For Each oMeeting As MeetingRow In DS.Meeting.Select("", "MeetingDate")
            ' Hearings are sorted by title within each meeting. Meetings without any hearings get
            ' no table.
            Dim aHearings As PublicHearingRow() = CType(DS.PublicHearing.Select("MeetingID = " & oMeeting.MeetingID, "Title"), PublicHearingRow())
            If aHearings.Length > 0 Then AddPublicHearingTable(sw, MeetingLink(oMeeting.MeetingID), aHearings)
        Next
    End Sub

    Private Sub AddCommunicationsByMeeting(ByVal sw As StreamWriter)
        AddSectionTitle(sw, "Communications by Meeting", Nothing)
        For Each oMeeting As MeetingRow In DS.Meeting.Select("", "MeetingDate")
            ' Communications are sorted by their Received date. Meetings without any
            ' communications are skipped.
            Dim aCommunications As CommunicationRow() = CType(DS.Communication.Select("MeetingID = " & oMeeting.MeetingID, "Received"), CommunicationRow())
            If aCommunications.Length > 0 Then AddCommunicationTable(sw, MeetingLink(oMeeting.MeetingID), aCommunications)
        Next
    End Sub

    ''' <summary>
    ''' The meetings' recordings that have a media file, linked to their webcast page
    ''' (Media\MediaID\VideoMain-MediaID.html, written by Build).
    ''' </summary>
    Private Sub AddVideosByMeeting(ByVal sw As StreamWriter)
        AddSectionTitle(sw, "Videos by Meeting", Nothing)
        BeginListTable(sw, "Meeting", "Video")
        For Each oMeeting As MeetingRow In DS.Meeting.Select("", "MeetingDate")
            For Each oMedia As MediaRow In DS.Media.Select("MeetingID = " & oMeeting.MeetingID, "MediaID")
                ' A recording without a data file gets no row, so a meeting whose media all lack
                ' files does not appear in this list.
                If GetDataFileFromMediaRow(oMedia) Is Nothing Then Continue For
                ' The link is built by hand from MediaDir and the MediaID folder, without a
                ' File.Exists check. For example, media 3 points at the MediaDir folder 3, page
                ' VideoMain-3.html.
                AddListRow(sw, MeetingLink(oMeeting.MeetingID), "<a href=../" & MediaDir & oMedia.MediaID & "/VideoMain-" & oMedia.MediaID & ".html>Webcast</a>")
            Next
        Next
        EndListTable(sw)
    End Sub

#End Region

#Region "Meeting Page Sections"

    ''' <summary>
    ''' Who attended the meeting (Attendance rows by Sort) and their status.
    ''' </summary>
    Private Sub AddRollCallByOneMeeting(ByVal sw As StreamWriter, ByVal oMeeting As MeetingRow)
        ' The named anchor "RollCall" is the target for in-page jumps to this section.
        AddSectionTitle(sw, "Roll Call", "RollCall")
        BeginListTable(sw, "Name", "Status")
        For Each oAttendance As AttendanceRow In DS.Attendance.Select("MeetingID = " & oMeeting.MeetingID, "Sort")
            Dim sName As String
            ' The name comes from the linked user's full name first, then from the row's own
            ' FullName, and otherwise stays blank.
            If Not oAttendance.IsUserIDNull Then
                sName = DS.Util.GetUserFullName(oAttendance.UserID, "Unknown")
            ElseIf Not oAttendance.IsFullNameNull Then
                sName = oAttendance.FullName
            Else
                sName = ""
            End If
            ' The name is encoded because it can be free text, while the status name is written as
            ' the relation returns it.
            AddListRow(sw, M2Common.Util.EncodeHtmlText(sName), If(oAttendance.AttendanceStatusRow Is Nothing, "", oAttendance.AttendanceStatusRow.AttendanceStatusName))
        Next
        EndListTable(sw)
    End Sub

    ''' <summary>
    ''' The meeting's resolutions under the Resolutions anchor the page's link box points at.
    ''' </summary>
    Private Sub addResolutionByOneMeeting(ByVal sw As StreamWriter, ByVal oMeeting As MeetingRow)
        AddSectionTitle(sw, "Documents", "Resolutions")
        ' Unlike the by-meeting list, this writes the table even when the meeting has no
        ' resolutions: just the heading row.
        AddResolutionTable(sw, "Resolutions", CType(DS.Resolution.Select("MeetingID = " & oMeeting.MeetingID, "ResolutionNum"), ResolutionRow()))
    End Sub

    Private Sub AddPublicHearingsByOneMeeting(ByVal sw As StreamWriter, ByVal oMeeting As MeetingRow)
        AddSectionTitle(sw, "Public Hearings", "PublicHearings")
        ' This writes a hearing table with only its heading when the meeting has no hearings.
        AddPublicHearingTable(sw, "Public Hearings", CType(DS.PublicHearing.Select("MeetingID = " & oMeeting.MeetingID, "Title"), PublicHearingRow()))
    End Sub

    Private Sub AddCommunicationsByOneMeeting(ByVal sw As StreamWriter, ByVal oMeeting As MeetingRow)
        AddSectionTitle(sw, "Communications", "Communications")
        ' Communications are sorted by Received date. An empty result still produces the heading
        ' row.
        AddCommunicationTable(sw, "Communications", CType(DS.Communication.Select("MeetingID = " & oMeeting.MeetingID, "Received"), CommunicationRow()))
    End Sub

#End Region

#Region "Resolution Detail"

    ''' <summary>
    ''' The resolution's detail: its facts, a link to its document and, for each minutes item that
    ''' took it up, the meeting, the vote result and the item's text (like AddDetailPublicHearing).
    ''' fMedia pages sit one folder deeper.
    ''' </summary>
    Private Sub AddDetailResolution(ByVal sw As StreamWriter, ByVal oResolution As ResolutionRow, Optional ByVal fMedia As Boolean = False)
        ' This is the relative prefix to the archive root: detail pages sit one folder down, and
        ' copies under the media folders sit two folders down.
        Dim sUp As String = If(fMedia, "../../", "../")
        Dim sVoteResult As String
        Dim oMeeting As MeetingRow

        sw.WriteLine("<TABLE  border='0' cellSpacing='0' cellPadding='0'>")
        sw.WriteLine("<TR>")
        sw.WriteLine("<TD WIDTH ='600px' align ='CENTER'><H2>Resolution " & FormatYearNum(oResolution) & "</H2></TD>")
        sw.WriteLine("</TR>")
        sw.WriteLine("<TR>")
        ' A null title produces a heading of just the two dashes.
        sw.WriteLine("<TD WIDTH ='600px' align ='CENTER'><H2>- " & M2Common.Util.EncodeHtmlText(If(oResolution.IsTitleNull, "", oResolution.Title)) & " -</H2></TD>")
        sw.WriteLine("</TR>")
        sw.WriteLine("</TABLE>")

        ' Sponsors are listed in their Sort order and joined with ", ", with unnamed users shown
        ' as "Unknown". The joined text is encoded as a whole in the Sponsor row.
        Dim sSponsors As String = String.Join(", ", DS.ResolutionSponsor.Select("ResolutionID = " & oResolution.ResolutionID, "Sort").Cast(Of ResolutionSponsorRow).Select(Function(s) DS.Util.GetUserFullName(s.UserID, "Unknown")).ToArray)
        sw.WriteLine("<TABLE  border='1' cellSpacing='0' cellPadding='0' class=TableStyle>")
        AddDetailRow(sw, "Short Title", M2Common.Util.EncodeHtmlText(If(oResolution.IsShortTitleNull, "", oResolution.ShortTitle)))
        AddDetailRow(sw, "Sponsor", M2Common.Util.EncodeHtmlText(sSponsors))
        ' Category and short title are HTML-encoded, while the status name is written as returned.
        AddDetailRow(sw, "Category", If(oResolution.IsResolutionCategoryIDNull, "", M2Common.Util.EncodeHtmlText(DS.Util.GetResolutionCategoryName(oResolution.ResolutionCategoryID, ""))))
        AddDetailRow(sw, "Status", If(oResolution.IsResolutionStatusIDNull, "", DS.Util.GetResolutionStatusName(oResolution.ResolutionStatusID, "")))
        Dim sDocument As String = ResolutionDocumentName(oResolution)
        ' The link is written only when ResolutionDocumentName finds a copied file. It is built
        ' here rather than through DocumentLink because it needs sUp instead of a fixed "../".
        If sDocument <> "" Then AddDetailRow(sw, "Document", "<A Href='" & sUp & ResolutionsDir & sDocPath & sDocument & "'>Open</a>")
        sw.WriteLine("</TABLE>")

        ' Each minutes item that references this resolution gets its own block, so a resolution
        ' taken up at several meetings lists each of them.
        For Each oMinutesItem As MinutesItemRow In DS.MinutesItem.Select("ResolutionID = " & oResolution.ResolutionID)
            oMeeting = oMinutesItem.MinutesRow.MeetingRowByMeetingMinutes
            ' Items whose minutes have no meeting through that relation are skipped without any
            ' output.
            If oMeeting Is Nothing Then Continue For
            ' sVoteResult is reset for each item so that an item without a vote result shows a
            ' blank cell, not the previous item's result.
            sVoteResult = "&nbsp;"

            sw.WriteLine("<TABLE  border='1' cellSpacing='0' cellPadding='0' class=TableStyle>")
            sw.WriteLine("<TR>")
            sw.WriteLine("<TD WIDTH ='300px' align ='CENTER'>Meeting (" & oMeeting.MeetingDate.ToString("MMM d, yyyy h:mm tt") & ")</TD>")
            If Not oMinutesItem.IsVoteResultIDNull Then sVoteResult = oMinutesItem.VoteResultRow.VoteResultName
            sw.WriteLine("<TD WIDTH ='300px' align ='CENTER'>" & sVoteResult & "</TD>")
            sw.WriteLine("</TR>")
            sw.WriteLine("</TABLE>")

            If Not oMinutesItem.IsFileDataNull Then
                sw.WriteLine("<TABLE  border='1' cellSpacing='0' cellPadding='0' class=TableStyle>")
                sw.WriteLine("<TR>")
                sw.WriteLine("<TD WIDTH ='600px' align ='LEFT' valign ='TOP'>")
                ' Text items are inlined by decoding their bytes as ASCII (any byte above 127
                ' becomes "?") and then HTML-encoding them. Every other format links to the copied
                ' MinutesItem file instead.
                If oMinutesItem.FileFormat = "txt" Then
                    sw.WriteLine(M2Common.Util.EncodeHtmlText(New System.Text.ASCIIEncoding().GetString(oMinutesItem.FileData)))
                Else
                    sw.WriteLine("<A Href='" & sUp & MinutesItemDir & sDocPath & "MinutesItem-" & oMinutesItem.MinutesItemID & "." & oMinutesItem.FileFormat & "'>Open</a>")
                End If
                sw.WriteLine("</TD>")
                sw.WriteLine("</TR>")
                sw.WriteLine("</TABLE>")
            End If
        Next
    End Sub

    Private Sub AddDetailRow(ByVal sw As StreamWriter, ByVal sLabel As String, ByVal sValue As String)
        sw.WriteLine("<TR>")
        sw.WriteLine("<TD WIDTH ='150px'  align ='CENTER'><B>" & sLabel & "</B></TD>")
        ' An empty value becomes &nbsp; so the bordered cell still draws. The value is written
        ' raw, so callers pass already-encoded text or links.
        sw.WriteLine("<TD WIDTH ='450px'  align ='LEFT'>" & If(sValue = "", "&nbsp;", sValue) & "</TD>")
        sw.WriteLine("</TR>")
    End Sub

#End Region

#Region "Page Parts"

    ''' <summary>
    ''' A section heading; sAnchor (when given) names the spot for in-page links.
    ''' </summary>
    Private Sub AddSectionTitle(ByVal sw As StreamWriter, ByVal sTitle As String, ByVal sAnchor As String)
        sw.WriteLine("<TABLE  border='0' cellSpacing='0' cellPadding='0'>")
        sw.WriteLine("<TR>")
        ' The empty named anchor sits inside the heading, so an in-page link scrolls to the title
        ' itself.
        sw.WriteLine("<TD WIDTH ='600px' align ='CENTER'><H2>" & If(String.IsNullOrEmpty(sAnchor), "", "<a name='" & sAnchor & "'></a>") & sTitle & "</H2></TD>")
        sw.WriteLine("</TR>")
        sw.WriteLine("</TABLE>")
    End Sub

    Private Sub BeginListTable(ByVal sw As StreamWriter, ByVal ParamArray aHeadings() As String)
        ' Integer division splits 600px evenly and drops the remainder. For example, three
        ' headings get 200px each, and four get 150px each. The callers here pass two to four
        ' headings.
        Dim iWidth As Integer = 600 \ aHeadings.Length
        sw.WriteLine("<TABLE   border='1' cellSpacing='0' cellPadding='0' class=TableStyle>")
        sw.WriteLine("<THEAD>")
        For Each sHeading In aHeadings
            sw.WriteLine("<TD WIDTH ='" & iWidth & "px'  align ='CENTER'>" & sHeading & "</TD>")
        Next
        sw.WriteLine("</THEAD>")
    End Sub

    Private Sub AddListRow(ByVal sw As StreamWriter, ByVal ParamArray aCells() As String)
        sw.WriteLine("<TR>")
        For Each sCell In aCells
            ' Empty or Nothing cells become &nbsp; so bordered tables keep their grid. Cell
            ' content is written raw, so callers encode plain text themselves. Each caller passes
            ' exactly as many cells as it gave headings.
            sw.WriteLine("<TD align ='LEFT' valign ='TOP'>" & If(String.IsNullOrEmpty(sCell), "&nbsp;", sCell) & "</TD>")
        Next
        sw.WriteLine("</TR>")
    End Sub

    Private Sub EndListTable(ByVal sw As StreamWriter)
        sw.WriteLine("</TABLE>")
        sw.WriteLine("</BR>")
    End Sub

    ''' <summary>
    ''' A table of resolutions under sHeading: number (linked to its detail page when one was
    ''' written, that is when minutes took it up), title, meeting and status.
    ''' </summary>
    Private Sub AddResolutionTable(ByVal sw As StreamWriter, ByVal sHeading As String, ByVal aResolutions As ResolutionRow())
        sw.WriteLine("<TABLE   border='1' cellSpacing='0' cellPadding='0' class=TableStyle>")
        sw.WriteLine("<THEAD>")
        sw.WriteLine("<TD WIDTH ='600px'  align ='CENTER' colspan =4>" & sHeading & "</TD>")
        sw.WriteLine("</THEAD>")
        For Each oRes As ResolutionRow In aResolutions
            ' The formatted number serves both as the detail page's file name
            ' (Resolution-number.html) and as ResolutionDocumentName's base, so both rely on
            ' FormatYearNum returning the same string.
            Dim sName As String = FormatYearNum(oRes)
            Dim sNumber As String = sName
            ' A detail page link appears only when some minutes item references the resolution;
            ' otherwise the plain number is shown.
            If DS.MinutesItem.Select("ResolutionID = " & oRes.ResolutionID).Length > 0 Then
                sNumber = "<a href=../" & ResolutionsDir & "Resolution-" & sName & ".html>" & sName & "</a>"
            End If
            Dim sDocument As String = ResolutionDocumentName(oRes)
            Dim sTitle As String = M2Common.Util.EncodeHtmlText(If(oRes.IsTitleNull, "", oRes.Title))
            ' The document link uses a fixed "../", so it resolves from pages one folder below the
            ' root.
            If sDocument <> "" Then sTitle = "<a href='../" & ResolutionsDir & sDocPath & sDocument & "'>" & sTitle & "</a>"
            sw.WriteLine("<TR>")
            sw.WriteLine("<TD WIDTH ='100px'  align ='CENTER' valign ='TOP'>" & sNumber & "</TD>")
            sw.WriteLine("<TD WIDTH ='300px'  align ='LEFT' valign ='TOP'>" & If(sTitle = "", "&nbsp;", sTitle) & "</TD>")
            ' An ID that is missing from DS makes MeetingLink return "", which leaves this cell
            ' empty rather than &nbsp;.
            sw.WriteLine("<TD WIDTH ='100px'  align ='CENTER' valign ='TOP'>" & If(oRes.IsMeetingIDNull, "&nbsp;", MeetingLink(oRes.MeetingID)) & "</TD>")
            sw.WriteLine("<TD WIDTH ='100px'  align ='CENTER' valign ='TOP'>" & If(oRes.IsResolutionStatusIDNull, "&nbsp;", DS.Util.GetResolutionStatusName(oRes.ResolutionStatusID, "")) & "</TD>")
            sw.WriteLine("</TR>")
        Next
        sw.WriteLine("</TABLE>")
        sw.WriteLine("</BR>")
    End Sub

    ''' <summary>
    ''' Hearings with their status; the title links to the hearing's detail page when minutes took
    ''' it up (only those get one).
    ''' </summary>
    Private Sub AddPublicHearingTable(ByVal sw As StreamWriter, ByVal sHeading As String, ByVal aHearings As PublicHearingRow())
        sw.WriteLine("<TABLE   border='1' cellSpacing='0' cellPadding='0' class=TableStyle>")
        sw.WriteLine("<THEAD>")
        sw.WriteLine("<TD WIDTH ='600px'  align ='CENTER' colspan =2>" & sHeading & "</TD>")
        sw.WriteLine("</THEAD>")
        For Each oHearing As PublicHearingRow In aHearings
            Dim sTitle As String = M2Common.Util.EncodeHtmlText(If(oHearing.IsTitleNull, "", oHearing.Title))
            ' Follows the same rule as resolutions: the title becomes a link only when a minutes
            ' item references the hearing.
            If DS.MinutesItem.Select("PublicHearingID = " & oHearing.PublicHearingID).Length > 0 Then
                sTitle = "<a href=../" & PublicHearingsDir & "PublicHearing-" & oHearing.PublicHearingID & ".html>" & sTitle & "</a>"
            End If
            sw.WriteLine("<TR>")
            sw.WriteLine("<TD WIDTH ='450px'  align ='LEFT' valign ='TOP'>" & If(sTitle = "", "&nbsp;", sTitle) & "</TD>")
            sw.WriteLine("<TD WIDTH ='150px'  align ='CENTER' valign ='TOP'>" & If(oHearing.IsPublicHearingStatusIDNull, "&nbsp;", DS.Util.GetPublicHearingStatusName(oHearing.PublicHearingStatusID, "")) & "</TD>")
            sw.WriteLine("</TR>")
        Next
        sw.WriteLine("</TABLE>")
        sw.WriteLine("</BR>")
    End Sub

    ''' <summary>
    ''' Communications: received date, subject (linked to the copied document) and type.
    ''' </summary>
    Private Sub AddCommunicationTable(ByVal sw As StreamWriter, ByVal sHeading As String, ByVal aCommunications As CommunicationRow())
        sw.WriteLine("<TABLE   border='1' cellSpacing='0' cellPadding='0' class=TableStyle>")
        sw.WriteLine("<THEAD>")
        sw.WriteLine("<TD WIDTH ='600px'  align ='CENTER' colspan =3>" & sHeading & "</TD>")
        sw.WriteLine("</THEAD>")
        For Each oCommunication As CommunicationRow In aCommunications
            Dim sSubject As String = M2Common.Util.EncodeHtmlText(If(oCommunication.IsSubjectNull, "", oCommunication.Subject))
            ' CopyDocuments names these files "Communcation-".
            If Not oCommunication.IsFileFormatNull Then sSubject = DocumentLink(CommunicationsDir, "Communcation-" & oCommunication.CommunicationID & "." & oCommunication.FileFormat, sSubject, sSubject)
            sw.WriteLine("<TR>")
            sw.WriteLine("<TD WIDTH ='100px'  align ='CENTER' valign ='TOP'>" & If(oCommunication.IsReceivedNull, "&nbsp;", oCommunication.Received.ToShortDateString()) & "</TD>")
            sw.WriteLine("<TD WIDTH ='350px'  align ='LEFT' valign ='TOP'>" & If(sSubject = "", "&nbsp;", sSubject) & "</TD>")
            ' The default "&nbsp;" keeps the cell filled when the type has no name. The name is
            ' written unencoded.
            sw.WriteLine("<TD WIDTH ='150px'  align ='CENTER' valign ='TOP'>" & DS.Util.GetCommunicationTypeName(oCommunication.CommunicationTypeID, "&nbsp;") & "</TD>")
            sw.WriteLine("</TR>")
        Next
        sw.WriteLine("</TABLE>")
        sw.WriteLine("</BR>")
    End Sub

    ''' <summary>
    ''' The meeting's date linked to its page in the Meetings folder.
    ''' </summary>
    Private Function MeetingLink(ByVal MeetingID As Integer) As String
        Dim oMeeting As MeetingRow = DS.Meeting.FindByMeetingID(MeetingID)
        ' Returns "" for an ID not in DS, so callers show an empty cell instead of a link to a
        ' page that does not exist.
        If oMeeting Is Nothing Then Return ""
        Return "<a href=../" & MeetingsDir & "Meeting-" & MeetingID & ".html>" & oMeeting.MeetingDate.ToString("MMM d, yyyy h:mm tt") & "</a>"
    End Function

    ''' <summary>
    ''' A link to a copied document in sDir's Documents folder, or sMissing (default "") when the
    ''' file is not there.
    ''' </summary>
    Private Function DocumentLink(ByVal sDir As String, ByVal sFileName As String, ByVal sText As String, Optional ByVal sMissing As String = "") As String
        ' The existence check uses the absolute path under sArchiveDirectory, while the returned
        ' link is relative with "../". For example, MinutesDir with Minutes-7.pdf is checked as
        ' sArchiveDirectory, MinutesDir, sDocPath and then the file name.
        If Not File.Exists(sArchiveDirectory & sDir & sDocPath & sFileName) Then Return sMissing
        Return "<a href='../" & sDir & sDocPath & sFileName & "'>" & sText & "</a>"
    End Function

    ''' <summary>
    ''' The file name CopyDocuments gave the resolution's document (with its own format, or the
    ''' ".doc" printout), or "" when none was copied.
    ''' </summary>
    Private Function ResolutionDocumentName(ByVal oRes As ResolutionRow) As String
        Dim sName As String = "Resolution-" & FormatYearNum(oRes)
        ' A null format is treated as "doc". Example: a pdf-format resolution with only its .doc
        ' file on disk fails the first check and returns the .doc name.
        Dim sFormat As String = If(oRes.IsFileFormatNull, "doc", oRes.FileFormat)
        If File.Exists(sArchiveDirectory & ResolutionsDir & sDocPath & sName & "." & sFormat) Then Return sName & "." & sFormat
        ' When the format is null or already "doc", this second check tests the same file as the
        ' first one.
        If File.Exists(sArchiveDirectory & ResolutionsDir & sDocPath & sName & ".doc") Then Return sName & ".doc"
        Return ""
    End Function

#End Region

End Class
