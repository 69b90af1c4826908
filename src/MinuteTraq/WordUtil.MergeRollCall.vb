' Fills merge fields in a Word document with a meeting roll call, a resolution's review list, or a
' department's custom fields. Each public entry point searches a duplicate of the caller's range
' for its named field with Word_FindField, blanks the field text, and passes that same Range
' object to a private overload. The overload writes text or builds a table at that spot. Every
' writer appends with InsertAfter, which grows the range over the new text, and collapses the
' range to its end so the next write lands after it. The agenda roll call and the minutes roll
' call each take their layout from agency settings.
#If Not _CLEAN_33_ Then
Imports M2Common.Main

Imports System.Windows.Forms
Imports System.Drawing

Imports MinuteTraq.Data.Cache.Util
Imports M2Common.DB_1_0

Imports Microsoft.Office.Interop.Word

Partial Module WordUtil


#Region "   Merge roll call"

    ''' <summary>
    ''' Picks the roll call writer from the runtime type of oItem, and only the minutes writer uses
    ''' oAttendees. If the field is not found, nothing changes. A row that is neither an agenda item
    ''' nor a minutes item still gets its field text cleared and deleted, so the field simply
    ''' vanishes from the document.
    ''' </summary>
    Public Sub Word_MergeRollCall(ByVal oRange As Range, ByVal oItem As DataRow, ByVal oAttendees() As AttendanceRow)

        ' Range.Duplicate gives a separate Range, so whatever Word_FindField does to rFind leaves
        ' the caller's oRange where it was.
        Dim rFind As Range = oRange.Duplicate, sFormat As String = Nothing
        If Word_FindField(rFind, "RollCall", sFormat) Then
            Dim bNoStyle As Boolean = sFormat.IndexOf("NoStyle") >= 0
            Dim bNoDetail As Boolean = sFormat.IndexOf("NoDetail") >= 0

            ' Emptying the field first leaves a zero-length range at its position, which the
            ' overloads use as the insertion point.
            rFind.Text = String.Empty

            If TypeOf oItem Is AgendaItemRow Then
                Word_MergeRollCall(rFind, DirectCast(oItem, AgendaItemRow))
            ElseIf TypeOf oItem Is MinutesItemRow Then
                Word_MergeRollCall(rFind, DirectCast(oItem, MinutesItemRow), oAttendees)
            End If
            ' The overload collapses this same Range object to the end of what it wrote, so Delete
            ' acts at that end point and not on the inserted roll call.
            rFind.Delete()
        End If
    End Sub

    ''' <summary>
    ''' Nothing has been recorded for an agenda yet, so this writes a blank roll call from the
    ''' voters of the meeting's group. The meeting and group IDs are passed to the name and title
    ''' lookups, which receive them along with the user.
    ''' </summary>
    Private Sub Word_MergeRollCall(ByVal oRange As Range, ByVal oItem As AgendaItemRow)

        Dim iMeetingID As Integer = Data.Cache.Util.GetMeetingID(oItem)
        Dim iGroupID As Integer = Data.Cache.Util.GetMeetingGroupID(oItem)

        Dim oVoters() As UserAccountRow = Data.Cache.Util.GetVoters(iGroupID)

        Dim oTable As Table = Nothing, oRow As UserAccountRow, iRow As Integer, bFound As Boolean

        ' A format with no case here, such as TableSimple, inserts nothing, and the range is only
        ' collapsed.
        Select Case Master.AgencySettings.AgendaRollCallFormat
            Case RollCallFormat.NamesOnly
                For Each oRow In oVoters
                    ' bFound keeps a separator off the first name. For example, voters A and B
                    ' give "A: ____________, B: ____________." With no voters, only the "." is
                    ' written.
                    oRange.InsertAfter(IIf(bFound, ", ", String.Empty) & Main.Data.Cache.Util.GetUserFormalName(oRow.UserID, iGroupID, iMeetingID, "Unknown") & ": ____________")
                    bFound = True
                Next
                oRange.InsertAfter(".")

            Case RollCallFormat.AsProse
                For Each oRow In oVoters
                    ' Writes one paragraph per voter: a tab, the full name, a tab, then the title.
                    ' When the user has no title, the lookup is given Nothing as its default.
                    oRange.InsertAfter(Chr(9) & Main.Data.Cache.Util.GetUserFullName(oRow.UserID, "Unknown") & Chr(9) & Data.Cache.Util.GetUserTitle(oRow.UserID, iGroupID, iMeetingID, Nothing) & vbCrLf)
                Next

            Case RollCallFormat.Default
                ' Tables.Add replaces oRange with the table. It has one header row, one row per
                ' voter, and AgendaRollCallExtraRows blank rows. For example, 3 voters and 2 extra
                ' rows give a 6 by 5 table. The extra rows get no checkboxes or shading.
                oTable = oRange.Tables.Add(oRange, 1 + oVoters.Length + Master.AgencySettings.AgendaRollCallExtraRows, 5)

                iRow = 1
                oTable.Cell(iRow, 1).Range.InsertAfter("Attendee Name")
                oTable.Cell(iRow, 2).Range.InsertAfter("Present")
                oTable.Cell(iRow, 3).Range.InsertAfter("Absent")
                oTable.Cell(iRow, 4).Range.InsertAfter("Late")
                oTable.Cell(iRow, 5).Range.InsertAfter("Arrival")
                For Each oRow In oVoters
                    iRow += 1
                    oTable.Cell(iRow, 1).Range.InsertAfter(Main.Data.Cache.Util.GetUserFormalName(oRow.UserID, iGroupID, iMeetingID, "Unknown"))

                    ' Each voter gets three unchecked boxes for present, absent and late, passing
                    ' 13 to Word_GenerateCheckBox. The arrival cell is left empty but shaded so it
                    ' can be written in by hand.
                    Word_GenerateCheckBox(oTable.Cell(iRow, 2).Range, False, 13)
                    Word_GenerateCheckBox(oTable.Cell(iRow, 3).Range, False, 13)
                    Word_GenerateCheckBox(oTable.Cell(iRow, 4).Range, False, 13)

                    oTable.Cell(iRow, 5).Shading.BackgroundPatternColor = WdColor.wdColorGray05
                Next
                ' A line style of 1 is Word's single line. The outer border is solid, and the
                ' inner lines are drawn in light gray.
                oTable.Borders.OutsideLineStyle = 1
                oTable.Borders.InsideLineStyle = 1
                oTable.Borders.InsideColor = WdColor.wdColorGray25

                oTable.Rows.First.Range.Font.Bold = True
                oTable.Rows.First.Shading.BackgroundPatternColor = WdColor.wdColorGray10
                oTable.Rows.First.Borders.OutsideLineStyle = 1
                ' Paragraph alignment 1 centers the header text, and the next line sets the first
                ' header cell back to 0, which is left aligned.
                oTable.Rows.First.Range.Paragraphs.Alignment = 1
                oTable.Rows.First.Cells.Item(1).Range.Paragraphs.Alignment = 0

                ' Autofit sizes the columns to their content first. The table is then held to 95
                ' percent of the available width and centered with a row alignment of 1.
                oTable.AutoFitBehavior(WdAutoFitBehavior.wdAutoFitContent)
                oTable.PreferredWidthType = WdPreferredWidthType.wdPreferredWidthPercent
                oTable.PreferredWidth = 95
                oTable.Rows.Alignment = 1

            Case RollCallFormat.NoDetail
                ' Has the same row count as the default layout. Status is printed as " Pr / Ab /
                ' Lt " so one choice can be marked on paper.
                oTable = oRange.Tables.Add(oRange, 1 + oVoters.Length + Master.AgencySettings.AgendaRollCallExtraRows, 5)

                iRow = 1
                oTable.Cell(iRow, 1).Range.InsertAfter("Attendee Name")
                oTable.Cell(iRow, 2).Range.InsertAfter("Organization")
                oTable.Cell(iRow, 3).Range.InsertAfter("Title")
                oTable.Cell(iRow, 4).Range.InsertAfter("Status")
                oTable.Cell(iRow, 5).Range.InsertAfter("Arrival")
                For Each oRow In oVoters
                    iRow += 1
                    oTable.Cell(iRow, 1).Range.InsertAfter(Main.Data.Cache.Util.GetUserFullName(oRow.UserID, "Unknown"))
                    ' Every voter row gets the same agency name from settings, not a value from
                    ' the user row.
                    oTable.Cell(iRow, 2).Range.InsertAfter(Data.AgencySettings.AgencyName)

                    ' A typed DataRow throws when a null column is read through its property, so
                    ' IsTitleNull is checked before Title.
                    If oRow.IsTitleNull Then
                        oTable.Cell(iRow, 3).Range.InsertAfter(String.Empty)
                    Else
                        oTable.Cell(iRow, 3).Range.InsertAfter(oRow.Title)
                    End If

                    oTable.Cell(iRow, 4).Range.InsertAfter(" Pr / Ab / Lt ")
                    oTable.Cell(iRow, 5).Shading.BackgroundPatternColor = WdColor.wdColorGray05

                Next
                oTable.Borders.OutsideLineStyle = 1
                oTable.Borders.InsideLineStyle = 1
                oTable.Borders.InsideColor = WdColor.wdColorGray25

                oTable.Rows.First.Range.Font.Bold = True
                oTable.Rows.First.Shading.BackgroundPatternColor = WdColor.wdColorGray10
                oTable.Rows.First.Borders.OutsideLineStyle = 1
                oTable.Rows.First.Range.Paragraphs.Alignment = 1
                oTable.Rows.First.Cells.Item(1).Range.Paragraphs.Alignment = 0

                oTable.AutoFitBehavior(WdAutoFitBehavior.wdAutoFitContent)
                oTable.PreferredWidthType = WdPreferredWidthType.wdPreferredWidthPercent
                oTable.PreferredWidth = 95
                oTable.Rows.Alignment = 1

            Case RollCallFormat.Compact
                ' Drops the Organization column, leaving four columns, and is otherwise built like
                ' the NoDetail layout.
                oTable = oRange.Tables.Add(oRange, 1 + oVoters.Length + Master.AgencySettings.AgendaRollCallExtraRows, 4)

                iRow = 1
                oTable.Cell(iRow, 1).Range.InsertAfter("Attendee Name")
                oTable.Cell(iRow, 2).Range.InsertAfter("Title")
                oTable.Cell(iRow, 3).Range.InsertAfter("Status")
                oTable.Cell(iRow, 4).Range.InsertAfter("Arrival")
                For Each oRow In oVoters
                    iRow += 1
                    oTable.Cell(iRow, 1).Range.InsertAfter(Main.Data.Cache.Util.GetUserFullName(oRow.UserID, "Unknown"))
                    If oRow.IsTitleNull Then
                        oTable.Cell(iRow, 2).Range.InsertAfter(String.Empty)
                    Else
                        oTable.Cell(iRow, 2).Range.InsertAfter(oRow.Title)
                    End If

                    oTable.Cell(iRow, 3).Range.InsertAfter(" Pr / Ab / Lt ")
                    oTable.Cell(iRow, 4).Shading.BackgroundPatternColor = WdColor.wdColorGray05
                Next
                oTable.Borders.OutsideLineStyle = 1
                oTable.Borders.InsideLineStyle = 1
                oTable.Borders.InsideColor = WdColor.wdColorGray25

                oTable.Rows.First.Range.Font.Bold = True
                oTable.Rows.First.Shading.BackgroundPatternColor = WdColor.wdColorGray10
                oTable.Rows.First.Borders.OutsideLineStyle = 1
                oTable.Rows.First.Range.Paragraphs.Alignment = 1
                oTable.Rows.First.Cells.Item(1).Range.Paragraphs.Alignment = 0

                oTable.AutoFitBehavior(WdAutoFitBehavior.wdAutoFitContent)
                oTable.PreferredWidthType = WdPreferredWidthType.wdPreferredWidthPercent
                oTable.PreferredWidth = 95
                oTable.Rows.Alignment = 1
        End Select

        ' For tables, InsertAfter has not grown oRange, so its end is moved to the table's end.
        ' That way the collapse below lands after the table. Text layouts already span their
        ' inserted text.
        If Not oTable Is Nothing Then
            oRange.End = oTable.Range.End
        End If

        ' Collapse range to right side
        ' ---------------------------------------------
        oRange.Collapse(WdCollapseDirection.wdCollapseEnd)
    End Sub

    ''' <summary>
    ''' Reports recorded attendance, so the table has exactly one row per attendee plus the header,
    ''' with no extra blank rows. The layout comes from MinutesRollCallFormat.
    ''' </summary>
    Private Sub Word_MergeRollCall(ByVal oRange As Range, ByVal oItem As MinutesItemRow, ByVal oAttendees() As AttendanceRow)

        Dim oAttendee As AttendanceRow, iRow As Integer, bFound As Boolean
        Dim sText As String, oTable As Table = Nothing

        Select Case Master.AgencySettings.MinutesRollCallFormat
            Case RollCallFormat.NamesOnly
                For Each oAttendee In oAttendees
                    ' Builds text such as "Smith: Present (7:05 PM)". With a null status, only the
                    ' name and ": " are written, and the arrival part appears only when Arrived is
                    ' set.
                    sText = Main.Data.Cache.Util.GetAttendeeFormalName(oAttendee) & ": " & If(oAttendee.IsAttendanceStatusIDNull, String.Empty, oAttendee.AttendanceStatusRow.AttendanceStatusName)
                    If Not oAttendee.IsArrivedNull Then
                        sText &= " (" & oAttendee.Arrived.ToString("h:mm tt") & ")"
                    End If
                    oRange.InsertAfter(IIf(bFound, ", ", String.Empty) & sText)
                    bFound = True
                Next
                oRange.InsertAfter(".")

            Case RollCallFormat.AsProse
                For Each oAttendee In oAttendees
                    ' Each line is a tab, the full name, a tab, the title if any, and a tab. A
                    ' marker is added only for Absent, Excused or Remote, so Present, Late and
                    ' null statuses show no marker.
                    sText = Chr(9) & oAttendee.FullName & Chr(9)
                    If Not oAttendee.IsTitleNull Then sText &= oAttendee.Title
                    sText &= Chr(9)

                    If Not oAttendee.IsAttendanceStatusIDNull AndAlso oAttendee.AttendanceStatusRow.AttendanceStatusID = M2Common.AttendanceStatus.Absent Then sText &= " (Absent)"
                    If Not oAttendee.IsAttendanceStatusIDNull AndAlso oAttendee.AttendanceStatusRow.AttendanceStatusID = M2Common.AttendanceStatus.Excused Then sText &= " (Excused)"
                    If Not oAttendee.IsAttendanceStatusIDNull AndAlso oAttendee.AttendanceStatusRow.AttendanceStatusID = M2Common.AttendanceStatus.Remote Then sText &= " (Remote)"

                    oRange.InsertAfter(sText & vbCrLf)
                Next

            Case RollCallFormat.Default
                ' Has one header row plus one row per attendee. An empty attendee array gives a
                ' header-only table.
                oTable = oRange.Tables.Add(oRange, 1 + oAttendees.Length, 5)

                iRow = 1
                oTable.Cell(iRow, 1).Range.InsertAfter("Attendee Name")
                oTable.Cell(iRow, 2).Range.InsertAfter("Present")
                oTable.Cell(iRow, 3).Range.InsertAfter("Absent")
                oTable.Cell(iRow, 4).Range.InsertAfter("Late")
                oTable.Cell(iRow, 5).Range.InsertAfter("Arrived")
                For Each oAttendee In oAttendees
                    iRow += 1
                    oTable.Cell(iRow, 1).Range.InsertAfter(oAttendee.FullName)

                    ' A box is checked only when the status matches its column, so a null status
                    ' leaves all three boxes unchecked.
                    Word_GenerateCheckBox(oTable.Cell(iRow, 2).Range, (Not oAttendee.IsAttendanceStatusIDNull AndAlso oAttendee.AttendanceStatusID = M2Common.AttendanceStatus.Present), 13)
                    Word_GenerateCheckBox(oTable.Cell(iRow, 3).Range, (Not oAttendee.IsAttendanceStatusIDNull AndAlso oAttendee.AttendanceStatusID = M2Common.AttendanceStatus.Absent), 13)

                    ' Setting Range.Text replaces the absent cell's checkbox with the word
                    ' "Excused" in small Verdana. Excused attendees therefore show text in place
                    ' of a box in that column.
                    If Not oAttendee.IsAttendanceStatusIDNull AndAlso oAttendee.AttendanceStatusID = M2Common.AttendanceStatus.Excused Then
                        oTable.Cell(iRow, 3).Range.Text = "Excused"
                        oTable.Cell(iRow, 3).Range.Font.Name = "Verdana"
                        oTable.Cell(iRow, 3).Range.Font.Size = 8
                    End If

                    ' In the same way, Remote replaces the checkbox in the present column.
                    If Not oAttendee.IsAttendanceStatusIDNull AndAlso oAttendee.AttendanceStatusID = M2Common.AttendanceStatus.Remote Then
                        oTable.Cell(iRow, 2).Range.Text = "Remote"
                        oTable.Cell(iRow, 2).Range.Font.Name = "Verdana"
                        oTable.Cell(iRow, 2).Range.Font.Size = 8
                    End If

                    Word_GenerateCheckBox(oTable.Cell(iRow, 4).Range, (Not oAttendee.IsAttendanceStatusIDNull AndAlso oAttendee.AttendanceStatusID = M2Common.AttendanceStatus.Late), 13)

                    ' This layout shades the Arrived cell but writes no arrival time into it.
                    oTable.Cell(iRow, 5).Shading.BackgroundPatternColor = WdColor.wdColorGray05
                Next
                oTable.Borders.OutsideLineStyle = 1
                oTable.Borders.InsideLineStyle = 1
                oTable.Borders.InsideColor = WdColor.wdColorGray25

                oTable.Rows.First.Range.Font.Bold = True
                oTable.Rows.First.Shading.BackgroundPatternColor = WdColor.wdColorGray10
                oTable.Rows.First.Borders.OutsideLineStyle = 1
                oTable.Rows.First.Range.Paragraphs.Alignment = 1
                oTable.Rows.First.Cells.Item(1).Range.Paragraphs.Alignment = 0

                oTable.AutoFitBehavior(WdAutoFitBehavior.wdAutoFitContent)
                oTable.PreferredWidthType = WdPreferredWidthType.wdPreferredWidthPercent
                oTable.PreferredWidth = 95
                oTable.Rows.Alignment = 1

            Case RollCallFormat.NoDetail
                ' Unlike the agenda version, every cell here comes from the attendee row. Null
                ' organization, title, status or arrival fields leave their cell empty.
                oTable = oRange.Tables.Add(oRange, 1 + oAttendees.Length, 5)

                iRow = 1
                oTable.Cell(iRow, 1).Range.InsertAfter("Attendee Name")
                oTable.Cell(iRow, 2).Range.InsertAfter("Organization")
                oTable.Cell(iRow, 3).Range.InsertAfter("Title")
                oTable.Cell(iRow, 4).Range.InsertAfter("Status")
                oTable.Cell(iRow, 5).Range.InsertAfter("Arrived")
                For Each oAttendee In oAttendees
                    iRow += 1
                    oTable.Cell(iRow, 1).Range.InsertAfter(oAttendee.FullName)
                    If Not oAttendee.IsOrganizationNull Then oTable.Cell(iRow, 2).Range.InsertAfter(oAttendee.Organization)
                    If Not oAttendee.IsTitleNull Then oTable.Cell(iRow, 3).Range.InsertAfter(oAttendee.Title)
                    If Not oAttendee.IsAttendanceStatusIDNull Then oTable.Cell(iRow, 4).Range.InsertAfter(oAttendee.AttendanceStatusRow.AttendanceStatusName)
                    ' The "h:mm tt" format gives a time such as "7:05 PM".
                    If Not oAttendee.IsArrivedNull Then oTable.Cell(iRow, 5).Range.InsertAfter(oAttendee.Arrived.ToString("h:mm tt"))
                Next
                oTable.Borders.OutsideLineStyle = 1
                oTable.Borders.InsideLineStyle = 1
                oTable.Borders.InsideColor = WdColor.wdColorGray25

                oTable.Rows.First.Range.Font.Bold = True
                oTable.Rows.First.Shading.BackgroundPatternColor = WdColor.wdColorGray10
                oTable.Rows.First.Borders.OutsideLineStyle = 1
                oTable.Rows.First.Range.Paragraphs.Alignment = 1
                oTable.Rows.First.Cells.Item(1).Range.Paragraphs.Alignment = 0

                oTable.AutoFitBehavior(WdAutoFitBehavior.wdAutoFitContent)
                oTable.PreferredWidthType = WdPreferredWidthType.wdPreferredWidthPercent
                oTable.PreferredWidth = 95
                oTable.Rows.Alignment = 1

            Case RollCallFormat.Compact
                ' Has four columns and drops Organization. Null fields leave cells empty, as in
                ' the NoDetail layout.
                oTable = oRange.Tables.Add(oRange, 1 + oAttendees.Length, 4)

                iRow = 1
                oTable.Cell(iRow, 1).Range.InsertAfter("Attendee Name")
                oTable.Cell(iRow, 2).Range.InsertAfter("Title")
                oTable.Cell(iRow, 3).Range.InsertAfter("Status")
                oTable.Cell(iRow, 4).Range.InsertAfter("Arrived")
                For Each oAttendee In oAttendees
                    iRow += 1
                    oTable.Cell(iRow, 1).Range.InsertAfter(oAttendee.FullName)
                    If Not oAttendee.IsTitleNull Then oTable.Cell(iRow, 2).Range.InsertAfter(oAttendee.Title)
                    If Not oAttendee.IsAttendanceStatusIDNull Then oTable.Cell(iRow, 3).Range.InsertAfter(oAttendee.AttendanceStatusRow.AttendanceStatusName)
                    If Not oAttendee.IsArrivedNull Then oTable.Cell(iRow, 4).Range.InsertAfter(oAttendee.Arrived.ToString("h:mm tt"))
                Next
                oTable.Borders.OutsideLineStyle = 1
                oTable.Borders.InsideLineStyle = 1
                oTable.Borders.InsideColor = WdColor.wdColorGray25

                oTable.Rows.First.Range.Font.Bold = True
                oTable.Rows.First.Shading.BackgroundPatternColor = WdColor.wdColorGray10
                oTable.Rows.First.Borders.OutsideLineStyle = 1
                oTable.Rows.First.Range.Paragraphs.Alignment = 1
                oTable.Rows.First.Cells.Item(1).Range.Paragraphs.Alignment = 0

                oTable.AutoFitBehavior(WdAutoFitBehavior.wdAutoFitContent)
                oTable.PreferredWidthType = WdPreferredWidthType.wdPreferredWidthPercent
                oTable.PreferredWidth = 95
                oTable.Rows.Alignment = 1

            Case RollCallFormat.TableSimple
                ' Those present (late and remote ones too) after one heading, those absent or excused
                ' after the other, as 011's minutes write them; an attendee with no status is in neither.
                Dim lPresent As New List(Of String), lAbsent As New List(Of String)
                For Each oAttendee In oAttendees
                    If oAttendee.IsAttendanceStatusIDNull Then Continue For
                    ' A status value outside these five cases also puts the attendee in neither
                    ' list.
                    Select Case CType(oAttendee.AttendanceStatusID, M2Common.AttendanceStatus)
                        Case M2Common.AttendanceStatus.Present, M2Common.AttendanceStatus.Late, M2Common.AttendanceStatus.Remote : lPresent.Add(oAttendee.FullName)
                        Case M2Common.AttendanceStatus.Absent, M2Common.AttendanceStatus.Excused : lAbsent.Add(oAttendee.FullName)
                    End Select
                Next
                ' Writes two paragraphs, for example "PRESENT:", a tab, "A, B", then "ABSENT:", a
                ' tab, and nothing after it when no one was absent. oTable stays Nothing, so the
                ' range only collapses.
                oRange.InsertAfter("PRESENT:" & Chr(9) & String.Join(", ", lPresent) & vbCrLf & "ABSENT:" & Chr(9) & String.Join(", ", lAbsent) & vbCrLf)
        End Select

        ' Collapse range to right side
        ' ---------------------------------------------
        If Not oTable Is Nothing Then
            oRange.End = oTable.Range.End
        End If

        oRange.Collapse(WdCollapseDirection.wdCollapseEnd)
    End Sub


#End Region

#Region "   Merge review list"

    ''' <summary>
    ''' Finds the ReviewList field and loads this resolution's approval rows from the cache. When
    ''' there are none, the field is just blanked and deleted, with no heading written.
    ''' </summary>
    Public Sub Word_MergeReviewList(ByVal oRange As Range, ByVal oResolution As ResolutionRow)


        Dim rFind As Range = oRange.Duplicate, sFormat As String = Nothing
        If Word_FindField(rFind, "ReviewList", sFormat) Then

            ' DataTable.Select filters on the numeric ResolutionID and sorts by StageNum, then
            ' StatusUpdated, so the lines follow the review stages in time order.
            Dim sExpr As String = "ResolutionID = " & oResolution.ResolutionID
            Dim oComments() As ResolutionApprovalRow = DirectCast(Data.Cache.ResolutionApproval.Select(sExpr, "StageNum, StatusUpdated"), ResolutionApprovalRow())
            rFind.Text = String.Empty

            If oComments.Length > 0 Then Word_MergeReviewList(rFind, sFormat, oComments)
            rFind.Delete()
        End If

    End Sub

    Private Sub Word_MergeReviewList(ByVal oRange As Range, ByVal sFormat As String, ByVal oApprovals() As ResolutionApprovalRow)

        ' The format options are found by substring search, which is case-sensitive: NoStyle,
        ' ExtraInfo, NoHeading, "Signatures Only" and NoComments. NoStyle turns styling off, while
        ' ExtraInfo turns on split department and user columns.
        Dim bStyleText As Boolean = (sFormat.IndexOf("NoStyle") < 0), bExtraInfo As Boolean = (sFormat.IndexOf("ExtraInfo") >= 0)
        Dim bSignsOnly As Boolean

        If sFormat.IndexOf("NoHeading") < 0 Then
            ' The heading is styled and then collapsed past, so "Review Heading" covers only that
            ' paragraph.
            oRange.InsertAfter("Review:" & vbCrLf)
            If bStyleText Then Word_AssignStyle(oRange, "Review Heading")
            oRange.Collapse(WdCollapseDirection.wdCollapseEnd)
        End If

        bSignsOnly = (Not (sFormat.IndexOf("Signatures Only") = -1))

        For Each oRow As ResolutionApprovalRow In oApprovals
            ' If formatted for signatures only we omit approvals that are NOT signing
            ' ----------
            If Not bSignsOnly OrElse (oRow.WorkItemTypeID = M2Common.WorkItemType.Sign OrElse oRow.WorkItemTypeID = M2Common.WorkItemType.AttachSign) Then
                ' A line has the approver name, or with ExtraInfo the department, a tab and the
                ' user's full name. Then come a tab, the status, another tab, and the update date
                ' and time when set.
                If Not bExtraInfo Then
                    oRange.InsertAfter(Data.Cache.Util.GetResolutionApprovalName(oRow, "Not Available", False))
                Else
                    oRange.InsertAfter(Data.Cache.Util.GetResolutionApprovalDepartmentName(oRow, ""))
                    oRange.InsertAfter(vbTab)
                    oRange.InsertAfter(Data.Cache.Util.GetResolutionApprovalUserFullName(oRow, ""))
                End If
                oRange.InsertAfter(vbTab)

                oRange.InsertAfter(Data.Cache.Util.GetResolutionApprovalStatusName(oRow, "Not Available"))
                oRange.InsertAfter(vbTab)

                If Not oRow.IsStatusUpdatedNull Then
                    ' The date uses the "MM/dd/yyyy" format and the time "h:mm tt", joined by a
                    ' space.
                    oRange.InsertAfter(oRow.StatusUpdated.ToString("MM/dd/yyyy") & " " & oRow.StatusUpdated.ToString("h:mm tt"))
                End If
                oRange.InsertAfter(vbCrLf)
                ' oRange has grown from the last collapse point over each InsertAfter, so "Review
                ' Line" styles the whole line just written.
                If bStyleText Then Word_AssignStyle(oRange, "Review Line")
                oRange.Collapse(WdCollapseDirection.wdCollapseEnd)

                ' The comment is skipped when it is null or when NoComments is in the format.
                If Not oRow.IsCommentNull AndAlso sFormat.IndexOf("NoComments") < 0 Then
                    oRange.InsertAfter(oRow.Comment)
                    ' A line break is added only when the comment does not already end with one,
                    ' ignoring trailing spaces and tabs. This keeps each comment as its own
                    ' paragraph without adding a blank one.
                    If Not oRow.Comment.TrimEnd(" "c, ControlChars.Tab).EndsWith(vbCrLf) Then oRange.InsertAfter(vbCrLf)
                    If bStyleText Then Word_AssignStyle(oRange, "Review Comments")
                    oRange.Collapse(WdCollapseDirection.wdCollapseEnd)
                End If
            End If
        Next
    End Sub

#End Region

#Region "   Merge department information"

    ''' <summary>
    ''' Converts the Long ID with CInt, which throws an OverflowException outside the Integer range.
    ''' An ID with no cached department writes nothing.
    ''' </summary>
    Private Sub Word_MergeDepartmentCustomFields(ByVal oRange As Range, ByVal sMergeField As String, ByVal iDepartmentID As Long)
        Dim oDept As DepartmentRow = Data.Cache.Department.FindByDepartmentID(CInt(iDepartmentID))
        If Not oDept Is Nothing Then Word_MergeDepartmentCustomFields(oRange, sMergeField, oDept)
    End Sub

    ''' <summary>
    ''' The null check repeats the caller's, since this overload can also be called with a row
    ''' directly. The helper is built from the department, 5, "RefText" and the department's name.
    ''' Word_ReplaceFieldEx gets a duplicate, so oRange itself is not moved.
    ''' </summary>
    Private Sub Word_MergeDepartmentCustomFields(ByVal oRange As Range, ByVal sMergeField As String, ByVal oDept As DepartmentRow)

        If Not oDept Is Nothing Then
            Dim oHelper As New CustomFieldsHelper(oDept, 5, "RefText", Main.Data.Cache.Util.GetDepartmentName(oDept.DepartmentID, ""))
            Word_ReplaceFieldEx(oRange.Duplicate, sMergeField, oHelper, False)
        End If
    End Sub

#End Region

End Module
#End If
