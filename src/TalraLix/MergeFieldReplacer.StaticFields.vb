Imports Aspose.Words
Imports System.Text.RegularExpressions
Imports M2Common
Imports M2Common.Util
Imports M2Common.DB_1_0

#Region "MergeFieldReplacer"
Partial Friend Class MergeFieldReplacer
    Implements Aspose.Words.IReplacingCallback

    '/// <summary> Add This In To Stop Replacing and show stop tracing Clearing or actions. </summary>

    '/// <summary> Replacers For Standard Merge Field Merges. In our case this is all the Static Fields. (Fields That Are Readily Available in the Database.) </summary>
    '/// <summary> Common Variables For All Replacement Functions. </summary>
    '/// <summary> Common Variables For All Replacement Functions. </summary>
    '/// <summary> Common Variables For All Replacement Functions. </summary>

    ''' <summary>
    ''' Replaces one matched token with an attendee or user value. The last character of the
    ''' match is a delimiter kept after the value, and the rest names the field.
    ''' </summary>
    Public Function FormatValueReplaceAttendeeField(ByVal oMatch As Match) As String
        ' Both rows come from class fields that must be set before this runs. The named cases
        ' read them outside the Try, so a Nothing row throws there.
        Dim oUser As UserAccountRow = moFormatValueReplaceFieldUser
        Dim oAttendee As AttendanceRow = moFormatValueReplaceFieldAttendee

        If (Empty(oMatch.Value)) Then Return String.Empty
        ' Example: "First," gives field "First" and delimiter ","; a one-character match gives
        ' an empty field.
        Dim sField As String = oMatch.Value.Substring(0, oMatch.Value.Length - 1)
        Dim sDelimiter As String = oMatch.Value.Substring(oMatch.Value.Length - 1)

        Select Case (TrimPunctuation(sField))
            Case "Full"
                Return oAttendee.FullName & sDelimiter
            Case "First"
                Return oUser.FirstName & sDelimiter
            Case "Middle"
                If Not (oUser.IsMiddleNameNull) Then
                    Return oUser.MiddleName & sDelimiter
                Else
                    Return sDelimiter
                End If
            Case "Last"
                Return oUser.LastName & sDelimiter
            Case "Sal"
                Return If(oUser.IsSalutationNull, "", oUser.Salutation) & sDelimiter
            Case "Signature"
                ' Emits a "{Signature(id)}" token instead of text and drops the delimiter,
                ' e.g. UserID 42 gives "{Signature(42)}".
                Return "{Signature(" & oUser.UserID & ")}"
            Case Else
                Try
                    ' A name that is not a column returns the match unchanged, delimiter
                    ' included, so unknown words pass through.
                    If Not oAttendee.Table.Columns.Contains(sField) Then Return oMatch.Value
                    If Not oAttendee.IsNull(sField) Then
                        Return oAttendee(TrimPunctuation(sField)) & sDelimiter
                    Else
                        'remove field if a value is not available
                        Return sDelimiter
                    End If
                Catch
                    ' Any failure in the column lookup also leaves the match as it was.
                    Return oMatch.Value
                End Try
        End Select
    End Function

    '// Manage real date formatting here
    Public Function FormatValueMeetNum(ByVal oMeeting As MeetingRow, ByVal oModifiers As List(Of String)) As String
        Dim sValue As String = ""
        Dim nNumForYear As Integer = 0
        ' OperatingYear and NumOnly are matched ignoring case, while FormatValue's own
        ' modifier checks are case-sensitive.
        If (oModifiers.Exists(Function(x) x.ToLower = "OperatingYear".ToLower)) Then
            nNumForYear = moGenerator.DataCacheUtil.GetMeetingNumForYear(oMeeting, True)
        Else
            nNumForYear = moGenerator.DataCacheUtil.GetMeetingNumForYear(oMeeting)
        End If

        If (oModifiers.Exists(Function(x) x.ToLower = "NumOnly".ToLower)) Then
            sValue = nNumForYear.ToString()
        Else
            sValue = FormatNumPresentTense(nNumForYear)
        End If

        ' All modifiers, clear ones included, are passed on to FormatValue.
        Return FormatValue(sValue, oModifiers)
    End Function

    ''' <summary>
    ''' Returns a new list and leaves the input unchanged, keeping order and duplicates. An
    ''' absent or empty input gives an empty list, never Nothing.
    ''' </summary>
    Private Function RemoveStandardModifiers(ByVal oModifiers As List(Of String), ByVal ParamArray sExceptions() As String) As List(Of String)
        Dim oOutputModifiers As New List(Of String)
        If (oModifiers Is Nothing OrElse oModifiers.Count = 0) Then Return oOutputModifiers

        ' A ParamArray called with no arguments already gives an empty array; this line covers
        ' an explicit Nothing.
        If (sExceptions Is Nothing) Then sExceptions = New String() {}

        For Each sModifier In oModifiers
            'if modifier it not a common modifier or it is one of the exceptions, then add it to the output
            If (Not MergeFieldConstants.CAllFormatModifiers.Contains(sModifier) OrElse sExceptions.Contains(sModifier)) Then oOutputModifiers.Add(sModifier)
        Next

        Return oOutputModifiers
    End Function

    Public Function FormatValue(ByVal sText As String, ByVal oModifiers As List(Of String)) As String
        ' Aspose.Words treats a vertical tab as a line break inside a paragraph, so multi-line
        ' values such as the address blocks stay in the paragraph that held the field. sText
        ' must not be Nothing here.
        sText = sText.Replace(vbCrLf, vbVerticalTab)

        Dim oClearPrevLineModifier = oModifiers.Contains("ClearPrevLine")
        ' ClearPrevLine implies ClearLine. So a field with only ClearPrevLine that comes out
        ' empty returns the combined line-and-previous-line marker, never the
        ' previous-line-only one.
        Dim oClearLineModifier = oClearPrevLineModifier OrElse oModifiers.Contains("ClearLine")
        Dim oClearTableRowModifier = oModifiers.Contains("ClearTableRow")
        Dim bCSV = oModifiers.Contains("CSV")
        Dim bList = oModifiers.Contains("List")
        Dim bNoStyle = oModifiers.Contains("NoStyle")

        Dim sFormat As String() = Nothing
        For Each sModifier In oModifiers
            ' Only the last Translate modifier counts, and its prefix is matched ignoring
            ' case. Translation runs before the Replace step.
            If (sModifier.ToLower.StartsWith("Translate".ToLower())) Then sFormat = ParseParamArray(sModifier, "Translate")
        Next
        If (Not Empty(sText) AndAlso sFormat IsNot Nothing) Then sText = Translate(sText, sFormat)

        Dim sReplaceFormat As String() = Nothing
        For Each sModifier In oModifiers
            ' The Replace prefix is matched case-sensitively, and only the last such modifier
            ' is used.
            If (sModifier.StartsWith("Replace")) Then sReplaceFormat = ParseParamArray(sModifier, "Replace")
        Next
        If (Not Empty(sText) AndAlso sReplaceFormat IsNot Nothing) Then sText = ReplaceText(sText, sReplaceFormat)

        ' Emptiness is judged after Translate and Replace, so a Replace pair that maps a value
        ' to nothing still triggers the clear markers. With no clear modifier the empty text
        ' is returned as it is.
        If Empty(sText) Then
            ' ClearLine is tested before ClearTableRow, so a field carrying both clears its
            ' line, not the table row.
            If (oClearLineModifier And oClearPrevLineModifier) Then
                Return CReplacingClearLineAndPrevLine
            ElseIf (oClearLineModifier) Then
                Return CReplacingClearLine
            ElseIf (oClearTableRowModifier) Then
                Return CReplacingClearTableRow
            ElseIf (oClearPrevLineModifier) Then
                Return CReplacingClearPrevLine
            Else
                Return sText
            End If
        End If

        If (bCSV) Then
            ' CRLF pairs were already turned into vertical tabs at the top, so only a lone CR
            ' becomes ", " while lone LFs and tabs are dropped. For example "A" & vbCr & "B" &
            ' vbLf & "C" gives "A, BC".
            sText = sText.Replace(vbCr, ", ").Replace(vbLf, String.Empty).Replace(vbTab, String.Empty)
        End If
        If (bList) Then
            ' This runs after the CSV step, so CSV and List together turn each lone CR into a
            ' line break. "Red, Green" becomes "Red", a line break, then "Green".
            sText = sText.Replace(", ", vbVerticalTab)
        End If

        Return sText
    End Function

    ''' <summary>
    ''' Replacements holds find/replace pairs, and an odd count makes the last pair read past
    ''' the end. Pairs apply in order and ignore case, so later pairs see earlier output:
    ''' {"Mr","Mister","Mister","Sir"} turns "mr" into "Sir".
    ''' </summary>
    Public Function ReplaceText(ByVal Value As String, ByVal Replacements As String()) As String
        For i As Integer = 0 To Replacements.Length - 1 Step 2
            Value = Replace$(Value, Replacements(i), Replacements(i + 1), , , vbTextCompare)
        Next
        Return Value
    End Function
    ''' <summary>
    ''' Formats each item and joins them with ", ", or with line breaks when List is set. An
    ''' empty array gives an empty string.
    ''' </summary>
    Public Function FormatValue(ByVal sText As String(), ByVal oModifiers As List(Of String)) As String
        Dim bList As Boolean = oModifiers.Contains("List")
        Dim sFormattedText As String = String.Empty
        For Each sTextItem In sText
            If (bList) Then
                ' This removes "List" from the caller's own list. The per-item calls then skip
                ' the ", " to line-break split, and the caller no longer sees "List"
                ' afterwards.
                oModifiers.Remove("List")
                sFormattedText &= FormatValue(sTextItem, oModifiers) & vbVerticalTab
            Else
                sFormattedText &= FormatValue(sTextItem, oModifiers) & ", "
            End If
        Next

        ' Strips separators left at the ends, e.g. {"A","B"} gives "A, B, " and then "A, B".
        ' Commas, spaces or line breaks at the outer edges of the first or last item are stripped too.
        Return sFormattedText.Trim(New Char() {","c, " "c, vbVerticalTab.Chars(0)})
    End Function

    '/// <summary> Takes the current formatting list and returns a NameCondenseOption Enumaration based off of the results. </summary>
    '/// <param name="oFormat">The Current formatting to be examined</param>
    Private Function GetNameCondenseOption(ByVal oFormat As List(Of String)) As NameCondenseOption
        ' The first option found in this order wins, so AlwaysCondense beats every other; if
        ' none is found the result is None.
        If (oFormat.Contains("AlwaysCondense")) Then
            Return NameCondenseOption.AlwaysCondense
        ElseIf (oFormat.Contains("NeverCondense")) Then
            Return NameCondenseOption.NeverCondense
        ElseIf (oFormat.Contains("TitleLastName")) Then
            Return NameCondenseOption.TitleLastName
        ElseIf (oFormat.Contains("FullNameTitle")) Then
            Return NameCondenseOption.FullNameTitle
        ElseIf (oFormat.Contains("CondenseUnanimous")) Then
            Return NameCondenseOption.CondenseUnanimous
        Else
            Return NameCondenseOption.None
        End If
    End Function

    '/// <summary> Tries to fill the current field with a value from the static merge field list. Returns the value to be inserted into the document </summary>
    '/// <param name="sField">The Field Name to fill</param>
    '/// <param name="oModifiers">The Modifiers Applied to the Field</param>
    Private Function FillStaticMergeField(ByVal sField As String, ByVal oModifiers As List(Of String)) As String
        ' The tables are built once, on the first call, from the generator state at that
        ' moment, and later calls reuse them; DocGenerated therefore holds the time of that
        ' first call. Dictionary.Add throws on a repeated key, so each key may be added only
        ' once per table.
        If (moStaticMergeFields Is Nothing) Then
            moStaticMergeFields = New Dictionary(Of String, String)
            moStaticDateMergeFields = New Dictionary(Of String, Date)
            With moGenerator.DataCacheUtil
                '/// <summary> The Board Name </summary>
                moStaticMergeFields.Add("BoardName".ToLower(), .BoardName(moGenerator.MeetingGroupID))
                '/// <summary> The Board Phone. </summary>
                moStaticMergeFields.Add("BoardPhone".ToLower(), .BoardPhone(moGenerator.MeetingGroupID))
                '/// <summary> The Board address. </summary>
                moStaticMergeFields.Add("BoardAddress1".ToLower(), .BoardAddress1(moGenerator.MeetingGroupID))
                moStaticMergeFields.Add("BoardAddress2".ToLower(), .BoardAddress2(moGenerator.MeetingGroupID))
                moStaticMergeFields.Add("BoardCity".ToLower(), .BoardAddressCity(moGenerator.MeetingGroupID))
                moStaticMergeFields.Add("BoardState".ToLower(), .BoardAddressState(moGenerator.MeetingGroupID))
                moStaticMergeFields.Add("BoardPostal".ToLower(), .BoardAddressPostal(moGenerator.MeetingGroupID))
                ' Address2 and its ", " separator are included only when Address2 is non-blank
                ' after Trim. Example: "1 Main St", "Suite 2", "Springfield", "IL", "62701"
                ' gives "1 Main St, Suite 2, Springfield, IL 62701".
                moStaticMergeFields.Add("BoardAddressSentence".ToLower(), .BoardAddress1(moGenerator.MeetingGroupID) & IIf(.BoardAddress2(moGenerator.MeetingGroupID).Trim.Length > 0, ", " & .BoardAddress2(moGenerator.MeetingGroupID), String.Empty) & ", " & .BoardAddressCity(moGenerator.MeetingGroupID) & ", " & .BoardAddressState(moGenerator.MeetingGroupID) & " " & .BoardAddressPostal(moGenerator.MeetingGroupID))
                ' FormatValue turns these CRLFs into in-paragraph line breaks. Line one keeps
                ' a trailing comma when Address2 is present, and two spaces sit before the
                ' postal code, e.g. "1 Main St," then "Suite 2" then "Springfield, IL  62701".
                moStaticMergeFields.Add("BoardAddressBlock".ToLower(), .BoardAddress1(moGenerator.MeetingGroupID) & IIf(.BoardAddress2(moGenerator.MeetingGroupID).Trim.Length > 0, ", " & vbCrLf & .BoardAddress2(moGenerator.MeetingGroupID), String.Empty) & vbCrLf & .BoardAddressCity(moGenerator.MeetingGroupID) & ", " & .BoardAddressState(moGenerator.MeetingGroupID) & "  " & .BoardAddressPostal(moGenerator.MeetingGroupID))
            End With
            With moGenerator.AgencySettings
                '/// <summary> The WebSite </summary>
                moStaticMergeFields.Add("BoardWebsite".ToLower(), .AgencyWebsite)
                '/// <summary> The Agency Name </summary>
                moStaticMergeFields.Add("AgencyName".ToLower(), .AgencyName)
                '/// <summary> The Agency Phone. </summary>
                moStaticMergeFields.Add("AgencyPhone".ToLower(), .AgencyPhone)
                moStaticMergeFields.Add("AgencyWebsite".ToLower(), .AgencyWebsite)
                '/// <summary> The Agency address. </summary>
                moStaticMergeFields.Add("AgencyAddress1".ToLower(), .AgencyAddress1)
                moStaticMergeFields.Add("AgencyAddress2".ToLower(), .AgencyAddress2)
                moStaticMergeFields.Add("AgencyCity".ToLower(), .AgencyAddressCity)
                moStaticMergeFields.Add("AgencyState".ToLower(), .AgencyAddressState)
                moStaticMergeFields.Add("AgencyPostal".ToLower(), .AgencyAddressPostal)
                moStaticMergeFields.Add("AgencyAddressSentence".ToLower(), .AgencyAddress1 & IIf(.AgencyAddress2.Trim.Length > 0, ", " & .AgencyAddress2, String.Empty) & ", " & .AgencyAddressCity & ", " & .AgencyAddressState & " " & .AgencyAddressPostal)
                moStaticMergeFields.Add("AgencyAddressBlock".ToLower(), .AgencyAddress1 & IIf(.AgencyAddress2.Trim.Length > 0, ", " & vbCrLf & .AgencyAddress2, String.Empty) & vbCrLf & .AgencyAddressCity & ", " & .AgencyAddressState & "  " & .AgencyAddressPostal)
            End With
            Dim oOrganizer As UserAccountRow = moGenerator.DataCacheUtil.GetMeetingGroupOrganizer(moGenerator.MeetingGroupID)
            With oOrganizer
                ' A With block on a Nothing reference is allowed in Visual Basic, and the
                ' organizer's members are only read in the Else branch. A missing organizer
                ' blanks all four clerk fields.
                If (oOrganizer Is Nothing) Then
                    '/// <summary> The Clerk Name. </summary>
                    moStaticMergeFields.Add("ClerkName".ToLower(), String.Empty)
                    '/// <summary> The Clerk Title. </summary>
                    moStaticMergeFields.Add("ClerkTitle".ToLower(), String.Empty)
                    '/// <summary> The Clerk's Phone. </summary>
                    moStaticMergeFields.Add("ClerkPhone".ToLower(), String.Empty)
                    '/// <summary> The Clerk's Email. </summary>
                    moStaticMergeFields.Add("ClerkEmail".ToLower(), String.Empty)
                Else
                    '/// <summary> The Clerk Name. </summary>
                    moStaticMergeFields.Add("ClerkName".ToLower(), .UserName)
                    If (Not .IsTitleNull) Then
                        '/// <summary> The Clerk Title. </summary>
                        moStaticMergeFields.Add("ClerkTitle".ToLower(), .Title)
                    Else
                        moStaticMergeFields.Add("ClerkTitle".ToLower(), String.Empty)
                    End If
                    If (Not .IsPhoneNull) Then
                        '/// <summary> The Clerk's Phone. </summary>
                        moStaticMergeFields.Add("ClerkPhone".ToLower(), .Phone)
                    Else
                        moStaticMergeFields.Add("ClerkPhone".ToLower(), String.Empty)
                    End If
                    If (Not .IsEmailNull) Then
                        '/// <summary> The Clerk's Email. </summary>
                        moStaticMergeFields.Add("ClerkEmail".ToLower(), .Email)
                    Else
                        moStaticMergeFields.Add("ClerkEmail".ToLower(), String.Empty)
                    End If
                End If
            End With
            ' A Version not listed here adds none of DocType, DocVersion or DocTypeFull, so
            ' those fields return the skip marker.
            Select Case moGenerator.Version
                Case M2Common.TemplateSetDocType.AgendaFull '///<summary>Full Agenda Type </summary>
                    '/// <summary> The Document Type </summary>
                    moStaticMergeFields.Add("DocType".ToLower(), "Agenda")
                    '/// <summary> The Document Version </summary>
                    moStaticMergeFields.Add("DocVersion".ToLower(), "Full")
                    '/// <summary> The Document Type Full Text </summary>
                    moStaticMergeFields.Add("DocTypeFull".ToLower(), Main.Master.Terminology.FullAgenda)
                Case M2Common.TemplateSetDocType.AgendaPublic '///<summary>Public Agenda Type </summary>
                    '/// <summary> The Document Type </summary>
                    moStaticMergeFields.Add("DocType".ToLower(), "Agenda")
                    '/// <summary> The Document Version </summary>
                    moStaticMergeFields.Add("DocVersion".ToLower(), "Public")
                    '/// <summary> The Document Type Full Text </summary>
                    moStaticMergeFields.Add("DocTypeFull".ToLower(), Main.Master.Terminology.PublicAgenda)
                Case M2Common.TemplateSetDocType.AgendaBoard
                    '/// <summary> The Document Type </summary>
                    moStaticMergeFields.Add("DocType".ToLower(), "Agenda")
                    '/// <summary> The Document Version </summary>
                    moStaticMergeFields.Add("DocVersion".ToLower(), "Board")
                    '/// <summary> The Document Type Full Text </summary>
                    moStaticMergeFields.Add("DocTypeFull".ToLower(), Main.Master.Terminology.BoardAgenda)
                Case M2Common.TemplateSetDocType.AgendaStaff '///<summary>Staff Agenda Type </summary>
                    '/// <summary> The Document Type </summary>
                    moStaticMergeFields.Add("DocType".ToLower(), "Agenda")
                    '/// <summary> The Document Version </summary>
                    moStaticMergeFields.Add("DocVersion".ToLower(), "Staff")
                    '/// <summary> The Document Type Full Text </summary>
                    moStaticMergeFields.Add("DocTypeFull".ToLower(), Main.Master.Terminology.StaffAgenda)
                Case M2Common.TemplateSetDocType.MinutesFull '///<summary>Full Minutes Type </summary>
                    '/// <summary> The Document Type </summary>
                    moStaticMergeFields.Add("DocType".ToLower(), "Minutes")
                    '/// <summary> The Document Version </summary>
                    moStaticMergeFields.Add("DocVersion".ToLower(), "Full")
                    '/// <summary> The Document Type Full Text </summary>
                    moStaticMergeFields.Add("DocTypeFull".ToLower(), Main.Master.Terminology.FullMinutes)
                Case M2Common.TemplateSetDocType.MinutesPublic '///<summary>Public Minutes Type </summary>
                    '/// <summary> The Document Type </summary>
                    moStaticMergeFields.Add("DocType".ToLower(), "Minutes")
                    '/// <summary> The Document Version </summary>
                    moStaticMergeFields.Add("DocVersion".ToLower(), "Public")
                    '/// <summary> The Document Type Full Text </summary>
                    moStaticMergeFields.Add("DocTypeFull".ToLower(), Main.Master.Terminology.PublicMinutes)
                Case M2Common.TemplateSetDocType.MinutesBoard
                    '/// <summary> The Document Type </summary>
                    moStaticMergeFields.Add("DocType".ToLower(), "Minutes")
                    '/// <summary> The Document Version </summary>
                    moStaticMergeFields.Add("DocVersion".ToLower(), "Board")
                    '/// <summary> The Document Type Full Text </summary>
                    moStaticMergeFields.Add("DocTypeFull".ToLower(), Main.Master.Terminology.BoardMinutes)
                Case M2Common.TemplateSetDocType.MinutesStaff '///<summary>Staff Minutes Type </summary>
                    '/// <summary> The Document Type </summary>
                    moStaticMergeFields.Add("DocType".ToLower(), "Minutes")
                    '/// <summary> The Document Version </summary>
                    moStaticMergeFields.Add("DocVersion".ToLower(), "Staff")
                    '/// <summary> The Document Type Full Text </summary>
                    moStaticMergeFields.Add("DocTypeFull".ToLower(), Main.Master.Terminology.StaffMinutes)

                ' DocVersion is blank for these reports, so a ClearLine modifier on it removes
                ' its line.
                Case M2Common.TemplateSetDocType.CityCouncilMonthlyReport, M2Common.TemplateSetDocType.YoungBlood
                    '/// <summary> The Document Type </summary>
                    moStaticMergeFields.Add("DocType".ToLower(), moGenerator.SupplementalReportName)
                    '/// <summary> The Document Version. Not Necessary In This Version. </summary>
                    moStaticMergeFields.Add("DocVersion".ToLower(), "")
                    '/// <summary> The Document Version. </summary>
                    moStaticMergeFields.Add("DocTypeFull".ToLower(), moGenerator.SupplementalReportName)
            End Select
            With moGenerator.MeetingRow
                ' A missing meeting row leaves every meeting field blank, so their ClearLine
                ' modifiers can remove the lines. MeetNumForYear is added only in this branch;
                ' with a meeting row it is absent and the lookup gives the skip marker.
                If (moGenerator.MeetingRow Is Nothing) Then
                    '/// <summary> The Date of the Meeting </summary>
                    moStaticMergeFields.Add("MeetDate".ToLower(), String.Empty)
                    '/// <summary> The Resolution Due Date. </summary>
                    moStaticMergeFields.Add("MeetDueDate".ToLower(), String.Empty)
                    '/// <summary> The Name of the Meeting. Does Not Contain the Date. </summary>
                    moStaticMergeFields.Add("MeetName".ToLower(), String.Empty)
                    '/// <summary> The Initials of the Meeting. </summary>
                    moStaticMergeFields.Add("MeetInit".ToLower(), String.Empty)
                    '// <summary> The DateTime the Document was Generated. </summary>
                    moStaticMergeFields.Add("DocGenerated".ToLower(), String.Empty)
                    '/// <summary> The MeetingTypeRow Associated with the Meeting. </summary>
                    moStaticMergeFields.Add("MeetType".ToLower(), String.Empty)
                    '/// <summary> The Number the Meeting is This Year. </summary>
                    moStaticMergeFields.Add("MeetNumForYear".ToLower(), String.Empty)
                Else
                    '/// <summary> The Date of the Meeting </summary>
                    moStaticDateMergeFields.Add("MeetDate".ToLower(), .MeetingDate)
                    '/// <summary> The Resolution Due Date. </summary>
                    moStaticMergeFields.Add("MeetDueDate".ToLower(), .ResolutionDueDate)
                    '/// <summary> The Name of the Meeting. Does Not Contain the Date. </summary>
                    moStaticMergeFields.Add("MeetName".ToLower(), moGenerator.DataCacheUtil.GetDepartmentFormalName(.DepartmentID, "Unknown"))
                    '/// <summary> The Initials of the Meeting. </summary>
                    moStaticMergeFields.Add("MeetInit".ToLower(), moGenerator.DataCacheUtil.GetDepartmentInitials(.DepartmentID, ""))
                    '/// <summary> The DateTime The Agenda Was Generated or Potentially Republished. </summary>
                    moStaticDateMergeFields.Add("DocGenerated".ToLower(), DateTime.Now)
                    '/// <summary> The MeetingTypeRow Associated with the Meeting. </summary>
                    moStaticMergeFields.Add("MeetType".ToLower(), .MeetingTypeRow.MeetingTypeName)
                End If
            End With
            Dim moLocation As MeetingLocationRow = Nothing
            If (Not moGenerator.MeetingRow Is Nothing) Then
                moLocation = moGenerator.MeetingRow.MeetingLocationRow
            End If
            ' No meeting row, or a meeting without a location, blanks every location field.
            If (moLocation Is Nothing) Then
                '/// <summary> The Meeting Location Name. </summary>
                moStaticMergeFields.Add("MeetLocation".ToLower(), String.Empty)
                '/// <summary> The Meeting Location Address. </summary>
                moStaticMergeFields.Add("MeetAddress1".ToLower(), String.Empty)
                moStaticMergeFields.Add("MeetAddress2".ToLower(), String.Empty)
                moStaticMergeFields.Add("MeetCity".ToLower(), String.Empty)
                moStaticMergeFields.Add("MeetState".ToLower(), String.Empty)
                moStaticMergeFields.Add("MeetPostal".ToLower(), String.Empty)
                moStaticMergeFields.Add("MeetAddressSentence".ToLower(), String.Empty)
                moStaticMergeFields.Add("MeetAddressBlock".ToLower(), String.Empty)
            Else
                '/// <summary> The Meeting Location Name. </summary>
                moStaticMergeFields.Add("MeetLocation".ToLower(), moLocation.MeetingLocationName)
                '/// <summary> The Meeting Location Address. </summary>
                moStaticMergeFields.Add("MeetAddress1".ToLower(), moLocation.Address1)
                If moLocation.IsAddress2Null Then
                    moStaticMergeFields.Add("MeetAddress2".ToLower(), String.Empty)
                Else
                    moStaticMergeFields.Add("MeetAddress2".ToLower(), moLocation.Address2)
                End If
                moStaticMergeFields.Add("MeetCity".ToLower(), moLocation.AddressCity)
                moStaticMergeFields.Add("MeetState".ToLower(), moLocation.AddressState)
                moStaticMergeFields.Add("MeetPostal".ToLower(), moLocation.AddressPostal)
                ' Address2 is dropped only when it is null; any non-null value is kept with
                ' its separator, unlike the Trim test used for board and agency addresses.
                If moLocation.IsAddress2Null Then
                    moStaticMergeFields.Add("MeetAddressSentence".ToLower(), moLocation.Address1 & ", " & moLocation.AddressCity & ", " & moLocation.AddressState & " " & moLocation.AddressPostal)
                    moStaticMergeFields.Add("MeetAddressBlock".ToLower(), moLocation.Address1 & vbCrLf & moLocation.AddressCity & ", " & moLocation.AddressState & "  " & moLocation.AddressPostal)
                Else
                    moStaticMergeFields.Add("MeetAddressSentence".ToLower(), moLocation.Address1 & ", " & moLocation.Address2 & ", " & moLocation.AddressCity & ", " & moLocation.AddressState & " " & moLocation.AddressPostal)
                    moStaticMergeFields.Add("MeetAddressBlock".ToLower(), moLocation.Address1 & vbCrLf & moLocation.Address2 & vbCrLf & moLocation.AddressCity & ", " & moLocation.AddressState & "  " & moLocation.AddressPostal)

                End If
            End If
            With moGenerator.AgendaRow
                If (moGenerator.AgendaRow IsNot Nothing) Then
                    ' A non-null Finalized marks the agenda Final and puts its time in the
                    ' date table; otherwise it is Draft with a blank string.
                    If (Not .IsFinalizedNull) Then
                        '/// <summary> Whether the Agenda is Draft or Final. </summary>
                        moStaticMergeFields.Add("AgendaDraftFinal".ToLower(), "Final")
                        '/// <summary> The DateTime The Agenda Was Finalized. </summary>
                        moStaticDateMergeFields.Add("AgendaFinalized".ToLower(), .Finalized)
                    Else
                        '/// <summary> Whether the Agenda is Draft or Final. </summary>
                        moStaticMergeFields.Add("AgendaDraftFinal".ToLower(), "Draft")
                        '/// <summary> The DateTime The Agenda Was Finalized. </summary>
                        moStaticMergeFields.Add("AgendaFinalized".ToLower(), String.Empty)
                    End If

                    ' PublishDate is added here and again in the minutes block. Because Add
                    ' throws on a repeated key, at most one of GeneratingAgenda and
                    ' GeneratingMinutes may add it to the same table.
                    If (moGenerator.GeneratingAgenda) Then
                        If (Not .IsWebUploadNull) Then
                            '/// <summary> The DateTime The Agenda was Published. </summary>
                            moStaticDateMergeFields.Add("PublishDate".ToLower(), .WebUpload)
                        Else
                            moStaticMergeFields.Add("PublishDate".ToLower(), String.Empty)
                        End If
                    End If
                End If
            End With
            With moGenerator.MinutesRow
                If (moGenerator.MinutesRow IsNot Nothing) Then
                    If (Not .IsFinalizedNull) Then
                        '/// <summary> Whether the Minutes is Draft or Final. </summary>
                        moStaticMergeFields.Add("MinutesDraftFinal".ToLower(), "Final")
                        '/// <summary> The DateTime The Minutes Were Finalized. </summary>
                        moStaticDateMergeFields.Add("MinutesFinalized".ToLower(), .Finalized)
                    Else
                        '/// <summary> Whether the Minutes is Draft or Final. </summary>
                        moStaticMergeFields.Add("MinutesDraftFinal".ToLower(), "Draft")
                        '/// <summary> The DateTime The Minutes Were Finalized. </summary>
                        moStaticMergeFields.Add("MinutesFinalized".ToLower(), String.Empty)
                    End If

                    If (moGenerator.GeneratingMinutes) Then
                        If (Not .IsWebUploadNull) Then
                            '/// <summary> The DateTime The Minutes were Published. </summary>
                            moStaticDateMergeFields.Add("PublishDate".ToLower(), .WebUpload)
                        Else
                            moStaticMergeFields.Add("PublishDate".ToLower(), String.Empty)
                        End If
                    End If

                    ' MeetingRow.MeetingID is read when an opener is recorded, so minutes with
                    ' OpenedUserID set need a meeting row.
                    If (.IsOpenedUserIDNull) Then
                        '/// <summary> The Person Who Opened the Minutes. </summary>
                        moStaticMergeFields.Add("MinutesOpenedBy".ToLower(), String.Empty)
                    Else : moStaticMergeFields.Add("MinutesOpenedBy".ToLower(), moGenerator.DataCacheUtil.GetUserFormalName(.OpenedUserID, moGenerator.MeetingGroupID, moGenerator.MeetingRow.MeetingID, "Unknown"))
                    End If
                    If (.IsOpenedNull) Then
                        '/// <summary> The Date and Time that the Minutes were Opened. </summary>
                        moStaticMergeFields.Add("MinutesOpened".ToLower(), String.Empty)
                    Else
                        moStaticDateMergeFields.Add("MinutesOpened".ToLower(), .Opened)
                    End If
                    If (.IsClosedNull) Then
                        '/// <summary> The Date and Time that the Minutes were Closed. </summary>
                        moStaticMergeFields.Add("MinutesClosed".ToLower(), String.Empty)
                    Else
                        moStaticDateMergeFields.Add("MinutesClosed".ToLower(), .Closed)
                    End If
                End If
            End With
        End If
        ' Keys were stored lower case, so field names match regardless of case. The string
        ' table is checked first, so a key present in both tables resolves to its string
        ' value.
        If (moStaticMergeFields.ContainsKey(sField.ToLower())) Then
            Return FormatValue(moStaticMergeFields(sField.ToLower()), oModifiers)
        ElseIf (moStaticDateMergeFields.ContainsKey(sField.ToLower())) Then
            Return FormatValue(moStaticDateMergeFields(sField.ToLower()), oModifiers)
        Else
            ' Unknown fields get the skip marker rather than an empty string, so they stay
            ' distinguishable from known fields whose value is blank.
            Return CReplacingSkip
        End If
    End Function

    '/// <summary> Returns the Proper agenda or minutes item to get the outline number of. Abstracts this process out of all the field's that use it. </summary>
    '/// <param name="showOriginal">Whether to show the original resolution or targeted item's number.</param>
    Private Function GetOutlineItemForOutlineNum(ByVal showOriginal As Boolean) As Object
        Dim currentitem As AgendaOrMinutesItem = moGenerator.CurrentItem
        ' Only an unnumbered item with a resolution is redirected when ShowOriginal is set. It
        ' is replaced by the first numbered item, by Sort, for the same resolution within the
        ' same minutes or agenda.
        If (showOriginal AndAlso Not currentitem Is Nothing AndAlso currentitem.HasResolution() AndAlso currentitem.DoNotNumber) Then

            Dim nNewItem As AgendaOrMinutesItem = Nothing
            ' Builds a DataTable.Select filter, e.g. "ResolutionID=12 AND DoNotNumber=0 AND
            ' AgendaID=4".
            Dim sSelect As String = "ResolutionID=" & currentitem.ResolutionID & " AND DoNotNumber=0 AND  "
            If currentitem.IsMinutesItem Then
                sSelect &= "MinutesID=" & CType(currentitem.DataRow, MinutesItemRow).MinutesID
                Dim nMinutesItem As MinutesItemRow = CType(moGenerator.DataCache.MinutesItem.Select(sSelect, "Sort").FirstOrDefault(), MinutesItemRow)
                If nMinutesItem IsNot Nothing Then nNewItem = New AgendaOrMinutesItem(nMinutesItem, moGenerator.DataCache)
            Else
                sSelect &= "AgendaID=" & CType(currentitem.DataRow, AgendaItemRow).AgendaID
                Dim nAgendaItem As AgendaItemRow = CType(moGenerator.DataCache.AgendaItem.Select(sSelect, "Sort").FirstOrDefault(), AgendaItemRow)
                If nAgendaItem IsNot Nothing Then nNewItem = New AgendaOrMinutesItem(nAgendaItem, moGenerator.DataCache)
            End If

            If nNewItem IsNot Nothing Then Return nNewItem
        End If
        Return currentitem
    End Function

    '/// <summary> Inserts the correct outline number into the agenda. </summary>
    <MergeField("OutlineNum")>
    Public Function FillOutlineNum(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        Dim oItem As AgendaOrMinutesItem = GetOutlineItemForOutlineNum(oModifiers.Contains("ShowOriginal"))
        Dim sOutlineNum As String

        ' No item, or an item flagged DoNotNumber, yields no number and takes the
        ' period-removal path.
        If (oItem Is Nothing OrElse oItem.DoNotNumber) Then
            sOutlineNum = String.Empty
        Else
            sOutlineNum = OutlineUtil.GetOutlineNum(oItem.DataRow)
        End If

        If (Not Empty(sOutlineNum)) Then
            Return FormatValue(sOutlineNum, oModifiers)
        Else
            'Remove the period
            Dim oCurrentNode As Node = oNode
            Do Until oCurrentNode Is Nothing
                Dim oCurrentRun As Run = TryCast(oCurrentNode, Run)
                If Not oCurrentRun Is Nothing AndAlso oCurrentRun.Text.Contains(".") Then
                    oCurrentRun.Text = oCurrentRun.Text.Replace(".", "")
                    Exit Do
                End If
                oCurrentNode = oCurrentNode.NextSibling
            Loop
            Dim oPara As Node = oNode.ParentNode
            ' Unlike FormatValue, ClearPrevLine here does not also clear this line. Each
            ' modifier acts on its own, previous line first.
            If (oModifiers.Contains("ClearPrevLine")) Then
                ClearPreviousLine(oPara)
            End If
            If (oModifiers.Contains("ClearLine")) Then
                ClearLine(oPara)
            End If
            ' The field is erased and the stop marker returned, so no value or clear handling
            ' follows for it.
            EraseMergeField(oNode, True)
            Return CReplacingStop
        End If

    End Function
End Class
#End Region
