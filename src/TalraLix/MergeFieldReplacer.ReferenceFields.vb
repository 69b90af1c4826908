Imports Aspose.Words
Imports LM.Auth.Models
Imports M2Common
Imports M2Common.Util
Imports M2Common.DB_1_0

Partial Friend Class MergeFieldReplacer
    Implements IReplacingCallback

#Region "system fields"

    <MergeFieldAttribute("LetterSummary")> _
    Public Function FillLetterSummary(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        ' With no current letter the summary is empty and nothing is written through the builder.
        If moGenerator.CurrentLetter Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        Else
            'Need to repeat:
            'Block 1: Item# + file type + file num + tab + action result
            'Block 2: Title on next line
            'Block 3: Recipients on subsequent lines
            'Either repeat for each item or just leave blank for resolutions.

            'This function fully takes over the paragraph processing, so that we can handle spacing a little differently from the usual template processing

            'Retrieve each LetterItem and sort by sequence
            Dim arLetterItemRows() As LetterItemRow = moGenerator.CurrentLetter.GetLetterItemRows
            ' Items are written in the order given by LetterItemComparer.
            Array.Sort(arLetterItemRows, moGenerator.DataCache.LetterItemComparer)

            Dim oBuilder As New DocumentBuilder(moGenerator.Document)

            'oNode is the node that contains the LetterSummary field. That returns FillLetterSummary. This then replaces the field with this text,2 spaces, and {ReplacingStop})
            oBuilder.MoveTo(oNode)

            ' Each item gives a bold header, an italic title, an optional CC list and a blank
            ' paragraph.
            For Each oLetterItemRow As LetterItemRow In arLetterItemRows
                Dim sHeader As String = String.Empty
                Dim sTitle As String = String.Empty
                Dim oLetters() As LetterItemRow = Nothing

                ' An item with neither a resolution nor a legal notice still writes empty header
                ' and title lines and never gets a CC list.
                If Not oLetterItemRow.ResolutionRow Is Nothing Then
                    Dim oMinIt As MinutesItemRow = DirectCast(FindRow(moGenerator.DataCache.MinutesItem, "MinutesID=" & moGenerator.MinutesRow.MinutesID & " AND ResolutionID=" & oLetterItemRow.ResolutionID, Nothing, DataViewRowState.CurrentRows), MinutesItemRow)

                    sHeader = moGenerator.DataCacheUtil.GetLegiFileTypeName(oLetterItemRow.ResolutionRow, "Legislative File") & " " & moGenerator.DataCache.Util.GetResolutionNum(oLetterItemRow.ResolutionRow, True) & vbTab & _
                        moGenerator.DataCache.Util.GetVoteResultSentence(oMinIt, moGenerator.AgencySettings.MinutesUnanimousVote, True, True, True)
                    sTitle = oLetterItemRow.ResolutionRow.Title
                    oLetters = oLetterItemRow.ResolutionRow.GetLetterItemRows
                ElseIf Not oLetterItemRow.LegalNoticeRow Is Nothing Then
                    sHeader = oLetterItemRow.LegalNoticeRow.LegalNoticeTypeRow.LegalNoticeTypeName
                    sTitle = oLetterItemRow.LegalNoticeRow.ShortTitle
                    oLetters = oLetterItemRow.LegalNoticeRow.GetLetterItemRows

                End If

                oBuilder.Bold = True
                ' The right-aligned tab at 6 inches pushes the vote result after vbTab to the
                ' right edge of the header line.
                oBuilder.CurrentParagraph.ParagraphFormat.TabStops.Add(Util.InchesToPoints(6), TabAlignment.Right, TabLeader.None)
                oBuilder.Writeln(sHeader)
                oBuilder.Bold = False
                oBuilder.Italic = True
                ' Writeln starts a new paragraph that keeps the tab stop, so it is cleared before
                ' the title.
                oBuilder.CurrentParagraph.ParagraphFormat.TabStops.Clear()
                oBuilder.Writeln(sTitle)
                oBuilder.Italic = False
                ' oModifiers must not be Nothing here, unlike in FillSpeakerSignup and
                ' FillTerminology, which check for it.
                If Not oModifiers.Contains("NoCC") Then 'this modifier can be used to suppress the list of recipicients
                    Dim fSize As Double = oBuilder.Font.Size
                    oBuilder.Font.Size = 8
                    ' The list always includes the current letter's own row, so a CC block only
                    ' appears when at least one other letter shares the file.
                    If Not oLetters Is Nothing AndAlso oLetters.Length > 1 Then
                        oBuilder.Writeln()
                        oBuilder.Write("CC:")
                        For Each oItem As LetterItemRow In oLetters
                            ' The current letter's recipient is left out of its own CC list.
                            If oItem.LetterID <> moGenerator.CurrentLetter.LetterID Then
                                oBuilder.Writeln(vbTab & moGenerator.DataCacheUtil.GetRecipientNameTitle(oItem.LetterRow.RecipientRow))
                            End If
                        Next
                    End If
                    ' The size is restored even when no CC block was written, so the next header
                    ' keeps the original size.
                    oBuilder.Font.Size = fSize 'restore the original font size.
                End If
                oBuilder.Writeln()
            Next

            EraseMergeField(oNode, True)

            ' The summary is already written into the document through the builder and the field
            ' is erased, so the stop marker is returned instead of text to insert.
            Return CReplacingStop
        End If
    End Function

    <MergeFieldAttribute("LetterType")> _
    Public Function FillLetterType(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        'used to fill either Action Letter Type or Interested Party Letter Type.  Blank if there is no letter
        Dim oLetter As LetterRow = moGenerator.CurrentLetter
        If oLetter Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        Else
            ' A letter without an email address shows no letter type.
            If oLetter.IsEmailNull Then
                Return FormatValue(String.Empty, oModifiers)
            Else
                Return FormatValue(oLetter.LetterTypeRow.LetterTypeName, oModifiers)
            End If
        End If
    End Function
#End Region

#Region "speaker signup"
    <MergeFieldAttribute("SpeakerSignup")> _
    Public Function FillSpeakerSignup(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        ' Outside speaker signup items both signup fields print as empty.
        If moGenerator.CurrentItem.ItemType <> M2Common.MinutesItemType.SpeakerSignup Then
            Return FormatValue("", oModifiers)
        Else
            'SpeakerName row object
            If oModifiers Is Nothing OrElse oModifiers.Count = 0 Then
                ' Without modifiers only the speaker's name is printed; with modifiers the signup
                ' object itself is formatted.
                Return FormatValue(moGenerator.CurrentItem.GetSpeakerSignup.Name, oModifiers)
            Else
                Return FormatValue(moGenerator.CurrentItem.GetSpeakerSignup, oModifiers)
            End If
        End If
    End Function

    <MergeFieldAttribute("SpeakerSignupUser")> _
    Public Function FillSpeakerSignupUser(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If moGenerator.CurrentItem.ItemType <> M2Common.MinutesItemType.SpeakerSignup Then
            Return FormatValue("", oModifiers)
        Else
            Dim oUser As M2Common.DB_1_0.UserAccountRow = moGenerator.DataCache.UserAccount.FindByUserID(moGenerator.CurrentItem.GetSpeakerSignup.UserID)
            ' A UserID with no matching account prints as empty.
            If oUser Is Nothing Then
                Return FormatValue(String.Empty, oModifiers)
            Else
                Return FormatValue(oUser, oModifiers)
            End If
        End If
    End Function
#End Region

#Region "terminology"
    <MergeFieldAttribute("Term")>
    Public Function FillTerminology(oNode As Node, oModifiers As List(Of String)) As String
        ' The first modifier is the term key, and with no modifier nothing is printed.
        If oModifiers Is Nothing OrElse oModifiers.Count() = 0 Then
            Return FormatValue(String.Empty, oModifiers) 'RM Requirement 11: Don't print anything if the term canot be found.
        Else
            Return FormatValue(Main.Master.Terminology.FindTerm(oModifiers(0), "TERM NOT FOUND"), oModifiers)
        End If
    End Function
#End Region

#Region "ReferenceField"

    Private Function FillRefTextField(ByVal sField As String, ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        'Is used for both <<action:short title*<end,begin text>>> fields plus referring to other fields on a RefTextField via its label.
        'It doesn't work if the same RefTextLabel appears twice.  Is that a problem.
        'There are a few pre-loaded ones, such as MeetingBody and AgendaLink2.
        'I really want to support both Action and agenda fields, which may have different names.  E.g., Title for Action, ShortTitle for agenda.
        'Where there is scenario for scenario dependent docx, we can change the name of the merge field to retain dependence or global field.

        If Util.Empty(sField) Then Return Nothing
        ' Nothing is returned, not formatted empty text, for a blank name, an unknown name or an
        ' item without a legislative file.
        If moGenerator.CurrentItem Is Nothing OrElse Not moGenerator.CurrentItem.HasResolution Then Return Nothing
        Dim oRes As ResolutionRow = moGenerator.CurrentItem.GetResolution
        Dim sFileNum As String
        Dim eFieldType As LegiFileTypeUserFields
        'First handle special field types (i.e. labels).  These may exist as a label with the end stripped off.
        'BE CAREFUL; SOME NAMES MAY EXIST AS BOTH A SPECIAL NAME AND A REFERENCED NAME ACROSS DIFFERENT LEGIFILETYPES (i.e., ResolutionName)
        'SO MAKE SPECIAL NAMES DISTINCT WITH RespxxxLabel

        If sField.EndsWith("Label") Then
            ' Label names print the label set up for that user field on the file's legislative
            ' file type; multiselect labels are fetched per resolution.
            Select Case sField
                Case "ResUserText1Label" : eFieldType = LegiFileTypeUserFields.Text1
                Case "ResUserText2Label" : eFieldType = LegiFileTypeUserFields.Text2
                Case "ResUserDate1Label" : eFieldType = LegiFileTypeUserFields.Date1
                Case "ResUserDate2Label" : eFieldType = LegiFileTypeUserFields.Date2
                Case "ResUserLookup1Label" : eFieldType = LegiFileTypeUserFields.Lookup1
                Case "ResUserLookup2Label" : eFieldType = LegiFileTypeUserFields.Lookup2
                Case "ResUserLookup3Label" : eFieldType = LegiFileTypeUserFields.Lookup3
                Case "ResUserLookup4Label" : eFieldType = LegiFileTypeUserFields.Lookup4
                Case "ResUserDept1Label" : eFieldType = LegiFileTypeUserFields.Dept1
                Case "ResUserDept2Label" : eFieldType = LegiFileTypeUserFields.Dept2
                Case "ResUserUser1Label" : eFieldType = LegiFileTypeUserFields.User1
                Case "ResUserUser2Label" : eFieldType = LegiFileTypeUserFields.User2
                Case "ResUserMultiselect1Label" : Return FormatValue(moGenerator.FileRetriever.GetNewAPIData().GetMultiselectLabel(1, oRes.ResolutionID), oModifiers)
                Case "ResUserMultiselect2Label" : Return FormatValue(moGenerator.FileRetriever.GetNewAPIData().GetMultiselectLabel(2, oRes.ResolutionID), oModifiers)
                Case "ResUserMultiselect3Label" : Return FormatValue(moGenerator.FileRetriever.GetNewAPIData().GetMultiselectLabel(3, oRes.ResolutionID), oModifiers)
                Case "ResUserMultiselect4Label" : Return FormatValue(moGenerator.FileRetriever.GetNewAPIData().GetMultiselectLabel(4, oRes.ResolutionID), oModifiers)

                Case Else
                    'No special name found, so return null
                    Return Nothing
            End Select
            Return FormatValue(moGenerator.DataCacheUtil.GetLegiFileTypeUserFields(eFieldType, oRes.LegiFileTypeID, ""), oModifiers)
        Else
            'Name does not end in label, so should be format {DocType}{FieldType}{i}.  Return it if named correctly and return null otherwise.
            'Get the suffix at the end.  This will have to be expanded once we go over 9.
            Dim sNumSuffix As String = sField.Substring(sField.Length - 1)

            ' The column is the field kind plus the name's last character, e.g. "ResUserLookup3"
            ' reads column "UserLookup3". Only names ending in a single digit work.
            Select Case sField
                Case "ResUserText1", "ResUserText2" : Return FormatValue(GetNullableField(oRes, "UserText" & sNumSuffix, ""), oModifiers)
                Case "ResUserDate1", "ResUserDate2"
                    ' A null date falls back to DateTime.MinValue; a date that fails IsValidDate
                    ' prints as empty.
                    Dim dtValue As DateTime = GetNullableField(oRes, "UserDate" & sNumSuffix, DateTime.MinValue)
                    If IsValidDate(dtValue) Then
                        Return FormatValue(dtValue, oModifiers)
                    Else
                        Return FormatValue(String.Empty, oModifiers)
                    End If
                Case "ResUserLookup1", "ResUserLookup2", "ResUserLookup3", "ResUserLookup4"
                    ' A null lookup reads as 0 and is resolved by GetLegiLookupByID with "" as its
                    ' fallback.
                    Dim iLookup As Integer = GetNullableField(oRes, "UserLookup" & sNumSuffix, CShort(0))
                    Dim sLookup As String = moGenerator.DataCacheUtil.GetLegiLookupByID(iLookup, "")
                    Return FormatValue(sLookup, oModifiers)

                Case "ResUserDept1", "ResUserDept2"
                    ' A null department reads as 0, and an ID with no department prints as empty.
                    Dim iValue As Integer = GetNullableField(oRes, "UserDept" & sNumSuffix, 0)

                    Dim oDept As DB_1_0.DepartmentRow = moGenerator.DataCache.Department.FindByDepartmentID(iValue)
                    If oDept Is Nothing Then
                        Return FormatValue(String.Empty, oModifiers)
                    Else
                        Return FormatValue(oDept, oModifiers)
                    End If

                Case "ResUserUser1", "ResUserUser2"
                    Dim iValue As Integer = GetNullableField(oRes, "UserUser" & sNumSuffix, 0)

                    Dim oUser As M2Common.DB_1_0.UserAccountRow = moGenerator.DataCache.UserAccount.FindByUserID(iValue)
                    If oUser Is Nothing Then
                        Return FormatValue(String.Empty, oModifiers)
                    Else
                        Return FormatValue(oUser, oModifiers)
                    End If

                'udf multiselect fields
                Case "ResUserMultiselect1" : Return FormatValue(moGenerator.FileRetriever.GetNewAPIData().GetMultiselectValues(1, oRes.ResolutionID), oModifiers)
                Case "ResUserMultiselect2" : Return FormatValue(moGenerator.FileRetriever.GetNewAPIData().GetMultiselectValues(2, oRes.ResolutionID), oModifiers)
                Case "ResUserMultiselect3" : Return FormatValue(moGenerator.FileRetriever.GetNewAPIData().GetMultiselectValues(3, oRes.ResolutionID), oModifiers)
                Case "ResUserMultiselect4" : Return FormatValue(moGenerator.FileRetriever.GetNewAPIData().GetMultiselectValues(4, oRes.ResolutionID), oModifiers)

                Case Else
                    'No standard name found, so return null
                    Return Nothing
            End Select
        End If
    End Function

    Private Function MergeUserTextLabel(oResolution As DB_1_0.ResolutionRow, iFieldNum As Integer, oModifiers As List(Of String)) As String
        Return ""
    End Function
    Private Function MergeUserText(oResolution As DB_1_0.ResolutionRow, iFieldNum As Integer, oModifiers As List(Of String)) As String
        Return ""
    End Function
#End Region


    ''' <summary>
    ''' Body, comments and discussion each use their own security setting from the file's
    ''' legislative file type.
    ''' </summary>
    Public Function ShouldPrintBody(item As AgendaOrMinutesItem) As Boolean
        Return ShouldPrintLegiFileField(item, Function(lft) lft.GetResBodySecurity())
    End Function
    Public Function ShouldPrintComments(item As AgendaOrMinutesItem) As Boolean
        Return ShouldPrintLegiFileField(item, Function(lft) lft.GetResCommentsSecurity())
    End Function
    Public Function ShouldPrintDiscussion(item As AgendaOrMinutesItem) As Boolean
        Return ShouldPrintLegiFileField(item, Function(lft) lft.GetResDiscussionSecurity())
    End Function
    ''' <summary>
    ''' Returns False for a missing item, an item without a legislative file, or an unrecognised
    ''' security value.
    ''' </summary>
    Public Function ShouldPrintLegiFileField _
    (
        item As AgendaOrMinutesItem,
        fnGetFieldSecurity As Func(Of LegiFileTypeRow, LegiFileSecurity)
    ) As Boolean
        Dim result As Boolean = False
        If item Is Nothing Then Return result
        If item.HasResolution = False Then Return result
        Dim lft As LegiFileTypeRow = item.GetResolution().LegiFileTypeRow
        ' A document counts as a staff or board report when it is generated as one or when its
        ' appendix doc type is one; the flags are not exclusive.
        Dim bcouldBeStaffReport As Boolean = moGenerator.GeneratingAgendaStaff _
                                                        Or moGenerator.GeneratingMinutesStaff _
                                                        Or moGenerator.GetDocTypeForAppendix = M2Common.TemplateSetDocType.AgendaItemStaffReport _
                                                        Or moGenerator.GetDocTypeForAppendix = M2Common.TemplateSetDocType.MinutesItemStaffReport
        Dim bcouldBeBoardReport As Boolean = moGenerator.GeneratingAgendaBoard _
                                                      Or moGenerator.GeneratingMinutesBoard _
                                                      Or moGenerator.GetDocTypeForAppendix = M2Common.TemplateSetDocType.AgendaItemBoardReport _
                                                      Or moGenerator.GetDocTypeForAppendix = M2Common.TemplateSetDocType.MinutesItemBoardReport
        Dim bcouldBeMiniPacket As Boolean = moGenerator.GeneratingMiniPacket

        ' StaffOnly is wider than BoardOnly: for example, a staff report prints StaffOnly fields
        ' but not BoardOnly ones. A plain agenda or minutes with no report or mini packet flag
        ' prints only CanAlwaysPrint fields.
        Select Case fnGetFieldSecurity(lft)
            Case LegiFileSecurity.CanAlwaysPrint
                Return True
            Case LegiFileSecurity.NeverCanPrint
                Return False
            Case LegiFileSecurity.BoardOnly
                Return bcouldBeMiniPacket Or bcouldBeBoardReport
            Case LegiFileSecurity.StaffOnly
                Return bcouldBeMiniPacket Or bcouldBeBoardReport Or bcouldBeStaffReport
            Case Else
                Return result
        End Select
    End Function

    ''' <summary>
    ''' Marks a method as the filler for the merge field named by Key; the methods marked here take
    ''' (Node, List(Of String)) and return String.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Method)> _
    Public Class MergeFieldAttribute
        Inherits Attribute
        ' Methods
        Public Sub New(ByVal sKey As String)
            Key = sKey
        End Sub

        ' Fields
        Public Key As String
    End Class

End Class
