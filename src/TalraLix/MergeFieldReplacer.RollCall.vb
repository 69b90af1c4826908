' Fills minutes-document merge fields from the generator object held in moGenerator: the roll call
' block, fields for communication, public hearing and accept-minutes items, and meeting status,
' numbering and next-meeting dates. Every field reads shared state from moGenerator (CurrentItem,
' MeetingRow, the data cache and its helpers) and passes its raw value through FormatValue with
' the field's modifiers. Item-specific fields first check CurrentItem's type and return a
' formatted empty value for any other item type. GenerateMinutesRollCallTable writes straight into
' the document at the field's node, either as text or as a table, and uses OutputRollCallUser to
' build names for the simple table format.
Imports Aspose.Words
Imports Aspose.Words.Tables

Imports M2Common
Imports M2Common.Util
Imports M2Common.DB
Imports M2Common.IQModule
Imports M2Common.DBExtensions
Imports M2Common.BinderDBExtensions
Imports IQModuleConstants = M2Common.IQModule.Util.IQModuleConstants
Imports IQGen3DB_2_0_Live = M2Common.Admin.IQGen3DB_2_0_Live
Imports IQGen3DB_1_0_Live = M2Common.Admin.IQGen3DB_1_0_Live
Imports M2Common.DB_1_0

Partial Friend Class MergeFieldReplacer
Implements IReplacingCallback

  ''' <summary>
  ''' Renders the roll call for RollCallFormat at oNode. Formal, List and TableSimple write text
  ''' through a DocumentBuilder; the Table variants only choose column headings in asColumns, and
  ''' the shared block after the Select builds the grid from them.
  ''' </summary>
  Private Sub GenerateMinutesRollCallTable(oNode As Node, oModifiers As List(Of String))
    ' Attendees come sorted by Sort, then voters first, then FullName, and every format below
    ' keeps this order.
    Dim oAttendees = moGenerator.GetAttendees("MeetingID=" & moGenerator.MinutesRow.MeetingID, "Sort, Voter DESC, FullName")
    ' RP-1470 -- Voters first
    Dim oUsers As New List(Of UserAccountRow)
    For Each oAttendee In oAttendees
      oUsers.Add(oAttendee.UserAccountRow)
    Next
    Dim asColumns() As String = Nothing

    ' If you modify the string below, be sure to also modify the hardcoded string here:
    ' (RichTextEditControl.ItemRollCallFormatDefault)
    Select Case moGenerator.RollCallFormat
      ' Leaves asColumns as Nothing, so nothing is written for this format.
      Case M2Common.RollCallFormat.None
        '(Legacy - no grid table - Will be removed in later build versions.)

      Case M2Common.RollCallFormat.Formal
        'One line per attendee.
        Dim oDocBuilder As New DocumentBuilder(oNode.Document)
        oDocBuilder.MoveTo(oNode)
        Dim sPerson As String
        ' Each line is tab, name, tab, title (blank if null), tab, then a status suffix.
        ' Attendance status holds one value, so at most one of the three suffixes is added.
        For Each oAttendee In oAttendees
          sPerson = vbTab & oAttendee.FullName & vbTab
          If Not oAttendee.IsTitleNull Then sPerson &= oAttendee.Title
          sPerson &= vbTab
          If Not oAttendee.IsAttendanceStatusIDNull AndAlso oAttendee.AttendanceStatusRow.AttendanceStatusID = M2Common.AttendanceStatus.Absent Then
            sPerson &= " (Absent)"
          End If
          If Not oAttendee.IsAttendanceStatusIDNull AndAlso oAttendee.AttendanceStatusRow.AttendanceStatusID = M2Common.AttendanceStatus.Excused Then
            sPerson &= " (Excused)"
          End If
          If Not oAttendee.IsAttendanceStatusIDNull AndAlso oAttendee.AttendanceStatusRow.AttendanceStatusID = M2Common.AttendanceStatus.Remote Then
            sPerson &= " (Remote)"
          End If
          oDocBuilder.Writeln(sPerson)
        Next

      ' Writes one sentence such as "Formal Name: Present (7:05 PM), Other Name: Absent."
      ' bNotFirst puts the ", " separator before every entry except the first. With no attendees
      ' only the closing "." is written.
      Case M2Common.RollCallFormat.List
        ' All attendees on one line.
        Dim bNotFirst = False
        Dim sPerson As String
        Dim oDocBuilder As New DocumentBuilder(oNode.Document)
        oDocBuilder.MoveTo(oNode)
        For Each oAttendee In oAttendees
          sPerson = moGenerator.DataCacheUtil.GetAttendeeFormalName(oAttendee) & ": " & If(oAttendee.IsAttendanceStatusIDNull, String.Empty, oAttendee.AttendanceStatusRow.AttendanceStatusName)
          If Not oAttendee.IsArrivedNull Then
            sPerson &= " (" & oAttendee.Arrived.ToString("h:mm tt") & ")"
          End If
          oDocBuilder.Write(IIf(bNotFirst, ", ", String.Empty) & sPerson)
          bNotFirst = True
        Next
        oDocBuilder.Write(".")

      ' Builds two comma-separated name lists, present and absent, each behind a heading. Without
      ' a condense modifier, names default to last names.
      Case M2Common.RollCallFormat.TableSimple
        Dim sPresentNames As String = ""
        Dim sAbsentNames As String = ""
        Dim oCondense = GetNameCondenseOption(oModifiers)
        If oCondense = NameCondenseOption.None Then
          oCondense = NameCondenseOption.LastName
        End If
        ' Attendees with a null status, or a status outside these five, are left out of both
        ' lists.
        For Each oAttendee In oAttendees
          If Not oAttendee.IsAttendanceStatusIDNull Then
            Select Case oAttendee.AttendanceStatusID
              Case M2Common.AttendanceStatus.Present, M2Common.AttendanceStatus.Late, M2Common.AttendanceStatus.Remote
                sPresentNames &= OutputRollCallUser(oAttendee, oCondense) & ", "
              Case M2Common.AttendanceStatus.Absent, M2Common.AttendanceStatus.Excused
                sAbsentNames &= OutputRollCallUser(oAttendee, oCondense) & ", "
            End Select
          End If
        Next
        ' Each name is added with a trailing ", ", so "Doe, Roe, " becomes "Doe, Roe" after Trim
        ' removes the final space and TrimEnd removes the final comma.
        sPresentNames = sPresentNames.Trim.TrimEnd(","c)
        sAbsentNames = sAbsentNames.Trim.TrimEnd(","c)
        Dim oDocBuilder As New DocumentBuilder(oNode.Document)
        oDocBuilder.MoveTo(oNode)
        ' Saves the style of the paragraph holding the field, so it can be restored after each
        ' heading is written in the header style.
        Dim orgStyle = AsposeHelper.GetAncestorParagraph(oNode).ParagraphFormat.Style
        ' PushFont/PopFont brackets only the heading text, so the name list after the tab returns
        ' to the earlier font. Adding the "NoStyle" modifier keeps the surrounding style for the
        ' headings too.
        oDocBuilder.PushFont()
        If Not oModifiers.Contains("NoStyle") Then
          AsposeHelper.SetStyle(oDocBuilder, "Roll Call Header")
        End If
        oDocBuilder.Write("PRESENT:")
        oDocBuilder.PopFont()
        oDocBuilder.ParagraphFormat.Style = orgStyle
        oDocBuilder.Writeln(vbTab & sPresentNames)
        oDocBuilder.PushFont()
        If Not oModifiers.Contains("NoStyle") Then
          AsposeHelper.SetStyle(oDocBuilder, "Roll Call Header")
        End If
        oDocBuilder.Write("ABSENT:")
        oDocBuilder.PopFont()
        oDocBuilder.ParagraphFormat.Style = orgStyle
        oDocBuilder.Writeln(vbTab & sAbsentNames)

      ' The Departed column is added only if at least one attendee has a departure time. The GoTo
      ' jumps past the five-column default once such an attendee is found. For example, three
      ' attendees with one departure give six columns.
      Case M2Common.RollCallFormat.Table
        For Each oAttendee In oAttendees
          If Not oAttendee.IsDepartedNull Then
            asColumns = New String() {"Attendee Name", "Organization", "Title", "Status", "Arrived", "Departed"}
            GoTo skipAssignColumns
          End If
        Next
        asColumns = New String() {"Attendee Name", "Organization", "Title", "Status", "Arrived"}

      Case M2Common.RollCallFormat.TableNoOrg
        asColumns = New String() {"Attendee Name", "Title", "Status", "Arrived"}

      Case M2Common.RollCallFormat.TableCheckbox
        asColumns = New String() {"Attendee Name", "Present", "Absent", "Late", "Arrived"}
    End Select
' Jump target for the Table case, so the six-column choice is not overwritten.
skipAssignColumns:

    ' Only the Table, TableNoOrg and TableCheckbox cases reach here with headings. The header row
    ' is written first, then one row per attendee in sorted order.
    If asColumns IsNot Nothing Then
      ' The column count comes from the chosen headings, so each column index written below must
      ' stay below asColumns.Length for its format.
      Dim oTable As New TableBuilder(oNode.ParentNode, asColumns.Length, 95, PreferredWidthType.Points)
      Dim oRow As Aspose.Words.Tables.Row

      oRow = oTable.InsertRow(False)
      For x = 0 To oRow.Count - 1
        oTable.WriteText(oRow, x, asColumns(x), "", 0, True)
      Next

      For Each oAttendee In oAttendees
        Dim oAttendeeRow = oTable.InsertRow(False)

        ' Column indexes in each case must match the heading order chosen above for the same
        ' format. Null fields leave their cell empty.
        Select Case moGenerator.RollCallFormat
          Case M2Common.RollCallFormat.TableNoOrg
            oTable.WriteText(oAttendeeRow, 0, oAttendee.FullName, "", 0, False)
            If Not oAttendee.IsTitleNull Then
              oTable.WriteText(oAttendeeRow, 1, oAttendee.Title, "", 0, False)
            End If
            If Not oAttendee.IsAttendanceStatusIDNull Then
              oTable.WriteText(oAttendeeRow, 2, oAttendee.AttendanceStatusRow.AttendanceStatusName, "", 0, False)
            End If
            If Not oAttendee.IsArrivedNull Then
              oTable.WriteText(oAttendeeRow, 3, oAttendee.Arrived.ToString("h:mm tt"), "", 0, False)
            End If

          Case M2Common.RollCallFormat.Table
            oTable.WriteText(oAttendeeRow, 0, oAttendee.FullName, "", 0, False)
            If Not oAttendee.IsOrganizationNull Then
              oTable.WriteText(oAttendeeRow, 1, oAttendee.Organization, "", 0, False)
            End If
            If Not oAttendee.IsTitleNull Then
              oTable.WriteText(oAttendeeRow, 2, oAttendee.Title, "", 0, False)
            End If
            If Not oAttendee.IsAttendanceStatusIDNull Then
              oTable.WriteText(oAttendeeRow, 3, oAttendee.AttendanceStatusRow.AttendanceStatusName, "", 0, False)
            End If
            If Not oAttendee.IsArrivedNull Then
              oTable.WriteText(oAttendeeRow, 4, oAttendee.Arrived.ToString("h:mm tt"), "", 0, False)
            End If
            If Not oAttendee.IsDepartedNull Then
              oTable.WriteText(oAttendeeRow, 5, oAttendee.Departed.ToString("h:mm tt"), "", 0, False)
            End If

          ' Present, Absent and Late are checkboxes ticked by exact status. Excused puts the text
          ' "Excused" in the Absent column next to an unticked box, and Remote puts "Remote" in
          ' the Present column, because neither status ticks a box.
          Case M2Common.RollCallFormat.TableCheckbox
            oTable.WriteText(oAttendeeRow, 0, oAttendee.FullName, "", 0, False)
            oTable.DrawCheckbox(oAttendeeRow, 1, Not oAttendee.IsAttendanceStatusIDNull AndAlso oAttendee.AttendanceStatusID = M2Common.AttendanceStatus.Present, 13)
            oTable.DrawCheckbox(oAttendeeRow, 2, Not oAttendee.IsAttendanceStatusIDNull AndAlso oAttendee.AttendanceStatusID = M2Common.AttendanceStatus.Absent, 13)
            If Not oAttendee.IsAttendanceStatusIDNull AndAlso oAttendee.AttendanceStatusID = M2Common.AttendanceStatus.Excused Then
              oTable.WriteText(oAttendeeRow, 2, "Excused", "Verdana", 8, False)
            End If
            If Not oAttendee.IsAttendanceStatusIDNull AndAlso oAttendee.AttendanceStatusID = M2Common.AttendanceStatus.Remote Then
              oTable.WriteText(oAttendeeRow, 1, "Remote", "Verdana", 8, False)
            End If
            oTable.DrawCheckbox(oAttendeeRow, 3, Not oAttendee.IsAttendanceStatusIDNull AndAlso oAttendee.AttendanceStatusID = M2Common.AttendanceStatus.Late, 13)
            oTable.WriteText(oAttendeeRow, 4, oAttendee.GetArrivalTime, "", 0, False)
        End Select
      Next

      ' Table formatting
      For Each oCell As Aspose.Words.Tables.Cell In oRow.Cells
        ' oRow is still the header row, so only the header cells get the gray shading and centered
        ' text. The first heading is then set back to left alignment.
        oCell.CellFormat.Shading.BackgroundPatternColor = MergeFieldConstants.CTableVeryLightGray
        AsposeHelper.SetCellAlignment(oCell, ParagraphAlignment.Center)
        ' Preferred widths are cleared to zero on the header and on the cells from
        ' GetCells(False), so the AutoFitToContents call below sizes the columns from their text.
        oCell.CellFormat.PreferredWidth = PreferredWidth.FromPoints(0)
      Next
      AsposeHelper.SetCellAlignment(oRow.Cells(0), ParagraphAlignment.Left)
      For Each oCell In oTable.GetCells(False)
        oCell.CellFormat.PreferredWidth = PreferredWidth.FromPoints(0)
        AsposeHelper.SetCellAlignment(oCell, ParagraphAlignment.Left)
      Next
      oTable.Table.AutoFit(AutoFitBehavior.AutoFitToContents)
      oTable.Table.Alignment = TableAlignment.Center

      ' Borders are applied and FinishTable is called only after all rows and cell formats are in
      ' place.
      oTable.SetBorders(Color.Black, MergeFieldConstants.CTableLightGray)
      oTable.FinishTable()
    End If

  End Sub

  ''' <summary>
  ''' Builds one roll-call name for the TableSimple lists. The name is condensed by iNameCondense,
  ''' then a time range and status markers are appended. Returns an empty string when the status is
  ''' null.
  ''' </summary>
  Private Function OutputRollCallUser(oAttendee As AttendanceRow,
                                      iNameCondense As NameCondenseOption) As Object

    If oAttendee.IsAttendanceStatusIDNull Then Return String.Empty

    Dim sName As String
    Dim sLastName As String
    ' Without a linked user account, the last name is the text after the first space: "Jane Q Doe"
    ' gives "Q Doe", and a name with no space is used whole.
    If oAttendee.UserAccountRow IsNot Nothing Then
      sLastName = oAttendee.UserAccountRow.LastName
    Else
      ' Don't use Split unless you really need to - very expensive.
      sLastName = If(oAttendee.FullName.Contains(" "), oAttendee.FullName.Substring(oAttendee.FullName.IndexOf(" ") + 1), oAttendee.FullName)
    End If
    Select Case iNameCondense
      Case NameCondenseOption.FullName
        sName = oAttendee.FullName
      Case NameCondenseOption.FullNameAndTitle
        If oAttendee.IsTitleNull Then
          sName = oAttendee.FullName
        Else
          sName = oAttendee.FullName & " " & oAttendee.Title
        End If
      Case NameCondenseOption.LastNameAndTitle
        If oAttendee.IsTitleNull Then
          sName = sLastName
        Else
          sName = oAttendee.Title & " " & sLastName
        End If
      ' None and LastName, and any other option, fall back to the last name alone.
      Case Else
        sName = sLastName
    End Select

    Dim oMeeting As MeetingRow = oAttendee.MeetingRow
    ' MinValue and MaxValue act as "not set" markers. A time is shown only when an arrival time
    ' was set below.
    Dim dtArrived As Date = Date.MinValue 'Assume from the very beginning, if attendance status is present
    Dim dtDeparted As Date = Date.MaxValue ' Assume for the whole length of meeting

    Select Case oAttendee.AttendanceStatusID
      ' A present attendee who departed is shown from the meeting date's time to the departure
      ' time, for example "Doe (7:00 PM - 8:15 PM)". A present attendee who never departed gets no
      ' time.
      Case M2Common.AttendanceStatus.Present
        If Not oAttendee.IsDepartedNull Then ' Departed
          dtDeparted = oAttendee.Departed
          dtArrived = oMeeting.MeetingDate
        End If
      ' Late or remote attendees use their recorded arrival and departure. If only the departure
      ' is recorded, arrival stays MinValue and no time is shown.
      Case M2Common.AttendanceStatus.Late, M2Common.AttendanceStatus.Remote
        If Not oAttendee.IsDepartedNull Then 'Departed
          dtDeparted = oAttendee.Departed
        End If
        If Not oAttendee.IsArrivedNull Then
          dtArrived = oAttendee.Arrived
        End If
      Case M2Common.AttendanceStatus.Excused
        sName &= " (Excused)"
      Case M2Common.AttendanceStatus.Absent
        'Nothing to do
    End Select
    ' Arrival without departure gives "(7:20 PM)". Arrival with departure gives "(7:20 PM - 8:00
    ' PM)".
    If dtArrived > Date.MinValue AndAlso (dtDeparted = Date.MaxValue) Then
      sName &= " (" & dtArrived.ToString("h:mm tt") & ")"
    ElseIf dtArrived > Date.MinValue AndAlso dtDeparted < Date.MaxValue Then
      sName &= " (" & dtArrived.ToString("h:mm tt") & " - " & dtDeparted.ToString("h:mm tt") & ")"
    End If

    ' Remote is merged into any existing parenthesis, so "Doe (7:20 PM)" becomes "Doe (Remote 7:20
    ' PM)". Every "(" in the name is changed, including one from an "(Excused)" suffix or a title.
    ' A name with no parenthesis gets " (Remote)" added below instead.
    If oAttendee.AttendanceStatusID = M2Common.AttendanceStatus.Remote And sName.Contains("(") Then
      sName = sName.Replace("(", "(Remote ")
    End If
    If oAttendee.AttendanceStatusID = M2Common.AttendanceStatus.Remote And Not sName.Contains("(") Then
      sName &= " (Remote)"
    End If

    'Make sure that spaces are replaced with non-breaking spaces.
    Return sName.Replace(" ", Chr(160))

  End Function

  ''' <summary>
  ''' Subject of the current communication item. Other item types give an empty value.
  ''' </summary>
  <MergeFieldAttribute("CommTitle")>
  Public Function FillCommTitle(oNode As Node, oModifiers As List(Of String)) As String

    If moGenerator.CurrentItem.ItemType <> M2Common.MinutesItemType.Communication Then
      Return FormatValue(String.Empty, oModifiers)
    End If

    Dim oRow = moGenerator.CurrentItem.GetCommunication

    Return FormatValue(oRow.Subject, oModifiers)

  End Function

  <MergeFieldAttribute("CommReceived")>
  Public Function FillCommReceived(oNode As Node, oModifiers As List(Of String)) As String

    If moGenerator.CurrentItem.ItemType <> M2Common.MinutesItemType.Communication Then
      Return FormatValue(String.Empty, oModifiers)
    End If

    Dim oRow = moGenerator.CurrentItem.GetCommunication

    Return FormatValue(oRow.Received, oModifiers)

  End Function

  <MergeFieldAttribute("CommType")>
  Public Function FillCommType(oNode As Node, oModifiers As List(Of String)) As String

    If moGenerator.CurrentItem.ItemType <> M2Common.MinutesItemType.Communication Then
      Return FormatValue(String.Empty, oModifiers)
    End If

    ' The type name comes from the cached lookup by CommunicationTypeID, with "Unknown" passed as
    ' the second argument.
    Return FormatValue(moGenerator.DataCacheUtil.GetCommunicationTypeName(moGenerator.CurrentItem.GetCommunication.CommunicationTypeID, "Unknown"), oModifiers)

  End Function

  <MergeFieldAttribute("CommBody")>
  Public Function FillCommBody(oNode As Node, oModifiers As List(Of String)) As String

    If moGenerator.CurrentItem.ItemType <> M2Common.MinutesItemType.Communication Then
      Return FormatValue(String.Empty, oModifiers)
    End If

    Dim oRow = moGenerator.CurrentItem.GetCommunication
    ' A null Details field is treated as empty text.
    If oRow.IsDetailsNull Then
      Return FormatValue(String.Empty, oModifiers)
    Else
      Return FormatValue(oRow.Details, oModifiers)
    End If

  End Function

  ''' <summary>
  ''' Title of the current public hearing item.
  ''' </summary>
  <MergeFieldAttribute("PubTitle")>
  Public Function FillPubTitle(oNode As Node, oModifiers As List(Of String)) As String

    If moGenerator.CurrentItem.ItemType <> M2Common.MinutesItemType.PublicHearing Then
      Return FormatValue(String.Empty, oModifiers)
    End If

    Dim oRow = moGenerator.CurrentItem.GetPublicHearing

    Return FormatValue(oRow.Title, oModifiers)

  End Function

  <MergeFieldAttribute("PubHistory")>
  Public Function FillPubHistory(oNode As Node, oModifiers As List(Of String)) As String

    If moGenerator.CurrentItem.ItemType <> M2Common.MinutesItemType.PublicHearing Then
      Return FormatValue(String.Empty, oModifiers)
    End If

    Dim oRow = moGenerator.CurrentItem.GetPublicHearing

    ' The history sentence for this hearing comes from the data cache helper, using the current
    ' meeting row, the date format "M/d/yyyy h:mm tt" and ", " as separator.
    Return FormatValue(moGenerator.DataCacheUtil.GetMeetingHistorySentence(M2Common.MinutesItemType.PublicHearing, oRow.PublicHearingID, moGenerator.MeetingRow, "M/d/yyyy h:mm tt", ", ", False), oModifiers)

  End Function

  ''' <summary>
  ''' Number of the resolution named by the hearing's OriginResolutionID, with True passed to the
  ''' lookup.
  ''' </summary>
  <MergeFieldAttribute("OriginNum")>
  Public Function FillOriginNum(oNode As Node, oModifiers As List(Of String)) As String

    If moGenerator.CurrentItem.ItemType <> M2Common.MinutesItemType.PublicHearing Then
      Return FormatValue(String.Empty, oModifiers)
    End If

    Dim oRow = moGenerator.CurrentItem.GetPublicHearing

    Return FormatValue(moGenerator.DataCacheUtil.GetResolutionNum(oRow.OriginResolutionID, True), oModifiers)

  End Function

  ''' <summary>
  ''' Title of the hearing's origin resolution, looked up by OriginResolutionID.
  ''' </summary>
  <MergeFieldAttribute("OriginTitle")>
  Public Function FillOriginTitle(oNode As Node, oModifiers As List(Of String)) As String

    If moGenerator.CurrentItem.ItemType <> M2Common.MinutesItemType.PublicHearing Then
      Return FormatValue(String.Empty, oModifiers)
    End If

    Dim oRow = moGenerator.CurrentItem.GetPublicHearing

    Return FormatValue(moGenerator.DataCacheUtil.GetResolutionTitle(oRow.OriginResolutionID), oModifiers)

  End Function

  ''' <summary>
  ''' Without a current meeting row, both meeting fields return a formatted empty value.
  ''' </summary>
  <MergeFieldAttribute("MeetStatus")>
  Public Function FillMeetStatus(oNode As Node, oModifiers As List(Of String)) As String
    Dim oMeeting = moGenerator.MeetingRow
    If oMeeting Is Nothing Then
      Return FormatValue(String.Empty, oModifiers)
    End If
    Return FormatValue(moGenerator.DataCacheUtil.GetMeetingStatus(oMeeting, "Unknown"), oModifiers)
  End Function

  <MergeFieldAttribute("MeetNumForYear")>
  Public Function FillMeetNumForYear(oNode As Node, oModifiers As List(Of String)) As String
    Dim oMeeting = moGenerator.MeetingRow
    If oMeeting Is Nothing Then
      Return FormatValue(String.Empty, oModifiers)
    End If
    Return FormatValueMeetNum(oMeeting, oModifiers)
  End Function

  ''' <summary>
  ''' Lists the dates of public meetings after the current meeting, earliest first, joined with ",
  ''' ". The optional first modifier is a CSV list of department or meeting type names, and it may
  ''' end with a result limit. For example, "Finance,3" filters by "Finance" and looks at no more
  ''' than 3 later meetings. Without a current meeting the result is an unformatted empty string.
  ''' </summary>
  <MergeFieldAttribute("NextMeetingDate")>
  Public Function FillNextMeetingDate(node As Node, modifiers As List(Of String)) As String
    If Me.moGenerator.MeetingRow Is Nothing Then Return String.Empty
    Dim deptOrMeetingTypeNames = If(modifiers.Count > 0, SplitCSVWithQuotes(modifiers(0)), New String() {})
    ' The limit is taken only from the last CSV entry. If that entry is not an integer, the limit
    ' is -1 and no limit applies.
    Dim limit = TryParseInteger(deptOrMeetingTypeNames.LastOrDefault(), -1)
    Dim deptNames = deptOrMeetingTypeNames.Where(Function(s) (Not IsNumeric(s))).ToArray() ' Excludes number limit on results
    Dim whereClause = ""
    ' No names means the current meeting's department. One name matches a department or a meeting
    ' type with that name. Two names mean that department and that meeting type together.
    If deptNames.Length = 0 Then
      ' Default to the same committee as this meeting
      whereClause = "DepartmentID=" & Me.moGenerator.MeetingGroupID
    ElseIf deptNames.Length = 1 Then
      ' Use this committee or meeting type
      Dim dept = CType(Me.moGenerator.DataCache, DB_1_0).Department.FindTableRow(Of DepartmentRow)("DepartmentName = '" & deptNames(0).Replace("'", "''") & "'", "", DataViewRowState.CurrentRows)
      ' Single quotes are doubled to keep the name a valid filter-expression literal. A name with
      ' no match gives ID 0 in the clause below.
      Dim mtg = CType(Me.moGenerator.DataCache, DB_1_0).MeetingType.FindTableRow(Of MeetingTypeRow)("MeetingTypeName = '" & deptNames(0).Replace("'", "''") & "'", "", DataViewRowState.CurrentRows)
      whereClause = "DepartmentID=" & If(dept Is Nothing, 0L, dept.ID) & " OR MeetingTypeID=" & If(mtg Is Nothing, 0, mtg.MeetingTypeID)
    ElseIf deptNames.Length = 2 Then
      ' Use specific committee and meeting type
      Dim dept = CType(Me.moGenerator.DataCache, DB_1_0).Department.FindTableRow(Of DepartmentRow)("DepartmentName = '" & deptNames(0).Replace("'", "''") & "'", "", DataViewRowState.CurrentRows)
      Dim mtg = CType(Me.moGenerator.DataCache, DB_1_0).MeetingType.FindTableRow(Of MeetingTypeRow)("MeetingTypeName = '" & deptNames(1).Replace("'", "''") & "'", "", DataViewRowState.CurrentRows)
      whereClause = "DepartmentID=" & If(dept Is Nothing, 0L, dept.ID) & " AND MeetingTypeID=" & If(mtg Is Nothing, 0, mtg.MeetingTypeID)
    End If
    ' The date bound is combined with AND around the name clause, which is wrapped in parentheses
    ' so its OR still applies only to the name test.
    whereClause = "MeetingDate > " & SQLDateTime(moGenerator.MeetingRow.MeetingDate) & " AND (" & whereClause & ")"
    Dim oMeetings As MeetingRow() = CType(Me.moGenerator.DataCache, DB_1_0).Meeting.FindTableRows(Of MeetingRow)(whereClause, "MeetingDate", DataViewRowState.None)
    ' The limit is applied before the public-meeting filter. Non-public meetings therefore count
    ' toward it, and fewer dates than the limit may be printed.
    If limit > 0 Then oMeetings = oMeetings.Take(limit).ToArray()
    Dim publicMeetings = oMeetings.Where(Function(m) (m.MeetingTypeRow.PublicMeeting)).ToArray()
    ' The name-list modifier is removed before the rest are used, so only the remaining modifiers
    ' choose the date format and the final formatting.
    If deptOrMeetingTypeNames.Length > 0 Then modifiers = modifiers.Skip(1).ToList() ' Remove committee or meeting type modifier if used
    Return FormatValue(StringJoin(publicMeetings.Select(Function(m) (m.MeetingDate.ToString(GetFormattingDateOption(modifiers)))), ", "), modifiers)
  End Function

  ''' <summary>
  ''' Date of the meeting reached through MeetingRowByMeetingMinutes for the current accept-minutes
  ''' item. Empty when the item is of another type or has no accept-minutes row.
  ''' </summary>
  <MergeFieldAttribute("MinDate")>
  Public Function FillMinDate(oNode As Node, oModifiers As List(Of String)) As String

    If moGenerator.CurrentItem.ItemType <> M2Common.MinutesItemType.AcceptMinutes Then
      Return FormatValue(String.Empty, oModifiers)
    End If

    Dim oRow = moGenerator.CurrentItem.GetAcceptMinutes
    If oRow Is Nothing Then
      Return FormatValue(String.Empty, oModifiers)
    End If
    Return FormatValue(oRow.MeetingRowByMeetingMinutes.MeetingDate, oModifiers)

  End Function

  <MergeFieldAttribute("MinType")>
  Public Function FillMinType(oNode As Node, oModifiers As List(Of String)) As String

    If moGenerator.CurrentItem.ItemType <> M2Common.MinutesItemType.AcceptMinutes Then
      Return FormatValue(String.Empty, oModifiers)
    End If

    Dim oRow = moGenerator.CurrentItem.GetAcceptMinutes
    If oRow Is Nothing Then
      Return FormatValue(String.Empty, oModifiers)
    End If
    ' Meeting type name of that same related meeting, with "Unknown" passed as the second argument
    ' to the lookup.
    Return FormatValue(moGenerator.DataCacheUtil.GetMeetingTypeName(oRow.MeetingRowByMeetingMinutes.MeetingTypeID, "Unknown"), oModifiers)

  End Function

End Class
