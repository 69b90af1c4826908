' Checks M2Common numbering against in-memory DB data sets built by the private helpers at the
' bottom. FormalNumber packs the year and the sequence into one Int64 and formats it from the file
' type's pattern; OutlineUtil turns positions into Roman, letter or numeric labels, reads letters
' back, and numbers agenda items by their parent chain. Util counts meetings within an operating
' year. The helpers switch EnforceConstraints off so rows can be added without the related rows a
' full data set would need.
Imports NUnit.Framework
Imports M2Common

''' <summary>
''' Formal file numbers (FormalNumber) and outline labels (OutlineUtil).
''' </summary>
<TestFixture>
Public Class NumberingTests

    <Test>
    Public Sub YearlyFormalNumberPacksTheYearAndFormats()
        ' Pattern placeholders: prefix, year, and a sequence padded to four digits.
        Dim oType As DB_1_0.LegiFileTypeRow = NewLegiFileType(DB_1_0.enumFullNumResetPolicy.Yearly, "{PRE}-{YEAR}-{NUM:0000}")
        Dim oNumber As New FormalNumber(1, oType, Nothing, New DateTimeZ(#3/5/2014#))
        oNumber.Number = 42

        ' The year sits above fifteen decimal digits reserved for the number: 2014 × 10^15 + 42 =
        ' 2014000000000000042.
        Assert.AreEqual(2014000000000000042L, oNumber.Value)
        Assert.AreEqual("ORD-2014-0042", oNumber.ToString())
        ' YearNumFormat unpacks the same Int64 back into year and number.
        Assert.AreEqual("2014-42", Util.YearNumFormat(oNumber.Value))
    End Sub

    <Test>
    Public Sub OperatingYearNumberPacksTheOperatingYear()
        ' The operating year starts in July, so March 2014 still belongs to the one begun in 2013.
        Dim oType As DB_1_0.LegiFileTypeRow = NewLegiFileType(DB_1_0.enumFullNumResetPolicy.OperatingYear, "{OPYEAR}{OPEND}-{NUM}")
        Dim oNumber As New FormalNumber(7, oType, Nothing, New DateTimeZ(#3/5/2014#))
        oNumber.Number = 5

        ' Packs 2013, the year the operating year began, not the calendar year 2014.
        Assert.AreEqual(2013000000000000005L, oNumber.Value)
        ' OPYEAR and OPEND give the two-digit start and end years, 13 and 14, run together.
        Assert.AreEqual("1314-5", oNumber.ToString())
    End Sub

    <Test>
    Public Sub EmptyPlaceholdersLeaveNoStrayDashes()
        Dim oType As DB_1_0.LegiFileTypeRow = NewLegiFileType(DB_1_0.enumFullNumResetPolicy.Yearly, "{PRE}-{NUM}")
        ' With the prefix null, the dash after it must go too, leaving only the number.
        oType.SetNumPrefixNull()
        Dim oNumber As New FormalNumber(1, oType, Nothing, New DateTimeZ(#3/5/2014#))
        oNumber.Number = 42

        Assert.AreEqual("42", oNumber.ToString())
    End Sub

    <Test>
    Public Sub OutlinePositionsBecomeLabelsOfTheirFormat()
        Assert.AreEqual("IV", OutlineUtil.NumToOutlineFormat(4, OutlineFormat.RomanNumeralUpper))
        ' 1994 = M + CM + XC + IV, in lowercase.
        Assert.AreEqual("mcmxciv", OutlineUtil.NumToOutlineFormat(1994, OutlineFormat.RomanNumeralLower))
        ' Letters count like spreadsheet columns: 26 is Z, so 52 is 1 × 26 + 26, written AZ.
        Assert.AreEqual("AZ", OutlineUtil.NumToOutlineFormat(52, OutlineFormat.LetterUpper))
        Assert.AreEqual("12", OutlineUtil.NumToOutlineFormat(12, OutlineFormat.Number))
    End Sub

    <Test>
    Public Sub LetterLabelsReadBackAsTheirPosition()
        ' The reverse: aa = 1 × 26 + 1 = 27, case ignored; a non-letter gives Integer.MinValue.
        Assert.AreEqual(27, OutlineUtil.LetterToNum("aa"))
        Assert.AreEqual(Integer.MinValue, OutlineUtil.LetterToNum("4"))
    End Sub

    <Test>
    Public Sub TitleLosesItsOutlineNumberOnlyWhenAsked()
        ' True strips the label and its separator; False leaves the title as it is.
        Assert.AreEqual("Budget", OutlineUtil.RemoveOutlineTitleSeparator("IV. Budget", True))
        Assert.AreEqual("IV. Budget", OutlineUtil.RemoveOutlineTitleSeparator("IV. Budget", False))
    End Sub

    <Test>
    Public Sub AgendaItemsAreNumberedByLevel()
        ' Two top-level sections; the second holds two numbered items, so the last item is the
        ' second (B) of level 2 under the second (II) of level 1.
        Dim oData As New DB()
        ' With the Normal format, level 1 uses upper Roman and level 2 capital letters, as the
        ' asserts show.
        Dim oAgenda As DB_1_0.AgendaRow = AddAgenda(oData, 1)
        AddAgendaItem(oData, oAgenda, 11, Nothing, 1)
        Dim oSection As DB_1_0.AgendaItemRow = AddAgendaItem(oData, oAgenda, 12, Nothing, 2)
        ' Items 13 and 14 have parent 12, so they are level 2, and 14 is the second numbered
        ' child.
        AddAgendaItem(oData, oAgenda, 13, 12, 3)
        Dim oItem As DB_1_0.AgendaItemRow = AddAgendaItem(oData, oAgenda, 14, 12, 4)

        Assert.AreEqual("II", OutlineUtil.GetOutlineNum(oSection))
        Assert.AreEqual("B", OutlineUtil.GetOutlineNum(oItem))
        ' The default full form joins the levels with a dot and writes level 1 as a number (2.B);
        ' passing False keeps level 1's own label (II.B).
        Assert.AreEqual("2.B", OutlineUtil.GetOutlineNumFull(oItem))
        Assert.AreEqual("II.B", OutlineUtil.GetOutlineNumFull(oItem, ".", False))
    End Sub

    <Test>
    Public Sub HiddenItemsGetNoNumber()
        Dim oData As New DB()
        Dim oAgenda As DB_1_0.AgendaRow = AddAgenda(oData, 1)
        Dim oHidden As DB_1_0.AgendaItemRow = AddAgendaItem(oData, oAgenda, 11, Nothing, 1)
        ' DoNotNumber blanks both the short label and the full one.
        oHidden.DoNotNumber = True

        Assert.AreEqual(String.Empty, OutlineUtil.GetOutlineNum(oHidden))
        Assert.AreEqual(String.Empty, OutlineUtil.GetOutlineNumFull(oHidden))
    End Sub

    <Test>
    Public Sub MeetingNumberForTheOperatingYearCountsFromTheYearsStartBeforeTheMeeting()
        ' The operating year starts in July: the August 2013 and March 2014 meetings are the first
        ' and second of the year begun in July 2013.
        Dim oData As New DB()
        oData.EnforceConstraints = False
        Dim oSetting As DB_1_0.AgencySettingRow = oData.AgencySetting.NewAgencySettingRow()
        oSetting.SettingName = "OperatingYearMonth"
        ' The operating year starts in month 7.
        oSetting.SettingValue = "7"
        oData.AgencySetting.AddAgencySettingRow(oSetting)
        AddMeeting(oData, 1, #8/6/2013 7:00:00 PM#)
        Dim oMarch As DB_1_0.MeetingRow = AddMeeting(oData, 2, #3/4/2014 7:00:00 PM#)

        ' The flag selects counting within the operating year.
        Assert.AreEqual(2, oData.Util.GetMeetingNumForYear(oMarch, True))
    End Sub

    Private Shared Function AddMeeting(ByVal oData As DB, ByVal iMeetingID As Integer, ByVal dDate As Date) As DB_1_0.MeetingRow
        ' Department and status are fixed; only the ID and the date vary between meetings.
        Dim oMeeting As DB_1_0.MeetingRow = oData.Meeting.NewMeetingRow()
        oMeeting.MeetingID = iMeetingID
        oMeeting.DepartmentID = 3
        oMeeting.MeetingDate = dDate
        oMeeting.MeetingStatusID = MeetingStatus.Scheduled
        oData.Meeting.AddMeetingRow(oMeeting)
        Return oMeeting
    End Function

    Private Shared Function AddAgenda(ByVal oData As DB, ByVal iAgendaID As Integer) As DB_1_0.AgendaRow
        ' Turned off so items can be added without the meeting and other rows the schema relates
        ' them to.
        oData.EnforceConstraints = False
        Dim oAgenda As DB_1_0.AgendaRow = oData.Agenda.NewAgendaRow()
        oAgenda.AgendaID = iAgendaID
        oAgenda.OutlineFormatID = OutlineFormatEnum.Normal
        oData.Agenda.AddAgendaRow(oAgenda)
        Return oAgenda
    End Function

    Private Shared Function AddAgendaItem(ByVal oData As DB, ByVal oAgenda As DB_1_0.AgendaRow, ByVal iID As Integer, ByVal iParentID As Integer?, ByVal iItemNum As Integer) As DB_1_0.AgendaItemRow
        Dim oItem As DB_1_0.AgendaItemRow = oData.AgendaItem.NewAgendaItemRow()
        oItem.AgendaItemID = iID
        oItem.AgendaID = oAgenda.AgendaID
        ' Top-level items leave ParentItemID unset.
        If iParentID.HasValue Then oItem.ParentItemID = iParentID.Value
        oItem.ItemNum = iItemNum
        oItem.MinutesItemTypeID = MinutesItemTypeEnum.Numbered
        oItem.DoNotNumber = False
        oItem.ContinuousNumbering = False
        oItem.OutlineFormatID = OutlineFormatEnum.Normal
        oItem.Title = "Item " & iID
        oData.AgendaItem.AddAgendaItemRow(oItem)
        Return oItem
    End Function

    Private Shared Function NewLegiFileType(ByVal iPolicy As DB_1_0.enumFullNumResetPolicy, ByVal sFormat As String) As DB_1_0.LegiFileTypeRow
        ' Each type gets its own data set, and the row is never added to its table; it stays
        ' detached.
        Dim oData As New DB()
        Dim oType As DB_1_0.LegiFileTypeRow = oData.LegiFileType.NewLegiFileTypeRow()
        oType.FullNumResetPolicyID = iPolicy
        oType.FullNumFormat = sFormat
        ' ORD is the prefix the first test expects in its formatted number.
        oType.NumPrefix = "ORD"
        Return oType
    End Function

End Class
