' Fills merge fields and bookmarks in Word documents from communication, public hearing and
' resolution rows, and writes bookmark page numbers back into a DataTable. Word_AddBookmark builds
' bookmark names from a prefix and a row ID, and Word_SaveBookmarkPageNumbers reverses that naming
' to find each row again by key. The document-level Word_MergeResolution passes the main text,
' every section and every existing header and footer to the range-level overload, which does the
' field work. Values come from the Data.Cache lookups and are written through Word_ReplaceField
' and Word_ReplaceFieldEx. Word_MergeCommunicationTable builds a two-column table across repeated
' calls by handing the same table reference back through a ByRef argument.
Imports System.Data.OleDb

Imports MinuteTraq.Om
Imports MinuteTraq.Win.Data.Cache

Imports FoxitSDK.Net
Imports FoxitSDK.Net.Enums

Imports Microsoft.Office.Interop

Imports MinuteTraq.Win

Imports System.IO
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports MinuteTraq.Win.Utility
Imports MinuteTraq.Win.Utility.UserAddress
Imports LM.Core.Utility
Imports MinuteTraq.Win.MinutesItem.MinutesItemUtil
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices.ComTypes
Imports MinuteTraq.Win.Data
Imports MinuteTraq.M2Common.Util.AddressVarUtil
Imports MinuteTraq.M2Parts.Win.Utility
Imports System.Security.Cryptography

Imports MinuteTraq.M2Common

Partial Friend Module WordUtil

    ''' <summary>
    ''' Stores, for each bookmark named Prefix_ID, the page number of that bookmark in the matching
    ''' row of the column's table. Rows.Find needs a primary key on that table and throws without
    ''' one. The column must accept an Integer. Bookmarks with other names, and IDs that have no
    ''' row, are skipped.
    ''' </summary>
    Public Sub Word_SaveBookmarkPageNumbers(ByVal oDoc As Word.Document, ByVal oPageNumColumn As DataColumn, ByVal Prefix As String)

        Dim oTable As DataTable = oPageNumColumn.Table
        ' The underscore is added here so that a prefix "Res" matches "Res_12" but not "ResX_12".
        Prefix = Prefix + "_"
        Dim oBookmark As Word.Bookmark
        Dim oItemRow As DataRow, sItem As String

        For Each oBookmark In oDoc.Bookmarks
            If oBookmark.Name.StartsWith(Prefix) Then

                sItem = oBookmark.Name.Substring(Prefix.Length)
                ' This undoes the hyphen-to-underscore step in Word_AddBookmark. "Res_12" gives
                ' "12". "Res__5", made from ID -5, gives "_5" and then "-5", so it finds key -5.
                sItem = sItem.Replace("_", "-")
                ' Suffixes that are not numbers, such as "Res_Title", are ignored, so CLng is only
                ' applied to text that converts.
                If IsNumeric(sItem) Then
                    oItemRow = oTable.Rows.Find(CLng(sItem))
                    If Not oItemRow Is Nothing Then
                        ' wdActiveEndPageNumber reports the page of the range's end, so a bookmark
                        ' that spans pages records its last page.
                        oItemRow.Item(oPageNumColumn) = CInt(oBookmark.Range.Information(Word.WdInformation.wdActiveEndPageNumber))
                    End If
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Makes a bookmark named Prefix_ID over oRange, for example "Res_42". Word bookmark names
    ''' cannot contain hyphens, so ID -5 becomes "Res__5". The Replace acts on the whole name, so a
    ''' prefix that contains hyphens must be passed to Word_SaveBookmarkPageNumbers in its
    ''' underscored form, or it will not match.
    ''' </summary>
    Public Function Word_AddBookmark(ByVal oDoc As Word.Document, ByVal oRange As Word.Range, ByVal Prefix As String, ByVal ID As Long) As Word.Bookmark

        Dim sBookmarkName As String = Prefix & "_" & ID
        sBookmarkName = sBookmarkName.Replace("-", "_")
        Return oDoc.Bookmarks.Add(sBookmarkName, oRange)

    End Function

    ''' <summary>
    ''' Fills CommTitle, CommType and CommBody in the range. The type name falls back to "Unknown"
    ''' for an ID the cache cannot name. A null Details still replaces CommBody, with empty text, so
    ''' the placeholder does not stay in the output.
    ''' </summary>
    Public Sub Word_MergeCommunication(ByVal oRange As Word.Range, ByVal oCommunication As M2Common.DB_1_0.CommunicationRow)
        Word_ReplaceField(oRange, "CommTitle", oCommunication.Subject)
        Word_ReplaceField(oRange, "CommType", Data.Cache.Util.GetCommunicationTypeName(oCommunication.CommunicationTypeID, "Unknown"))
        If oCommunication.IsDetailsNull Then
            Word_ReplaceField(oRange, "CommBody", String.Empty)
        Else
            Word_ReplaceField(oRange, "CommBody", oCommunication.Details)
        End If

    End Sub

    ''' <summary>
    ''' Appends one row per communication to a table that is shared across calls. Pass Nothing on
    ''' the first call. That call creates the table with a bold Subject/Details header row and
    ''' returns it through oCurrentTable, and later calls must pass the same reference so they add
    ''' to that table instead of starting a new one.
    ''' </summary>
    Public Sub Word_MergeCommunicationTable(ByVal oDoc As Word.Document, ByRef oCurrentTable As Word.Table, ByVal oCommunication As M2Common.DB_1_0.CommunicationRow)
        Dim oRange As Word.Range
        Dim oRow As Word.Row

        If oCurrentTable Is Nothing Then
            ' A new paragraph at the end of the document holds the table. Collapsing to its end
            ' gives an insertion point, so Tables.Add does not overwrite existing text.
            oRange = oDoc.Paragraphs.Add().Range
            oRange.Collapse(Word.WdCollapseDirection.wdCollapseEnd)
            ' One row and two columns. That first row becomes the header row filled in below.
            oCurrentTable = oRange.Tables.Add(oRange, 1, 2)

            oCurrentTable.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleDouble
            oCurrentTable.Borders.OutsideLineWidth = Word.WdLineWidth.wdLineWidth025pt
            oCurrentTable.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleSingle
            oCurrentTable.Borders.InsideLineWidth = Word.WdLineWidth.wdLineWidth025pt
            ' Right after Tables.Add, Rows.Last is the single header row.
            oRow = oCurrentTable.Rows.Last
            oRow.Cells.Item(1).Range.Text = "Subject"
            oRow.Cells.Item(1).Range.Bold = True
            oRow.Cells.Item(2).Range.Text = "Details"
            oRow.Cells.Item(2).Range.Bold = True
        End If

        ' Each data row is added after the current last row. Bold is set to False explicitly so
        ' that the bold formatting of the header row is not kept.
        oRow = oCurrentTable.Rows.Add
        oRow.Cells.Item(1).Range.Text = oCommunication.Subject
        oRow.Cells.Item(1).Range.Bold = False
        ' When Details is null, the second cell of the new row is left blank.
        If Not oCommunication.IsDetailsNull Then
            oRow.Cells.Item(2).Range.Text = oCommunication.Details
            oRow.Cells.Item(2).Range.Bold = False
        End If
    End Sub

    ''' <summary>
    ''' Fills PubTitle, OriginNum, OriginTitle and PubHistory, then the meeting history fields.
    ''' OriginNum and OriginTitle come from the hearing's origin resolution when it has one.
    ''' </summary>
    Public Sub Word_MergePublicHearing(ByVal oRange As Word.Range, ByVal oPublicHearing As M2Common.DB_1_0.PublicHearingRow, _
        ByVal oMeeting As M2Common.DB_1_0.MeetingRow)
        Dim sHistory As String

        Word_ReplaceField(oRange, "PubTitle", oPublicHearing.Title)

        ' Word_FindField works on a duplicate so that it can move that copy onto the found field
        ' without changing oRange, which the later replacements still need. The field's text is
        ' returned in sTemp.
        Dim oRange2 As Word.Range = oRange.Duplicate
        Dim sTemp As String = Nothing
        If Word_FindField(oRange2, "OriginNum", sTemp) Then
            If oPublicHearing.IsOriginResolutionIDNull Then
                ' With no origin resolution, a field whose text contains "Required" shows the
                ' hearing title, and any other such field is cleared. For example, an OriginNum
                ' field marked "Required" on a hearing with no origin shows its Title.
                If sTemp.IndexOf("Required") >= 0 Then
                    oRange2.Text = oPublicHearing.Title
                Else
                    oRange2.Text = String.Empty
                End If
            Else
                oRange2.Text = Data.Cache.Util.GetResolutionNum(oPublicHearing.OriginResolutionID, False)
            End If
        End If
        ' A fresh duplicate is needed because the previous search narrowed oRange2 and overwrote
        ' its text.
        oRange2 = oRange.Duplicate
        If Word_FindField(oRange2, "OriginTitle", sTemp) Then
            If oPublicHearing.IsOriginResolutionIDNull Then
                If sTemp.IndexOf("Required") >= 0 Then
                    oRange2.Text = oPublicHearing.Title
                Else
                    oRange2.Text = String.Empty
                End If
            Else
                oRange2.Text = Data.Cache.Util.GetResolutionTitle(oPublicHearing.OriginResolutionID)
            End If
        End If

        ' Dates in the history sentence use the pattern "M/d/yyyy h:mm tt", and entries are joined
        ' with ", ".
        sHistory = Data.Cache.Util.GetMeetingHistorySentence(M2Common.MinutesItemType.PublicHearing, oPublicHearing.PublicHearingID, _
            oMeeting, "M/d/yyyy h:mm tt", ", ", False)
        Word_ReplaceField(oRange, "PubHistory", sHistory)
        Word_MergeMeetingHistory(oRange, MinuteTraqMisc.Enums.MinutesItemType.PublicHearing, oPublicHearing.PublicHearingID, oMeeting)
    End Sub

    ''' <summary>
    ''' Merges one resolution into every part of the document. The main text and the section ranges
    ''' are merged first. Headers and footers are separate stories outside oDoc.Content, so they
    ''' need their own pass.
    ''' </summary>
    Public Sub Word_MergeResolution(ByVal oDoc As Word.Document, ByVal oResolution As M2Common.DB_1_0.ResolutionRow, _
        ByVal oMeeting As M2Common.DB_1_0.MeetingRow, ByVal oAgendaMinutesItem As DataRow)

        Word_CatchUp(100)

        Word_MergeResolution(oDoc.Content, oResolution, oMeeting, oAgendaMinutesItem)

        Dim oSection As Word.Section
        For Each oSection In oDoc.Sections
            Word_MergeResolution(oSection.Range, oResolution, oMeeting, oAgendaMinutesItem)

            Dim oHeader As Word.HeaderFooter
            For Each oHeader In oSection.Headers
                ' Only header and footer types that the section actually defines, where Exists is
                ' True, are merged.
                If oHeader.Exists = True Then Word_MergeResolution(oHeader.Range, oResolution, oMeeting, oAgendaMinutesItem)
            Next
            For Each oHeader In oSection.Footers
                If oHeader.Exists = True Then Word_MergeResolution(oHeader.Range, oResolution, oMeeting, oAgendaMinutesItem)
            Next
        Next

    End Sub

    ''' <summary>
    ''' Replaces the resolution merge fields found in one range. When oResolution is Nothing, it
    ''' clears the listed fields and returns. Otherwise it resolves IDs through the caches, writes
    ''' each value, and finally calls the list, table and file helpers. Using oMeeting as Nothing is
    ''' allowed: meeting-dependent lookups then receive ID 0.
    ''' </summary>
    Public Sub Word_MergeResolution(ByVal oRange As Word.Range, ByVal oResolution As M2Common.DB_1_0.ResolutionRow, _
        ByVal oMeeting As M2Common.DB_1_0.MeetingRow, ByVal oAgendaMinutesItem As DataRow)

        Dim sTemp As String = Nothing

        ' With no resolution, each listed field is cleared so that no placeholder stays in the
        ' document. Date fields receive the same placeholder date used below for a missing date.
        ' Fields that are not in this list, such as ResStatus, ResRevision and ResHistorySentence,
        ' are left untouched.
        If oResolution Is Nothing Then
            Word_ReplaceField(oRange, "ResTitle", String.Empty)
            Word_ReplaceField(oRange, "ResCategory", String.Empty)
            Word_ReplaceField(oRange, "ResDepartment", String.Empty)
            Word_ReplaceField(oRange, "ResDept", String.Empty)
            Word_ReplaceField(oRange, "ResParentDepartment", String.Empty)
            Word_ReplaceField(oRange, "ResNum", String.Empty)
            Word_ReplaceField(oRange, "ResNumFull", String.Empty)
            Word_ReplaceField(oRange, "ResID", String.Empty)
            Word_ReplaceFieldEx(oRange, "ResConfidential", String.Empty, True)
            Word_ReplaceField(oRange, "ResSponsors", String.Empty)
            Word_ReplaceField(oRange, "ResRecipients", String.Empty)
            Word_ReplaceFieldEx(oRange, "ResProject", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResFunction", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResFunctionDescription", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserText1", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserText1Label", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserText2", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserText2Label", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserLookup1", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserLookup1Label", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserLookup2", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserLookup2Label", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserLookup3", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserLookup3Label", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserLookup4", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserLookup4Label", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserDate1", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserDate1Label", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserDate2", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserDate2Label", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserUser1", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserUser1Label", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserUser2", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserUser2Label", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserDept1", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserDept1Label", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserDept2", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUserDept2Label", String.Empty, False)
            Word_ReplaceField(oRange, "ResShortTitle", String.Empty)
            Word_ReplaceField(oRange, "ResMeeting", #1/2/0001#)
            Word_ReplaceField(oRange, "ResTargetMeeting", #1/2/0001#)
            Word_ReplaceField(oRange, "ResCreated", #1/2/0001#)
            Word_ReplaceFieldEx(oRange, "ResPlacement", String.Empty, False)
            Word_ReplaceField(oRange, "DocTypeName", String.Empty)
            Word_ReplaceField(oRange, "ResSubmitted", String.Empty)
            Word_ReplaceFieldEx(oRange, "ResBody", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResDiscussion", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResComments", String.Empty, False)
            Word_ReplaceField(oRange, "ReadingNum", String.Empty)
            Word_ReplaceField(oRange, "ResComments", String.Empty)
            Word_ReplaceField(oRange, "ResWorkItemDesc", String.Empty)
            Word_ReplaceFieldEx(oRange, "ResFrom", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResTo", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResFromInit", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResToInit", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResPreparer", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResInitiator", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUpdated", String.Empty, False)
            Word_ReplaceFieldEx(oRange, "ResUpdatedBy", String.Empty, False)
            Return
        End If        'oResolution = Nothing

        ' When there is no meeting, ID 0 and the placeholder date are passed to ResMeeting,
        ' GetResolutionPlacement, GetResolutionApproval, the sponsor list and the From/To lookups.
        Dim nMeetingID As Integer = 0
        Dim dMeetingDate As DateTime = #1/2/0001#
        If Not oMeeting Is Nothing Then
            nMeetingID = oMeeting.MeetingID
            dMeetingDate = oMeeting.MeetingDate
        End If

        Word_ReplaceField(oRange, "ResCategory", Data.Cache.Util.GetResolutionCategoryName(oResolution.ResolutionCategoryID, "Unknown"))

        ' ResDepartment is handled by Word_MergeDepartmentCustomFields rather than a plain
        ' replace, as the user department fields are further down.
        Word_MergeDepartmentCustomFields(oRange, "ResDepartment", oResolution.DepartmentID)
        Word_ReplaceField(oRange, "ResDept", Data.Cache.Util.GetDepartmentInitials(oResolution.DepartmentID, ""))
        Word_ReplaceField(oRange, "ResHistorySentence", Data.Cache.Util.GetMeetingHistorySentence(M2Common.MinutesItemType.Resolution, oResolution.ResolutionID, _
            oMeeting, "M/d/yyyy h:mm tt", ", ", False))

        Dim sResNum As String = "", sResNumFull As String = ""
        ' These searches only read each field's text into sResNum and sResNumFull. If a field is
        ' absent, the text stays "", and Contains then returns False. For example, with a null
        ' number and ResolutionID 42, a ResNum field without "NoID" shows "(ID # 42)".
        Word_FindField(oRange.Duplicate, "ResNum", sResNum)     'NoID in bookmark name means don't show if no resolution num
        Word_FindField(oRange.Duplicate, "ResNumFull", sResNumFull)
        If oResolution.IsResolutionNumNull Then
            If sResNum.Contains("NoID") Then
                Word_ReplaceFieldEx(oRange, "ResNum", String.Empty, False)
            Else
                Word_ReplaceFieldEx(oRange, "ResNum", "(ID # " & oResolution.ResolutionID & ")", False)
            End If
            If sResNumFull.Contains("NoID") Then
                Word_ReplaceFieldEx(oRange, "ResNumFull", String.Empty, False)
            Else
                Word_ReplaceFieldEx(oRange, "ResNumFull", "(ID # " & oResolution.ResolutionID & ")", False)
            End If
        Else
            ' When the resolution has a number, "NoYear" in the ResNum field text chooses
            ' YearNumNum over YearNumFormat. ResNumFull ignores these markers and always uses
            ' GetResolutionNum with True.
            If sResNum.Contains("NoYear") Then
                Word_ReplaceFieldEx(oRange, "ResNum", M2Common.Util.YearNumNum(oResolution.ResolutionNum), False)
            Else
                Word_ReplaceFieldEx(oRange, "ResNum", M2Common.Util.YearNumFormat(oResolution.ResolutionNum), False)
            End If
            Word_ReplaceFieldEx(oRange, "ResNumFull", Data.Cache.Util.GetResolutionNum(oResolution, True), False)
        End If

        Word_ReplaceField(oRange, "ResRevision", M2Common.Util.RevisionNumToString(oResolution.RevisionNum, ""))

        Word_ReplaceField(oRange, "ResID", oResolution.ResolutionID)
        Word_ReplaceField(oRange, "ResStatus", Data.Cache.Util.GetResolutionStatusName(oResolution.ResolutionStatusID, "Unknown"))

        ' When Confidential is set, the field receives "Confidential". Otherwise it is cleared.
        Word_ReplaceFieldEx(oRange, "ResConfidential", IIf(oResolution.Confidential, "Confidential", String.Empty), True)

        Word_ReplaceField(oRange, "ResRecipients", Data.Cache.Util.GetResolutionRecipientNames(oResolution.ResolutionID))


        Word_ReplaceFieldEx(oRange, "ResProject", Data.Cache.Util.GetResolutionProjectNames(oResolution.ResolutionID, ", "), False)
        Word_ReplaceFieldEx(oRange, "ResFunction", Data.Cache.Util.GetResolutionFunctionNames(oResolution.ResolutionID, ", "), False)
        Word_ReplaceFieldEx(oRange, "ResFunctionDescription", Data.Cache.Util.GetResolutionFunctionDescriptions(oResolution.ResolutionID, ", "), False)

        Word_ReplaceField(oRange, "ResShortTitle", oResolution.ShortTitle)

        ' Each user-defined field follows the same pattern. Its label comes from the legislative
        ' file type's configuration, with "" as the fallback, and a null value clears the field.
        ' Lookups are resolved through GetLegiLookupByID, and user IDs through
        ' UserAccount.FindByUserID.
        Word_ReplaceFieldEx(oRange, "ResUserText1Label", Data.Cache.Util.GetLegiFileTypeUserFields(LegiFileTypeUserFields.UserText1, oResolution.LegiFileTypeID, ""), False)
        If oResolution.IsUserText1Null Then
            Word_ReplaceFieldEx(oRange, "ResUserText1", String.Empty, False)
        Else
            Word_ReplaceFieldEx(oRange, "ResUserText1", oResolution.UserText1, False)
        End If
        Word_ReplaceFieldEx(oRange, "ResUserText2Label", Data.Cache.Util.GetLegiFileTypeUserFields(LegiFileTypeUserFields.UserText2, oResolution.LegiFileTypeID, ""), False)
        If oResolution.IsUserText2Null Then
            Word_ReplaceFieldEx(oRange, "ResUserText2", String.Empty, False)
        Else
            Word_ReplaceFieldEx(oRange, "ResUserText2", oResolution.UserText2, False)
        End If

        Word_ReplaceFieldEx(oRange, "ResUserLookup1Label", Data.Cache.Util.GetLegiFileTypeUserFields(LegiFileTypeUserFields.UserLookup1, oResolution.LegiFileTypeID, ""), False)
        If oResolution.IsUserLookup1Null Then
            Word_ReplaceFieldEx(oRange, "ResUserLookup1", String.Empty, False)
        Else
            Word_ReplaceFieldEx(oRange, "ResUserLookup1", Data.Cache.Util.GetLegiLookupByID(oResolution.UserLookup1, ""), False)
        End If

        Word_ReplaceFieldEx(oRange, "ResUserLookup2Label", Data.Cache.Util.GetLegiFileTypeUserFields(LegiFileTypeUserFields.UserLookup2, oResolution.LegiFileTypeID, ""), False)
        If oResolution.IsUserLookup2Null Then
            Word_ReplaceFieldEx(oRange, "ResUserLookup2", String.Empty, False)
        Else
            Word_ReplaceFieldEx(oRange, "ResUserLookup2", Data.Cache.Util.GetLegiLookupByID(oResolution.UserLookup2, ""), False)
        End If

        Word_ReplaceFieldEx(oRange, "ResUserLookup3Label", Data.Cache.Util.GetLegiFileTypeUserFields(LegiFileTypeUserFields.UserLookup3, oResolution.LegiFileTypeID, ""), False)
        If oResolution.IsUserLookup3Null Then
            Word_ReplaceFieldEx(oRange, "ResUserLookup3", String.Empty, False)
        Else
            Word_ReplaceFieldEx(oRange, "ResUserLookup3", Data.Cache.Util.GetLegiLookupByID(oResolution.UserLookup3, ""), False)
        End If

        Word_ReplaceFieldEx(oRange, "ResUserLookup4Label", Data.Cache.Util.GetLegiFileTypeUserFields(LegiFileTypeUserFields.UserLookup4, oResolution.LegiFileTypeID, ""), False)
        If oResolution.IsUserLookup4Null Then
            Word_ReplaceFieldEx(oRange, "ResUserLookup4", String.Empty, False)
        Else
            Word_ReplaceFieldEx(oRange, "ResUserLookup4", Data.Cache.Util.GetLegiLookupByID(oResolution.UserLookup4, ""), False)
        End If

        Word_ReplaceFieldEx(oRange, "ResUserDate1Label", Data.Cache.Util.GetLegiFileTypeUserFields(LegiFileTypeUserFields.UserDate1, oResolution.LegiFileTypeID, ""), False)
        If oResolution.IsUserDate1Null Then
            Word_ReplaceFieldEx(oRange, "ResUserDate1", String.Empty, False)
        Else
            Word_ReplaceFieldEx(oRange, "ResUserDate1", oResolution.UserDate1, False)
        End If
        Word_ReplaceFieldEx(oRange, "ResUserDate2Label", Data.Cache.Util.GetLegiFileTypeUserFields(LegiFileTypeUserFields.UserDate2, oResolution.LegiFileTypeID, ""), False)
        If oResolution.IsUserDate2Null Then
            Word_ReplaceFieldEx(oRange, "ResUserDate2", String.Empty, False)
        Else
            Word_ReplaceFieldEx(oRange, "ResUserDate2", oResolution.UserDate2, False)
        End If

        Word_ReplaceFieldEx(oRange, "ResUserUser1Label", Data.Cache.Util.GetLegiFileTypeUserFields(LegiFileTypeUserFields.UserUser1, oResolution.LegiFileTypeID, ""), False)
        If oResolution.IsUserUser1Null Then
            Word_ReplaceFieldEx(oRange, "ResUserUser1", String.Empty, False)
        Else
            Word_ReplaceFieldEx(oRange, "ResUserUser1", Data.Cache.UserAccount.FindByUserID(oResolution.UserUser1), False)
        End If
        Word_ReplaceFieldEx(oRange, "ResUserUser2Label", Data.Cache.Util.GetLegiFileTypeUserFields(LegiFileTypeUserFields.UserUser2, oResolution.LegiFileTypeID, ""), False)
        If oResolution.IsUserUser2Null Then
            Word_ReplaceFieldEx(oRange, "ResUserUser2", String.Empty, False)
        Else
            Word_ReplaceFieldEx(oRange, "ResUserUser2", Data.Cache.UserAccount.FindByUserID(oResolution.UserUser2), False)
        End If

        Word_ReplaceFieldEx(oRange, "ResUserDept1Label", Data.Cache.Util.GetLegiFileTypeUserFields(LegiFileTypeUserFields.UserDept1, oResolution.LegiFileTypeID, ""), False)
        If oResolution.IsUserDept1Null Then
            Word_ReplaceFieldEx(oRange, "ResUserDept1", String.Empty, False)
        Else
            ' A department value goes through Word_MergeDepartmentCustomFields under the field's
            ' base name, as ResDepartment does, instead of a single replace.
            Word_MergeDepartmentCustomFields(oRange, "ResUserDept1", oResolution.UserDept1)
        End If
        Word_ReplaceFieldEx(oRange, "ResUserDept2Label", Data.Cache.Util.GetLegiFileTypeUserFields(LegiFileTypeUserFields.UserDept2, oResolution.LegiFileTypeID, ""), False)
        If oResolution.IsUserDept2Null Then
            Word_ReplaceFieldEx(oRange, "ResUserDept2", String.Empty, False)
        Else
            Word_MergeDepartmentCustomFields(oRange, "ResUserDept2", oResolution.UserDept2)
        End If

        ' Line breaks in the title are turned into spaces, so "A" & vbCrLf & "B" is merged as "A
        ' B".
        Word_ReplaceField(oRange, "ResTitle", oResolution.Title.Replace(vbCrLf, " "))
        Word_ReplaceField(oRange, "ResMeeting", dMeetingDate)

        Dim oApproval As M2Common.DB_1_0.ResolutionApprovalRow

        ' ResTargetMeeting uses the resolution's own MeetingID, which can differ from oMeeting,
        ' the meeting that ResMeeting shows.
        If oResolution.IsMeetingIDNull = True Then
            Word_ReplaceField(oRange, "ResTargetMeeting", #1/2/0001#)
        Else
            ' A MeetingID missing from the meeting cache leaves oMeeting2 as Nothing, and the
            ' missing-date value is used then.
            Dim oMeeting2 As M2Common.DB_1_0.MeetingRow = Data.Cache.Meeting.FindByMeetingID(oResolution.MeetingID)
            If oMeeting2 Is Nothing Then
                Word_ReplaceField(oRange, "ResTargetMeeting", #1/2/0001#)
            Else
                Word_ReplaceField(oRange, "ResTargetMeeting", oMeeting2.MeetingDate)
            End If
        End If

        Word_ReplaceField(oRange, "ResCreated", oResolution.Created)
        If oResolution.IsSubmittedNull() Then
            Word_ReplaceField(oRange, "ResSubmitted", #1/2/0001#)
        Else
            Word_ReplaceField(oRange, "ResSubmitted", oResolution.Submitted)
        End If

        Word_ReplaceFieldEx(oRange, "ResPlacement", Data.Cache.Util.GetResolutionPlacement(oResolution, nMeetingID, ""), False)
        Word_ReplaceFieldEx(oRange, "ResPreparer", Data.Cache.UserAccount.FindByUserID(oResolution.PreparerUserID), False)
        Word_ReplaceFieldEx(oRange, "ResInitiator", Data.Cache.UserAccount.FindByUserID(oResolution.InitiatorUserID), False)

        Word_ReplaceFieldEx(oRange, "ResUpdated", oResolution.Updated, False)
        Word_ReplaceFieldEx(oRange, "ResUpdatedBy", Data.Cache.UserAccount.FindByUserID(oResolution.UpdatedUserID), False)

        Word_ReplaceField(oRange, "DocTypeName", Data.Cache.Util.GetLegiFileTypeName(oResolution.LegiFileTypeID, "Legislative File"))

        Word_ReplaceField(oRange, "ReadingNum", Data.Cache.Util.GetReadingNum(M2Common.MinutesItemType.Resolution, oResolution.ResolutionID, oMeeting))

        ' The sponsor loop uses oRange2, so that each Find can move forward while oRange keeps
        ' covering the whole area.
        Dim oRange2 As Word.Range = oRange.Duplicate      'reset the End of the range as the following processing uses Find on it

        'This will replace ALL ResSponsors fields in the range
        Dim sSponsorNames As String
        ' Every ResSponsors field can carry its own name-condensing options in its text. The names
        ' are therefore fetched again for each occurrence, using that field's options. The loop
        ' ends when no unreplaced ResSponsors field remains in oRange2.
        While Word_FindField(oRange2, "ResSponsors", sTemp, True)
            Dim nSponsorOptions As NameCondenseOption = ParseNameCondenseOption(sTemp)
            sSponsorNames = Data.Cache.Util.GetResolutionSponsorNames(oResolution.ResolutionID, ", ", _
                nSponsorOptions, 0, nMeetingID)
            Word_ReplaceValueEx(oRange2, sSponsorNames, Nothing, sTemp)
            oRange2.End = oRange.End            'the range was modified so over written and recreated, so need to adjust for that
        End While

        ' Uses the approval record for this resolution and meeting. Without a record, or when its
        ' Description is null, ResWorkItemDesc is cleared.
        oApproval = Data.Cache.Util.GetResolutionApproval(oResolution.ResolutionID, nMeetingID)
        If oApproval Is Nothing OrElse oApproval.IsDescriptionNull Then
            Word_ReplaceField(oRange, "ResWorkItemDesc", String.Empty)
        Else
            Word_ReplaceField(oRange, "ResWorkItemDesc", oApproval.Description)
        End If

        ' The four From/To fields come from one lookup. The second argument chooses From (True) or
        ' To (False). The ...Init variants pass True as the third argument and are joined with ",
        ' ", while the full lists put each entry on a new line with a tab indent.
        Word_ReplaceFieldEx(oRange, "ResFrom", Data.Cache.Util.GetResolutionFromTo(oResolution.ResolutionID, True, False, False, nMeetingID, vbCrLf & vbTab), False)
        Word_ReplaceFieldEx(oRange, "ResTo", Data.Cache.Util.GetResolutionFromTo(oResolution.ResolutionID, False, False, False, nMeetingID, vbCrLf & vbTab), False)
        Word_ReplaceFieldEx(oRange, "ResFromInit", Data.Cache.Util.GetResolutionFromTo(oResolution.ResolutionID, True, True, False, nMeetingID, ", "), False)
        Word_ReplaceFieldEx(oRange, "ResToInit", Data.Cache.Util.GetResolutionFromTo(oResolution.ResolutionID, False, True, False, nMeetingID, ", "), False)

        ' Each of these helpers fills its own group of fields in the same range from the
        ' resolution row.
        Word_MergeSignatures(oRange, oResolution)
        Word_MergeReviewList(oRange, oResolution)
        ' ReviewStatus and ReviewDate are built from the same approval rows, ordered by StageNum
        ' and then StatusUpdated. They differ only in the Boolean passed to MergeLookupList.
        Word_ReplaceFieldEx(oRange, "ReviewStatus", New MergeLookupList(CType(Data.Cache.ResolutionApproval.Select("ResolutionID=" & oResolution.ResolutionID, _
            "StageNum, StatusUpdated"), M2Common.DB_1_0.ResolutionApprovalRow()), False), False)
        Word_ReplaceFieldEx(oRange, "ReviewDate", New MergeLookupList(CType(Data.Cache.ResolutionApproval.Select("ResolutionID=" & oResolution.ResolutionID, _
            "StageNum, StatusUpdated"), M2Common.DB_1_0.ResolutionApprovalRow()), True), False)

        Word_MergeFinancialImpact(oRange, oResolution)
        Word_MergeFiscalImpact(oRange, oResolution)
        Word_MergeAttachmentList(oRange, oResolution, oAgendaMinutesItem)
        Word_MergeMeetingHistory(oRange, MinuteTraqMisc.Enums.MinutesItemType.Resolution, oResolution.ResolutionID, oMeeting)
        Word_MergeTaskList(oRange, oResolution)
        Word_MergeLinkedItems(oRange, oResolution)

        ' The rich-text parts are merged last through MergeFileData, which is given the names of
        ' the columns holding the file data and its format. Only ResBody also receives the cached
        ' resolution path. Discussion and comments pass Nothing.
        Word_ReplaceFieldEx(oRange, "ResDiscussion", New MergeFileData(oResolution, "FileDataDiscussion", "FileFormatDiscussion", "ResDiscussion", Nothing), False)
        Word_ReplaceFieldEx(oRange, "ResComments", New MergeFileData(oResolution, "FileDataComments", "FileFormatComments", "ResComments", Nothing), False)
        Word_ReplaceFieldEx(oRange, "ResBody", New MergeFileData(oResolution, "FileData", "FileFormat", "ResBody", Data.GetCachedResolutionPath(oResolution.ResolutionID)), False)
    End Sub


End Module
