''' <summary>
''' Works out and assigns formal numbers to the resolutions (legislative files) on one meeting's
''' agenda or minutes, keeping one pending next number per legislative file type. The constructor
''' and ResetHelper fill that per-type cache by combining the highest number found in the dataset's
''' ResolutionNumbers table with the highest number already on the current agenda or minutes. That
''' search is bounded by a numeric range that depends on the type's reset policy and the meeting
''' date. Numbers are then written either one at a time (automatically after a vote, or by prompting
''' the user) or to every item through an options dialog. Events fire before and after each
''' assignment and after a bulk pass.
''' </summary>
Friend Class FormalNumberingHelper

    ''' <summary>
    ''' Keyed by LegiFileTypeID and holding the next number to hand out for that type. AssignNumber
    ''' only writes numbers for types found here.
    ''' </summary>
    Private moNextNumbers As New Dictionary(Of Long, M2Common.FormalNumber)
    ''' <summary>
    ''' Zero means the year is taken from the meeting date on the first reset. Any other value
    ''' passed to the constructor is kept, even if it differs from the meeting's year.
    ''' </summary>
    Private miYear As Integer

    Private dsMain As M2Common.DB
    ''' <summary>
    ''' When both an agenda and minutes are given, every branch in this class checks the agenda
    ''' first, so the minutes are used only when the agenda is Nothing.
    ''' </summary>
    Private moAgenda As M2Common.DB_1_0.AgendaRow
    Private moMinutes As M2Common.DB_1_0.MinutesRow
    Private mfWarnIfUnableToAssign As Boolean = True

    Public Event BeforeNumberAssigned(oRes As M2Common.DB_1_0.ResolutionRow, oNumber As M2Common.FormalNumber)
    Public Event AfterNumberAssigned(oRes As M2Common.DB_1_0.ResolutionRow)
    Public Event AfterAssignToAll()

    Public Sub New(ds As M2Common.DB, oAgenda As M2Common.DB_1_0.AgendaRow, oMinutes As M2Common.DB_1_0.MinutesRow, Optional iYear As Integer = 0)
        dsMain = ds
        miYear = iYear
        moAgenda = oAgenda
        moMinutes = oMinutes
        Call ResetHelper(True)
    End Sub

    Public ReadOnly Property Year() As Integer
        Get
            Return miYear
        End Get
    End Property

    Public ReadOnly Property LegiFileTypes() As List(Of M2Common.DB_1_0.LegiFileTypeRow)
        Get
            Dim oTypes As New List(Of M2Common.DB_1_0.LegiFileTypeRow)
            For Each iKey As Long In moNextNumbers.Keys
                ' Builds one row per key in the pending-number cache. A type shows up here only if
                ' a resolution of that type is on the current agenda or minutes, or if
                ' SetStartingNumber added it.
                oTypes.Add(Main.Data.Cache.LegiFileType.FindByLegiFileTypeID(CShort(iKey)))
            Next
            Return oTypes
        End Get
    End Property

    Public ReadOnly Property MeetingDate() As Date
        Get
            ' The agenda's meeting wins over the minutes' meeting. With neither set, every caller
            ' that needs a date throws.
            If moAgenda IsNot Nothing Then
                Return moAgenda.MeetingRow.MeetingDate
            ElseIf moMinutes IsNot Nothing Then
                Return moMinutes.MeetingRowByMeetingMinutes.MeetingDate
            Else
                Throw New Exception("Unable to load meeting")
            End If
        End Get
    End Property

    Public ReadOnly Property OperatingYear() As Date
        Get
            ' The operating year starts on the first day of the agency's configured month. For
            ' example, with month 7, a meeting on 2024-03-10 falls before 2024-07-01, so the
            ' result is 2023-07-01. A meeting on 2024-08-01 gives 2024-07-01.
            Dim iFirstOfMonth As New Date(MeetingDate.Year, Main.Data.AgencySettings.OperatingYearMonth, 1)
            If MeetingDate >= iFirstOfMonth Then Return iFirstOfMonth Else Return iFirstOfMonth.AddYears(-1)
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the per-type cache from the resolutions on the current agenda or minutes. With
    ''' fResetYear False, as in AssignToAll, a year that was already set is kept.
    ''' </summary>
    Private Sub ResetHelper(fResetYear As Boolean)
        moNextNumbers.Clear()

        If moAgenda IsNot Nothing Then
            If fResetYear AndAlso miYear = 0 Then
                miYear = moAgenda.MeetingRow.MeetingDate.Year
            End If

            ' Each resolution type is loaded once, because LoadNextNumber skips types already in
            ' the cache. Each load queries the ResolutionNumbers table, so that table must exist
            ' and have rows whenever a resolution is present.
            For Each oItem As M2Common.DB_1_0.AgendaItemRow In dsMain.AgendaItem.Select("AgendaID=" & moAgenda.AgendaID & " AND ResolutionID is not null")
                Call LoadNextNumber(oItem.ResolutionID)
            Next
        ElseIf moMinutes IsNot Nothing Then

            If fResetYear AndAlso miYear = 0 Then
                miYear = moMinutes.MeetingRowByMeetingMinutes.MeetingDate.Year
            End If

            For Each oItem As M2Common.DB_1_0.MinutesItemRow In dsMain.MinutesItem.Select("MinutesID=" & moMinutes.MinutesID & " AND ResolutionID is not null")
                Call LoadNextNumber(oItem.ResolutionID)
            Next
        End If
    End Sub

    Private Sub LoadNextNumber(iResolutionID As Long)
        Dim oResolution As M2Common.DB_1_0.ResolutionRow = dsMain.Resolution.FindByResolutionID(iResolutionID)
        If oResolution IsNot Nothing Then
            ' Only the first resolution of a given type triggers the lookup. Later resolutions of
            ' the same type reuse the cached number.
            If Not moNextNumbers.ContainsKey(oResolution.LegiFileTypeID) Then
                moNextNumbers.Add(oResolution.LegiFileTypeID, GetNextAvailableNumber(oResolution.LegiFileTypeID))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the lowest value a number can take under the type's reset policy from a 19-digit
    ''' template. Yearly for 2024 turns "YYYY" into 2024 and zeroes the rest, giving
    ''' 2024000000000000000. Daily for a 2024-03-05 meeting gives 20240305 followed by eleven zeros.
    ''' For a policy with no case below, every placeholder becomes 0.
    ''' </summary>
    Private Function GetMinimumFormalNumber(iLegiFileTypeID As Integer) As Long

        Dim strFormalNum As String = "YYYYMMDDNNNNNNNNNNN"
        Select Case Main.Data.Cache.Util.GetLegiFileTypeFormalNumResetPolicy(iLegiFileTypeID)
            Case M2Common.FormalNumberResetPolicyX.Yearly
                ' The Yearly and Monthly cases use the Year property rather than the meeting
                ' date's year, so a year given to the constructor shifts the range.
                strFormalNum = strFormalNum.Replace("YYYY", Me.Year)
            Case M2Common.FormalNumberResetPolicyX.OperatingYear
                strFormalNum = strFormalNum.Replace("YYYY", Me.OperatingYear.Year)
            Case M2Common.FormalNumberResetPolicyX.Monthly
                strFormalNum = strFormalNum.Replace("YYYY", Me.Year).Replace("MM", Me.MeetingDate.Month.ToString("00"))
            Case M2Common.FormalNumberResetPolicyX.Daily
                strFormalNum = strFormalNum.Replace("YYYY", Me.Year).Replace("MM", Me.MeetingDate.Month.ToString("00"))
                strFormalNum = strFormalNum.Replace("DD", Me.MeetingDate.Day.ToString("00"))
        End Select
        strFormalNum = strFormalNum.Replace("Y", "0").Replace("M", "0").Replace("D", "0").Replace("O", "0").Replace("N", "0")
        Return Long.Parse(strFormalNum)
    End Function

    ''' <summary>
    ''' Same prefix logic as GetMinimumFormalNumber, but the eleven number digits become 9. Yearly
    ''' 2024 gives 2024000099999999999, and a policy with no case below gives 99999999999.
    ''' </summary>
    Private Function GetMaximumFormalNumber(iLegiFileTypeID As Integer) As Long

        Dim strFormalNum As String = "YYYYMMDDNNNNNNNNNNN"
        Select Case Main.Data.Cache.Util.GetLegiFileTypeFormalNumResetPolicy(iLegiFileTypeID)
            Case M2Common.FormalNumberResetPolicyX.Yearly
                strFormalNum = strFormalNum.Replace("YYYY", Me.Year)
            Case M2Common.FormalNumberResetPolicyX.OperatingYear
                strFormalNum = strFormalNum.Replace("YYYY", Me.OperatingYear.Year)
            Case M2Common.FormalNumberResetPolicyX.Monthly
                strFormalNum = strFormalNum.Replace("YYYY", Me.Year).Replace("MM", Me.MeetingDate.Month.ToString("00"))
            Case M2Common.FormalNumberResetPolicyX.Daily
                strFormalNum = strFormalNum.Replace("YYYY", Me.Year).Replace("MM", Me.MeetingDate.Month.ToString("00"))
                strFormalNum = strFormalNum.Replace("DD", Me.MeetingDate.Day.ToString("00"))
        End Select
        strFormalNum = strFormalNum.Replace("Y", "0").Replace("M", "0").Replace("D", "0").Replace("O", "0").Replace("N", "9")
        Return Long.Parse(strFormalNum)
    End Function


    ''' <summary>
    ''' Returns the dataset's ResolutionNumbers table and throws when that table is absent or empty.
    ''' Callers apply the range in their own filter expressions.
    ''' </summary>
    Private ReadOnly Property GetUsedNumbers(iRangeStart As Long, iRangeEnd As Long) As DataTable
        Get
            Dim dt As DataTable = dsMain.Tables("ResolutionNumbers")
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                Return dt
            Else
                Throw New Exception("Missing ResolutionNumbers")
            End If
        End Get
    End Property

    ''' <summary>
    ''' Finds the largest stored number of this type that lies strictly between the policy bounds.
    ''' Nz turns the DBNull from an empty match into 0.
    ''' </summary>
    Private Function CalcHighestUsedNumFromDatabase(LegiFileTypeID As Integer) As M2Common.FormalNumber

        Dim iLowerBound As Long = GetMinimumFormalNumber(LegiFileTypeID)
        Dim iUpperBound As Long = GetMaximumFormalNumber(LegiFileTypeID)

        Dim iNext As Long = M2Common.Util.Nz(Me.GetUsedNumbers(iLowerBound, iUpperBound).Compute("MAX(ResolutionNum)",
            "ResolutionNum IS NOT NULL AND ResolutionNum > " & iLowerBound & " AND ResolutionNum < " & iUpperBound & " AND LegiFileTypeID = " & LegiFileTypeID), 0)

        ' A hit is dated at the meeting date. With no hit, the result is dated at Year/meeting
        ' month/day with Number 0, so this function never returns Nothing.
        If iNext > 0 Then
            Return New M2Common.FormalNumber(Main.Data.AgencySettings.OperatingYearMonth, Main.Data.Cache.LegiFileType.FindByLegiFileTypeID(LegiFileTypeID), Nothing,
                iNext, New M2Common.DateTimeZ(MeetingDate))
        Else
            Return New M2Common.FormalNumber(Main.Data.AgencySettings.OperatingYearMonth, Main.Data.Cache.LegiFileType.FindByLegiFileTypeID(LegiFileTypeID), Nothing,
                New M2Common.DateTimeZ(Year, MeetingDate.Month, MeetingDate.Day)) With {.Number = 0}
        End If
    End Function

    Private Function CalcHighestUsedNumValueFromDatabase(LegiFileTypeID As Integer) As Long
        Dim oNum As M2Common.FormalNumber = Me.CalcHighestUsedNumFromDatabase(LegiFileTypeID)
        ' Unreachable Nothing aside, this yields the Value of the database highest, or the Value
        ' of the Number-0 placeholder when no stored number fell in range.
        If oNum IsNot Nothing Then Return oNum.Value Else Return 0
    End Function

    ''' <summary>
    ''' Scans resolution-type items on the current agenda or minutes for numbered resolutions of the
    ''' given type, tracking both extremes. When fIgnoreItemsOnMultipleMeetings is True, resolutions
    ''' that have appeared on more than one meeting are left out.
    ''' </summary>
    Private Function CalcHighestOrLowestUsedNumFromWorkingSet(LegiFileTypeID As Integer, fGetHighest As Boolean,
                                                              fIgnoreItemsOnMultipleMeetings As Boolean) _
        As M2Common.FormalNumber
        Dim iHighest As Long = 0
        Dim iLowest As Long = Long.MaxValue

        If moAgenda IsNot Nothing Then
            For Each oItem As M2Common.DB_1_0.AgendaItemRow In _
                dsMain.AgendaItem.Select("AgendaID=" & moAgenda.AgendaID &
                                         " AND MinutesItemTypeID=" & M2Common.MinutesItemType.Resolution & " AND ResolutionID is not null")
                Dim oRes As M2Common.DB_1_0.ResolutionRow = dsMain.Resolution.FindByResolutionID(oItem.ResolutionID)
                If oRes IsNot Nothing Then
                    If oRes.LegiFileTypeID = LegiFileTypeID Then
                        If Not oRes.IsResolutionNumNull Then
                            ' This calls ResolutionWasOnMultipleMeetings, which reads the
                            ' ResolutionNumbers table, so that table is needed whenever this flag
                            ' is set.
                            If Not fIgnoreItemsOnMultipleMeetings OrElse Not ResolutionWasOnMultipleMeetings(oRes) Then
                                If oRes.ResolutionNum > iHighest Then iHighest = oRes.ResolutionNum
                                If oRes.ResolutionNum < iLowest Then iLowest = oRes.ResolutionNum
                            End If
                        End If
                    End If
                End If
            Next
        ElseIf moMinutes IsNot Nothing Then
            For Each oItem As M2Common.DB_1_0.MinutesItemRow In dsMain.MinutesItem.Select("MinutesID=" & moMinutes.MinutesID & " AND MinutesItemTypeID=" & M2Common.MinutesItemType.Resolution & " AND ResolutionID is not null")
                Dim oRes As M2Common.DB_1_0.ResolutionRow = dsMain.Resolution.FindByResolutionID(oItem.ResolutionID)
                If oRes IsNot Nothing Then
                    If oRes.LegiFileTypeID = LegiFileTypeID Then
                        If Not oRes.IsResolutionNumNull Then
                            If Not fIgnoreItemsOnMultipleMeetings OrElse Not ResolutionWasOnMultipleMeetings(oRes) Then
                                If oRes.ResolutionNum > iHighest Then iHighest = oRes.ResolutionNum
                                If oRes.ResolutionNum < iLowest Then iLowest = oRes.ResolutionNum
                            End If
                        End If
                    End If
                End If
            Next
        End If

        ' Long.MaxValue is the untouched sentinel for the lowest, and 0 is the untouched start for
        ' the highest. Both map to 0, and 0 yields Nothing, meaning no usable number was found.
        Dim iNext As Long = IIf(fGetHighest, iHighest, iLowest)
        If iNext = Long.MaxValue Then iNext = 0

        If iNext = 0 Then
            Return Nothing
        Else
            Return New M2Common.FormalNumber(Main.Data.AgencySettings.OperatingYearMonth, Main.Data.Cache.LegiFileType.FindByLegiFileTypeID(LegiFileTypeID),
                Nothing, iNext,
                New M2Common.DateTimeZ(MeetingDate))
        End If
    End Function

    ''' <summary>
    ''' Decides whether a numbered resolution is tied to more than one meeting. It starts from the
    ''' MeetingCount in its ResolutionNumbers row, then adds one for newly added agenda items and
    ''' one for newly added minutes items that reference it. For example, a MeetingCount of 1 plus a
    ''' newly added minutes item gives 2.
    ''' </summary>
    Public Function ResolutionWasOnMultipleMeetings(oResolution As M2Common.DB_1_0.ResolutionRow) As Boolean
        Dim iLowerBound As Long = GetMinimumFormalNumber(oResolution.LegiFileTypeID)
        Dim iUpperBound As Long = GetMaximumFormalNumber(oResolution.LegiFileTypeID)
        ' An unnumbered resolution is never counted as shared.
        If oResolution.IsResolutionNumNull Then
            Return False
        End If

        Dim oRow As DataRow = _
            M2Common.Util.FindRow(GetUsedNumbers(iLowerBound, iUpperBound),
                                  "ResolutionID=" & oResolution.ResolutionID, Nothing, DataViewRowState.CurrentRows)
        ' A numbered resolution with no ResolutionNumbers row is treated as shared.
        If oRow Is Nothing Then
            Return True
        End If

        Dim iCount As Integer = CInt(oRow("MeetingCount"))
        ' Only rows in the Added state are counted, because rows already saved are assumed to be
        ' reflected in MeetingCount.
        If dsMain.AgendaItem.Select("ResolutionID=" & oResolution.ResolutionID, "", DataViewRowState.Added).Length > 0 Then iCount += 1
        If dsMain.MinutesItem.Select("ResolutionID=" & oResolution.ResolutionID, "", DataViewRowState.Added).Length > 0 Then iCount += 1

        ' Any count of two or more returns True. The exception is a row that still has an original
        ' version whose number was null, meaning the number was set after the row's changes were
        ' last accepted.
        If iCount <= 1 Then Return False Else If _
        oResolution.HasVersion(DataRowVersion.Original) AndAlso TypeOf (oResolution("ResolutionNum", DataRowVersion.Original)) Is DBNull Then Return False Else Return True
    End Function

    ''' <summary>
    ''' Clears the number only while the status ID is below 70 and the resolution is not tied to
    ''' several meetings. The clearing itself is left to the dataset's utility.
    ''' </summary>
    Public Sub ClearResolutionNumberIfPossible(oResolution As M2Common.DB_1_0.ResolutionRow)

        If Not oResolution.IsResolutionNumNull AndAlso oResolution.ResolutionStatusID < 70 _
            AndAlso Not ResolutionWasOnMultipleMeetings(oResolution) Then

            dsMain.Util.ResolutionClearNumber(oResolution)
        End If
    End Sub

    ''' <summary>
    ''' The highest in the working set includes resolutions shared with other meetings.
    ''' </summary>
    Private Function CalcHighestUsedNumFromWorkingSet(LegiFileTypeID As Integer) As M2Common.FormalNumber
        Return Me.CalcHighestOrLowestUsedNumFromWorkingSet(LegiFileTypeID, True, False)
    End Function

    Private Function CalcHighestUsedNumValueFromWorkingSet(LegiFileTypeID As Integer) As Long
        Dim oNum As M2Common.FormalNumber = Me.CalcHighestUsedNumFromWorkingSet(LegiFileTypeID)
        If oNum IsNot Nothing Then Return oNum.Value Else Return 0
    End Function

    ''' <summary>
    ''' The lowest in the working set excludes shared resolutions, so replacing numbers never starts
    ''' from one that another meeting already uses.
    ''' </summary>
    Private Function CalcLowestUsedNumFromWorkingSet(LegiFileTypeID As Integer) As M2Common.FormalNumber
        Return Me.CalcHighestOrLowestUsedNumFromWorkingSet(LegiFileTypeID, False, True)
    End Function

    Private Function CalcLowestUsedNumValueFromWorkingSet(LegiFileTypeID As Integer) As Long
        Dim oNum As M2Common.FormalNumber = Me.CalcLowestUsedNumFromWorkingSet(LegiFileTypeID)
        If oNum IsNot Nothing Then Return oNum.Value Else Return 0
    End Function

    ''' <summary>
    ''' With no current number, the cached entry for the type is returned as the same object, not a
    ''' copy. Otherwise oCurrentHighestNumber must not be Nothing, because its Number is read.
    ''' </summary>
    Private Function GetNextNumber(iLegiFileTypeID As Long, oCurrentHighestNumber As M2Common.FormalNumber) As M2Common.FormalNumber
        If oCurrentHighestNumber Is Nothing AndAlso moNextNumbers.ContainsKey(iLegiFileTypeID) Then
            Return moNextNumbers(iLegiFileTypeID)
        Else
            Dim oNum As New M2Common.FormalNumber(Main.Data.AgencySettings.OperatingYearMonth, Main.Data.Cache.LegiFileType.FindByLegiFileTypeID(CType(iLegiFileTypeID, Integer)), Nothing, New M2Common.DateTimeZ(Year, MeetingDate.Month, MeetingDate.Day))
            ' The candidate is dated at Year/meeting month/day and continues from the previous
            ' Number. The policy checks below can set it back to 1.
            oNum.Number = oCurrentHighestNumber.Number + 1

            ' Disallow numbers lower than anything from before, e.g. this month, this year's, or this operating year's.
            ' This case statement ensures that numbers won't reset when we don't expect them to.
            Select Case Main.Data.Cache.Util.GetLegiFileTypeFormalNumResetPolicy(iLegiFileTypeID)
                ' For example, with a previous number of 15 dated 2024-06-12 and a meeting on
                ' 2024-07-02: Daily and Monthly restart at 1, while Yearly gives 16 because the
                ' year is unchanged.
                Case M2Common.FormalNumberResetPolicyX.Daily
                    'Changed 4/29/2008 From Month to Day
                    If oNum.CalendarDate.Date > oCurrentHighestNumber.CalendarDate.Date Then
                        oNum.Number = 1
                    End If
                Case M2Common.FormalNumberResetPolicyX.Monthly
                    If oNum.CalendarDate.Year > oCurrentHighestNumber.CalendarDate.Year OrElse _
                        oNum.CalendarDate.Month > oCurrentHighestNumber.CalendarDate.Month Then
                        oNum.Number = 1
                    End If
                Case M2Common.FormalNumberResetPolicyX.Yearly
                    If oNum.CalendarDate.Year > oCurrentHighestNumber.CalendarDate.Year Then oNum.Number = 1
                Case M2Common.FormalNumberResetPolicyX.OperatingYear
                    If oNum.OperatingYear.Year > oCurrentHighestNumber.OperatingYear.Year Then oNum.Number = 1
            End Select

            Return oNum
        End If
    End Function

    ''' <summary>
    ''' Computes the number to use next for a type by joining the database and working-set highests.
    ''' It then lets GetNextNumber apply the increment and the reset rules.
    ''' </summary>
    Public Function GetNextAvailableNumber(LegiFileTypeID As Integer) As M2Common.FormalNumber
        Dim iHighestUsedNum As Long = Me.CalcHighestUsedNumValueFromDatabase(LegiFileTypeID)
        Dim iHighestNumInWorkingSet As Long = Me.CalcHighestUsedNumValueFromWorkingSet(LegiFileTypeID)

        ' Get highest number in use, as far as we know.
        Dim iCurrentMaxNum As Long = Math.Max(iHighestUsedNum, iHighestNumInWorkingSet)

        Dim oMaxNum As New M2Common.FormalNumber(Main.Data.AgencySettings.OperatingYearMonth, Main.Data.Cache.LegiFileType.FindByLegiFileTypeID(CType(LegiFileTypeID, Integer)), Nothing, iCurrentMaxNum, New M2Common.DateTimeZ(MeetingDate))

        ' Now get the next actual number from this, e.g. if highest Num is numbering from month/day/year, then max will be 20080101000000001, but we need
        ' to increment numbers if the numbers are working/resetting yearly/monthly/daily.
        iCurrentMaxNum = Math.Max(Me.GetNextNumber(LegiFileTypeID, oMaxNum).Value, oMaxNum.Value)

        ' Need to create a new formal number because "Year" attribute may have been changed.
        Return New M2Common.FormalNumber(Main.Data.AgencySettings.OperatingYearMonth, Main.Data.Cache.LegiFileType.FindByLegiFileTypeID(CType(LegiFileTypeID, Integer)), Nothing, iCurrentMaxNum, New M2Common.DateTimeZ(Year, MeetingDate.Month, MeetingDate.Day))
    End Function

    ''' <summary>
    ''' Chooses the starting number shown for a type. With no numbered items of the type on the
    ''' current agenda or minutes, it continues from the database highest. When replacing, it reuses
    ''' the lowest unshared number in the working set. Otherwise it continues from the working-set
    ''' highest.
    ''' </summary>
    Public Function GetSuggestedStartingNumber(LegiFileTypeID As Integer, fReplaceExistingNumbers As Boolean) As M2Common.FormalNumber

        Dim oHighestUsedNum As M2Common.FormalNumber = CalcHighestUsedNumFromDatabase(LegiFileTypeID)
        Dim oHighestNumInWorkingSet As M2Common.FormalNumber = CalcHighestUsedNumFromWorkingSet(LegiFileTypeID)
        Dim oLowestUsedNum As M2Common.FormalNumber = CalcLowestUsedNumFromWorkingSet(LegiFileTypeID)

        If oHighestNumInWorkingSet Is Nothing AndAlso oLowestUsedNum Is Nothing Then
            Return GetNextNumber(LegiFileTypeID, oHighestUsedNum)
        ElseIf fReplaceExistingNumbers Then
            If oLowestUsedNum IsNot Nothing Then
                Return oLowestUsedNum
            Else
                ' This branch is reached when only shared resolutions carry numbers of this type,
                ' so the suggestion is 0.
                Return New M2Common.FormalNumber(Main.Data.AgencySettings.OperatingYearMonth, Main.Data.Cache.LegiFileType.FindByLegiFileTypeID(CType(LegiFileTypeID, Integer)), Nothing, 0, New M2Common.DateTimeZ(MeetingDate))
            End If
        Else
            If oHighestNumInWorkingSet IsNot Nothing Then
                Return GetNextNumber(LegiFileTypeID, oHighestNumInWorkingSet)
            Else
                Return oHighestUsedNum
            End If
        End If

    End Function

    ''' <summary>
    ''' Numbers a resolution item automatically once its vote result calls for numbering. Each early
    ''' return rejects a case that must not be numbered: a non-resolution item, a missing resolution
    ''' or vote result, a result that does not assign numbers, or a resolution that already has a
    ''' number.
    ''' </summary>
    Public Sub AssignNumberIfNeeded(oItem As M2Common.DB_1_0.MinutesItemRow, isVoteAction As Boolean)
        If oItem Is Nothing Then Return
        If oItem.MinutesItemTypeID <> M2Common.MinutesItemType.Resolution Then Return
        If oItem.IsResolutionIDNull Then Return
        If oItem.IsVoteResultIDNull Then Return
        Dim oResult As M2Common.DB_1_0.VoteResultRow = Main.Data.Cache.VoteResult.FindByVoteResultID(oItem.VoteResultID)
        If oResult Is Nothing Then Return
        If Not oResult.AssignNumber Then Return
        Dim oRes As M2Common.DB_1_0.ResolutionRow = dsMain.Resolution.FindByResolutionID(oItem.ResolutionID)
        If oRes Is Nothing Then Return
        If Not oRes.IsResolutionNumNull Then Return
        ' Pass in the current item.  We know that this item is or soon will be voted on, so it's not invalid.
        If CanNumberResolutionWithDSChecks(oRes, True, isVoteAction, oItem) Then
            Dim oSuggestedNumber As M2Common.FormalNumber = GetNextAvailableNumber(oRes.LegiFileTypeID)
            AssignNumber(oRes, oSuggestedNumber, False, True)
        End If

    End Sub


    ''' <summary>
    ''' Rebuilds the incoming number with the resolution's department and the meeting date, keeping
    ''' only its Value. It then writes the value, date and formatted text to the resolution.
    ''' </summary>
    Public Sub AssignNumber(oRes As M2Common.DB_1_0.ResolutionRow, oNumber As M2Common.FormalNumber, fAllowReplace As Boolean, fIsAutomatic As Boolean)

        oNumber = New M2Common.FormalNumber(Main.Data.AgencySettings.OperatingYearMonth, Main.Data.Cache.LegiFileType.FindByLegiFileTypeID(oRes.LegiFileTypeID), Main.Data.Cache.Department.FindByDepartmentID(oRes.DepartmentID), oNumber.Value, New M2Common.DateTimeZ(MeetingDate))

        ' Types missing from the cache are silently skipped, so SetStartingNumber or ResetHelper
        ' must have added the type first.
        If moNextNumbers.ContainsKey(oRes.LegiFileTypeID) Then
            ' An existing number is overwritten only when fAllowReplace is True.
            If fAllowReplace OrElse oRes.IsResolutionNumNull Then
                ' Handlers receive the rebuilt number before any column changes.
                RaiseEvent BeforeNumberAssigned(oRes, oNumber)
                oRes.ResolutionNum = oNumber.Value
                oRes.ResolutionNumDate = MeetingDate
                oRes.ResolutionNumFormatted = oNumber.ToString
                'LegiFileTypeFormalNumResetPolicyID column changed from LegiFileType to std LegiFile 6/22/2009
                Dim oLRT As M2Common.DB_1_0.LegiFileTypeRow = Main.Data.Cache.LegiFileType.FindByLegiFileTypeID(oRes.LegiFileTypeID)

                'Modified 4/18/2008
                oNumber = GetNextAvailableNumber(oRes.LegiFileTypeID)

                ' The cached entry becomes the recomputed next available number with its Number
                ' raised by one.
                oNumber.Number += 1
                If moNextNumbers.ContainsKey(oRes.LegiFileTypeID) Then moNextNumbers(oRes.LegiFileTypeID) = oNumber

                RaiseEvent AfterNumberAssigned(oRes)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Always allows replacement, which is why the bulk pass can renumber resolutions that already
    ''' have numbers.
    ''' </summary>
    Public Sub AssignNextNumber(oRes As M2Common.DB_1_0.ResolutionRow, fAllowReplace As Boolean)
        Dim oNextAvailableNum As M2Common.FormalNumber = GetNextAvailableNumber(oRes.LegiFileTypeID)
        AssignNumber(oRes, oNextAvailableNum, fAllowReplace, True)
    End Sub

    ''' <summary>
    ''' The agenda overload passes no item, so the number check falls back to the cached utility.
    ''' </summary>
    Public Sub PromptForNumber(oAgendaItem As M2Common.DB_1_0.AgendaItemRow)
        If oAgendaItem IsNot Nothing AndAlso Not oAgendaItem.IsResolutionIDNull Then
            Me.PromptForNumber(Me.dsMain.Resolution.FindByResolutionID(oAgendaItem.ResolutionID))
        End If
    End Sub

    ''' <summary>
    ''' The minutes item is forwarded so the later check runs against that item's own dataset.
    ''' </summary>
    Public Sub PromptForNumber(oMinutesItem As M2Common.DB_1_0.MinutesItemRow)
        If oMinutesItem IsNot Nothing AndAlso Not oMinutesItem.IsResolutionIDNull Then
            Me.PromptForNumber(Me.dsMain.Resolution.FindByResolutionID(oMinutesItem.ResolutionID), oMinutesItem)
        End If
    End Sub

    ''' <summary>
    ''' Asks the user for a number, pre-filled with the next available Number for an unnumbered
    ''' resolution or with its current one. The prompt text names the period the number belongs to.
    ''' </summary>
    Public Sub PromptForNumber(oResolution As M2Common.DB_1_0.ResolutionRow, Optional minutesItem As M2Common.DB_1_0.MinutesItemRow = Nothing)

        If oResolution IsNot Nothing Then
            ' This first check uses the cached utility even when a minutes item is given. The
            ' dataset-specific check runs after input is accepted.
            If Not Main.Data.Cache.Util.CanNumberResolution(oResolution, False, False, minutesItem) Then Return
            Dim oSuggestedNumber As M2Common.FormalNumber
            If oResolution.IsResolutionNumNull Then
                oSuggestedNumber = GetNextAvailableNumber(oResolution.LegiFileTypeID)
            Else
                oSuggestedNumber = New M2Common.FormalNumber(Main.Data.AgencySettings.OperatingYearMonth, oResolution, Nothing)
            End If

            Dim strPrompt As String = "Enter the new " & Main.Data.Cache.Util.GetLegiFileTypeName(oResolution.LegiFileTypeID, "Legislative File") & " #"
            Select Case Main.Data.Cache.Util.GetLegiFileTypeFormalNumResetPolicy(oResolution.LegiFileTypeID)
                Case M2Common.FormalNumberResetPolicyX.Yearly
                    strPrompt &= " for the year " & oSuggestedNumber.CalendarDate.Year & "."
                Case M2Common.FormalNumberResetPolicyX.Monthly
                    strPrompt &= " for the month of " & oSuggestedNumber.CalendarDate.ToString("MM/yyyy") & "."
                Case M2Common.FormalNumberResetPolicyX.Daily
                    strPrompt &= " for this meeting."
                Case M2Common.FormalNumberResetPolicyX.OperatingYear
                    ' With an operating year starting 2024-07-01, the text reads "for the 2024-25
                    ' operating year."
                    strPrompt &= " for the " & Me.OperatingYear.ToString("yyyy") & "-" & Me.OperatingYear.AddYears(1).ToString("yy") & " operating year."
                Case M2Common.FormalNumberResetPolicyX.None
                    strPrompt &= "."
            End Select

            Dim strNewNum As String = InputBox(strPrompt, "Enter New " & Main.Data.Cache.Util.GetLegiFileTypeName(oResolution.LegiFileTypeID, "Legislative File") & " #", CStr(oSuggestedNumber.Number))

            Dim iNewNum As Long
            ' InputBox returns an empty string on Cancel, so an empty answer leaves the resolution
            ' unchanged. Input that is not a whole number is also ignored without a message.
            If strNewNum Is Nothing OrElse strNewNum.Length = 0 Then
                Exit Sub
            ElseIf Long.TryParse(strNewNum, iNewNum) Then
                oSuggestedNumber.Number = iNewNum
                ' Assigns only when the new Value differs from the current number or there was
                ' none. Replacement is allowed because the user chose the value.
                If oResolution.IsResolutionNumNull OrElse oSuggestedNumber.Value <> oResolution.ResolutionNum Then
                    If Me.CanNumberResolutionWithDSChecks(oResolution, False, False, minutesItem) Then
                        Me.AssignNumber(oResolution, oSuggestedNumber, True, False)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the utility of the minutes item's own dataset when an item is given, and otherwise the
    ''' cached utility.
    ''' </summary>
    Private Function CanNumberResolutionWithDSChecks(resRow As M2Common.DB_1_0.ResolutionRow, isAutomatic As Boolean, isFromVoteAction As Boolean, Optional minutesItem As M2Common.DB_1_0.MinutesItemRow = Nothing) As Boolean
        Dim checkUtil As M2Common.DBUtil
        If minutesItem Is Nothing Then checkUtil = Main.Data.Cache.Util Else checkUtil = minutesItem.DS().Util
        Return checkUtil.CanNumberResolution(resRow, isAutomatic, isFromVoteAction, minutesItem)
    End Function

    ''' <summary>
    ''' Sets the next Number for a type, editing the cached entry in place when present. A newly
    ''' added entry, dated at Year/meeting month/day, also makes AssignNumber willing to number that
    ''' type.
    ''' </summary>
    Public Sub SetStartingNumber(iLegiFileTypeID As Integer, iNextNum As Integer)
        If moNextNumbers.ContainsKey(iLegiFileTypeID) Then
            moNextNumbers(iLegiFileTypeID).Number = iNextNum
        Else
            'Changed 4/18/2008
            Dim oNextAvailableNum As M2Common.FormalNumber = New M2Common.FormalNumber(Main.Data.AgencySettings.OperatingYearMonth, Main.Data.Cache.LegiFileType.FindByLegiFileTypeID(CShort(iLegiFileTypeID)), Nothing, New M2Common.DateTimeZ(Year, MeetingDate.Month, MeetingDate.Day))
            oNextAvailableNum.Number = iNextNum
            moNextNumbers.Add(iLegiFileTypeID, oNextAvailableNum)
        End If
    End Sub

    ''' <summary>
    ''' Runs the bulk numbering pass. It rebuilds the cache while keeping the year, lets the options
    ''' dialog choose the types, and then walks the items depth-first.
    ''' </summary>
    Public Sub AssignToAll()
        If Me.LegiFileTypes.Count = 0 Then
            MsgBox("There are no Legislative Files that need numbering.", MsgBoxStyle.Information, "Nothing To Number")
        Else

            mfWarnIfUnableToAssign = True

            ' Rebuilding here picks up resolutions added since construction before the dialog
            ' reads LegiFileTypes.
            Me.ResetHelper(False)
            Dim frmOptions As New frmNumberResolutions(Me)
            If frmOptions.ShowDialog() <> DialogResult.Cancel Then
                ' After the user selects the types, then do an iteration.

                If moAgenda IsNot Nothing Then
                    ' Top-level items are taken in ItemNum order, and each recursive call handles
                    ' children in ItemNum order too. This keeps the numbers in document order.
                    For Each oItem As M2Common.DB_1_0.AgendaItemRow In dsMain.AgendaItem.Select("ParentItemID IS NULL", "ItemNum")
                        Call AssignToAll(frmOptions, oItem)
                    Next
                ElseIf moMinutes IsNot Nothing Then
                    For Each oItem As M2Common.DB_1_0.MinutesItemRow In dsMain.MinutesItem.Select("ParentItemID IS NULL", "ItemNum")
                        Call AssignToAll(frmOptions, oItem)
                    Next
                End If

                ' Raised only when the dialog was not cancelled.
                RaiseEvent AfterAssignToAll()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Numbers the agenda item's resolution when the dialog selected it and the check passes, then
    ''' recurses into its children. No minutes item exists here, so the check uses the cached
    ''' utility.
    ''' </summary>
    Private Sub AssignToAll(frmOptions As frmNumberResolutions, oItem As M2Common.DB_1_0.AgendaItemRow)
        If oItem.MinutesItemTypeID = M2Common.MinutesItemType.Resolution AndAlso Not oItem.IsResolutionIDNull Then
            Dim oResolution As M2Common.DB_1_0.ResolutionRow = dsMain.Resolution.FindByResolutionID(oItem.ResolutionID)
            If frmOptions.ShouldNumber(oResolution) Then
                If CanNumberResolutionWithDSChecks(oResolution, True, False, Nothing) Then
                    Call AssignNextNumber(oResolution, True)
                End If
            End If
        End If

        For Each oChild As M2Common.DB_1_0.AgendaItemRow In dsMain.AgendaItem.Select("ParentItemID=" & oItem.AgendaItemID, "ItemNum")
            Call AssignToAll(frmOptions, oChild)
        Next
    End Sub
    ''' <summary>
    ''' This mirrors the agenda overload, but passes the minutes item so the check uses that item's
    ''' dataset.
    ''' </summary>
    Private Sub AssignToAll(frmOptions As frmNumberResolutions, oItem As M2Common.DB_1_0.MinutesItemRow)
        If oItem.MinutesItemTypeID = M2Common.MinutesItemType.Resolution AndAlso Not oItem.IsResolutionIDNull Then
            Dim oResolution As M2Common.DB_1_0.ResolutionRow = dsMain.Resolution.FindByResolutionID(oItem.ResolutionID)
            If frmOptions.ShouldNumber(oResolution) Then
                If CanNumberResolutionWithDSChecks(oResolution, True, False, oItem) Then
                    Call AssignNextNumber(oResolution, True)
                End If
            End If
        End If

        For Each oChild As M2Common.DB_1_0.MinutesItemRow In dsMain.MinutesItem.Select("ParentItemID=" & oItem.MinutesItemID, "ItemNum")
            Call AssignToAll(frmOptions, oChild)
        Next
    End Sub

End Class
