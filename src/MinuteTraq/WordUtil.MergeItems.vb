' Fills Word documents with resolution, agenda-item and minutes-item data, and tidies the section
' layout afterwards. GenerateResolutionPrintout drives the main path: it picks the items tied to a
' resolution, merges the resolution, expands each ItemRepeat block once per item, fills the
' remaining item fields, relinks headers and footers through Word_FixHeaders, and then merges
' meeting, document, agency and meeting-group data. Item fields are filled per section, including
' each existing header and footer. Option Compare Text makes the string operators here, such as
' the <> test against "Normal", case-insensitive.
Option Compare Text

Imports System.Windows.Forms
Imports Microsoft.Office
Imports Microsoft.Office.Interop

Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports M2Common
Imports M2Common.DB_1_0
Imports LMCSClient
Imports MinuteTraqGP
Imports PresentationLayer
Imports Tallerio.MediaManager.SDK
Imports ceTe.BelleTor.PageElements
Imports ceTe.BelleTor

Imports System.Reflection
Imports System.Runtime.InteropServices.Marshal
Imports MinutesItemType = M2Common.MinutesItemType


Partial Module WordUtil

#Region " Word - Merge "

  ''' <summary>
  ''' Sets LinkToPrevious on one header and retries when Word throws. It makes 10 attempts in total,
  ''' pausing through Word_CatchUp(100) after each failure, and rethrows the exception from the
  ''' tenth failure.
  ''' </summary>
  Private Sub Word_HeaderLinkToPrevious(oHeader As Word.HeaderFooter)
    Dim cRetries As Integer = 10
    While cRetries > 0
      Try
        ' workaround a word bug:
        ' http://forums.microsoft.com/TechNet/ShowPost.aspx?PostID=8375&SiteID=1
        ' setting LinkToPrevious = true does the same thing as copying and pasting the range
        oHeader.LinkToPrevious = True
      Catch ex As Exception
        ' Failures count down from 10. When the count reaches 0, the loop stops retrying and the
        ' last exception is rethrown.
        cRetries -= 1
        If cRetries = 0 Then
          Throw ex
        End If
        ' A short pause before the next attempt gives Word time to finish its pending work.
        Word_CatchUp(100)
        Continue While
      End Try
      ' Reached only when the assignment succeeded, so one success ends the loop.
      Exit While
    End While
  End Sub

  ''' <summary>
  ''' Make sure headers between the sections are linked
  ''' </summary>
  Public Sub Word_FixHeaders(ByVal oDoc As Word.Document, Optional iStartingSection As Integer = 1)
    'Note: we dont mulltithread headers for simplicity since the document should be concatenated after word_mergmeeting
    '      and by then we know there is < MAX_THREADS sections

    'old way of doing it, first section starts the document didnt move it intro temp doc
    If oDoc.Sections.Count - iStartingSection > 0 Then
      ' The section-count test above uses the value before this clamp. For example, 2 sections
      ' from section 1 gives 2 - 1 = 1, so it runs. 1 section from section 1 gives 0, so nothing
      ' happens.
      If iStartingSection < 1 Then iStartingSection = 1

      ' The loop stops one short of the last section, which is handled separately below. For
      ' example, 4 sections from section 1 clears and links sections 1 to 3. The starting section
      ' is cleared here too, before the last section's content is pasted into it.
      For i As Integer = iStartingSection To oDoc.Sections.Count - 1
        Word_CatchUp(100)

        Dim oSection As Microsoft.Office.Interop.Word.Section = oDoc.Sections(i)
        oSection.PageSetup.DifferentFirstPageHeaderFooter = 0
        oSection.PageSetup.OddAndEvenPagesHeaderFooter = 0

        ' Existing header text is deleted before linking, so no leftover content remains once the
        ' section inherits from the previous one.
        For Each oHeader As Word.HeaderFooter In oSection.Headers
          If oHeader.Exists Then
            oHeader.Range.Delete()
          End If
          oHeader.LinkToPrevious = True
        Next
        For Each oFooter As Word.HeaderFooter In oSection.Footers
          If oFooter.Exists Then
            oFooter.Range.Delete()
          End If
          oFooter.LinkToPrevious = True
        Next
      Next i

      ' The starting section receives the last section's headers, footers and page setup. Every
      ' section after it links back, so the whole document shows the last section's layout.
      Dim oFirstSection As Word.Section = oDoc.Sections(iStartingSection)
      Dim oLastSection As Word.Section = oDoc.Sections.Last

      Call Word_CopySectionProperties(oLastSection, oFirstSection)

      oLastSection.PageSetup.DifferentFirstPageHeaderFooter = 0
      oLastSection.PageSetup.OddAndEvenPagesHeaderFooter = 0
      Call Word_FixCommandNotAvailableBug(oDoc)
      ' Only the primary header and footer of the last section are linked. Its first-page and
      ' even-page flags were switched off just above.
      oLastSection.Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).LinkToPrevious = True
      oLastSection.Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).LinkToPrevious = True

      ' Trims the paragraphs at the end of the whole document once the sections are fixed.
      Call Word_TrimEndParagraphs(oDoc.Content)
    End If
  End Sub

  ''' <summary>
  ''' Copies the headers, footers and page setup info from oSource to oDest
  ''' </summary>
  Public Sub Word_CopySectionProperties(oSource As Word.Section, oDest As Word.Section)

    ' The first-page and odd/even flags are copied before the header contents, so the destination
    ' uses the same header layout as the source.
    oDest.PageSetup.DifferentFirstPageHeaderFooter = oSource.PageSetup.DifferentFirstPageHeaderFooter
    oDest.PageSetup.OddAndEvenPagesHeaderFooter = oSource.PageSetup.OddAndEvenPagesHeaderFooter

    ' Each of the three header kinds and three footer kinds goes through Range.Copy and Paste, so
    ' the system clipboard is overwritten with the last footer copied.
    oSource.Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Copy()
    oDest.Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Paste()
    oSource.Headers(Word.WdHeaderFooterIndex.wdHeaderFooterFirstPage).Range.Copy()
    oDest.Headers(Word.WdHeaderFooterIndex.wdHeaderFooterFirstPage).Range.Paste()
    oSource.Headers(Word.WdHeaderFooterIndex.wdHeaderFooterEvenPages).Range.Copy()
    oDest.Headers(Word.WdHeaderFooterIndex.wdHeaderFooterEvenPages).Range.Paste()
    oSource.Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Copy()
    oDest.Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Paste()
    oSource.Footers(Word.WdHeaderFooterIndex.wdHeaderFooterFirstPage).Range.Copy()
    oDest.Footers(Word.WdHeaderFooterIndex.wdHeaderFooterFirstPage).Range.Paste()
    oSource.Footers(Word.WdHeaderFooterIndex.wdHeaderFooterEvenPages).Range.Copy()
    oDest.Footers(Word.WdHeaderFooterIndex.wdHeaderFooterEvenPages).Range.Paste()


    ' Word_CopyPageSetup copies the two header flags again, along with sizes, margins, trays and
    ' orientation.
    Call Word_CopyPageSetup(oSource, oDest)

  End Sub

  ''' <summary>
  ''' Copies page-setup values one property at a time from oSource to oDest. The paper size and
  ''' orientation are assigned after the explicit height and width.
  ''' </summary>
  Public Sub Word_CopyPageSetup(oSource As Word.Section, oDest As Word.Section)
    oDest.PageSetup.PageHeight = oSource.PageSetup.PageHeight
    oDest.PageSetup.PageWidth = oSource.PageSetup.PageWidth

    oDest.PageSetup.PaperSize = oSource.PageSetup.PaperSize
    oDest.PageSetup.TopMargin = oSource.PageSetup.TopMargin
    oDest.PageSetup.LeftMargin = oSource.PageSetup.LeftMargin
    oDest.PageSetup.BottomMargin = oSource.PageSetup.BottomMargin
    oDest.PageSetup.RightMargin = oSource.PageSetup.RightMargin
    oDest.PageSetup.MirrorMargins = oSource.PageSetup.MirrorMargins
    oDest.PageSetup.DifferentFirstPageHeaderFooter = oSource.PageSetup.DifferentFirstPageHeaderFooter
    oDest.PageSetup.OddAndEvenPagesHeaderFooter = oSource.PageSetup.OddAndEvenPagesHeaderFooter
    oDest.PageSetup.HeaderDistance = oSource.PageSetup.HeaderDistance
    oDest.PageSetup.FooterDistance = oSource.PageSetup.FooterDistance
    oDest.PageSetup.Gutter = oSource.PageSetup.Gutter
    oDest.PageSetup.GutterPos = oSource.PageSetup.GutterPos
    oDest.PageSetup.GutterStyle = oSource.PageSetup.GutterStyle
    oDest.PageSetup.FirstPageTray = oSource.PageSetup.FirstPageTray
    oDest.PageSetup.OtherPagesTray = oSource.PageSetup.OtherPagesTray
    oDest.PageSetup.Orientation = oSource.PageSetup.Orientation
    oDest.PageSetup.SectionStart = oSource.PageSetup.SectionStart
    oDest.PageSetup.SuppressEndnotes = oSource.PageSetup.SuppressEndnotes
  End Sub

  Public Sub Word_GenerateSeparator(ByVal oRange As Word.Range, ByVal Style As Word.WdLineStyle, ByVal iWidth As Word.WdLineWidth)
    ' Adds a paragraph at the range. The paragraph's bottom border then draws the separator line
    ' in the given style and width.
    oRange.InsertParagraph()
    With oRange.Paragraphs.Last.Borders(Word.WdBorderType.wdBorderBottom)
      .LineStyle = Style
      .LineWidth = iWidth
    End With
  End Sub


  Public Function Word_GetInsertRange(oDoc As Word.Document) As Word.Range
    Dim oInsertRange As Word.Range = oDoc.Content
    ' If the "Templates" marker is found, content is inserted at the start of the range
    ' Word_FindHTML leaves in oInsertRange.
    If Word_FindHTML(oInsertRange, "Templates", Nothing) Then

      oInsertRange.Collapse(Word.WdCollapseDirection.wdCollapseStart)
      Return oInsertRange
    Else
      ' Without the marker, the insertion point is the end of the document's last paragraph.
      oInsertRange = oDoc.Paragraphs.Last.Range
      ' collapse to the end
      oInsertRange.Collapse(Word.WdCollapseDirection.wdCollapseEnd)
      Return oInsertRange
    End If
  End Function


  ''' <summary>
  ''' recurses up in case te Range object is a child of a larger range, like the footer, header, sections
  ''' </summary>
  Public Function Word_GetDocument(ByVal oRange As Object) As Word.Document
    ' oRange is late-bound, so any Word object with a Parent can be passed. The chain is walked
    ' upward until a Document appears.
    Try
      While Not oRange Is Nothing
        If TypeOf oRange Is Word.Document Then
          Return DirectCast(oRange, Word.Document)
        End If
        ' If an object in the chain has no usable Parent, the exception is swallowed and the
        ' function returns Nothing. It also returns Nothing when the chain ends without reaching a
        ' Document.
        oRange = oRange.Parent
      End While
    Catch ex As Exception
    End Try
    Return Nothing
  End Function

  Public Sub Word_RemoveWordStyles(oDoc As Word.Document)
    Dim aStyleRanges As New ArrayList
    For Each oStyle As Word.Style In oDoc.Styles
      ' Under Option Compare Text, "normal" or "NORMAL" is excluded as well. IndexOf on the next
      ' line is a .NET method, so its "Char" test stays case-sensitive.
      If oStyle.InUse AndAlso oStyle.NameLocal <> "Normal" Then
        ' AndAlso binds tighter than OrElse. Every in-use paragraph style is therefore taken, but
        ' a character style only when its name contains "Char". A character style named "Heading 1
        ' Char" qualifies, while one named "Emphasis" does not.
        If oStyle.Type = Word.WdStyleType.wdStyleTypeParagraph OrElse oStyle.Type = Word.WdStyleType.wdStyleTypeCharacter AndAlso oStyle.NameLocal.IndexOf("Char") >= 0 Then
          aStyleRanges.AddRange(Word_FindStyle(oDoc, oStyle))
        End If
      End If
    Next
    ' Ranges for all the qualifying styles are gathered first and replaced afterwards in a single
    ' call.
    Call Word_ReplaceStyles(oDoc, aStyleRanges)
  End Sub

  Private Sub Word_ReplaceStyles(oDoc As Word.Document, aStyleRanges As ArrayList)

    ' Paragraph formatting is applied to every collected range before any character formatting is
    ' applied.
    For Each oStyleRange As Word_StyleRange In aStyleRanges
      oStyleRange.FormatParagraphRange()
    Next

    For Each oStyleRange As Word_StyleRange In aStyleRanges
      oStyleRange.FormatCharRange()
    Next

  End Sub

  Private Function GetAllItems(oAgendaMinutesItem As System.Data.DataRow) As System.Data.DataRow()
    ' A missing row gives an empty array rather than Nothing.
    If oAgendaMinutesItem Is Nothing Then
      Return New System.Data.DataRow() {}
    End If

    Dim oDB As DB = M2Common.Util.GetDB(oAgendaMinutesItem)
    ' A null ResolutionID becomes 0 through Nz, so the filter then matches items whose
    ' ResolutionID is 0.
    Dim lResID As Long = CType(M2Common.Util.Nz(oAgendaMinutesItem("ResolutionID"), 0), Long)

    Dim aItems() As System.Data.DataRow
    If TypeOf oAgendaMinutesItem Is AgendaItemRow Then
      ' Takes every item in the same agenda that shares the resolution, ordered by Sort. AgendaID
      ' 12 with ResolutionID 5 gives the filter "AgendaID=12 AND ResolutionID = 5".
      aItems = oDB.AgendaItem.Select("AgendaID=" & oAgendaMinutesItem("AgendaID") & " AND ResolutionID = " & lResID, "Sort")
    ElseIf TypeOf oAgendaMinutesItem Is MinutesItemRow Then
      aItems = oDB.MinutesItem.Select("MinutesID=" & oAgendaMinutesItem("MinutesID") & " AND ResolutionID = " & lResID, "Sort")
    Else
      ' A row of any other type yields Nothing, not an empty array.
      aItems = Nothing
    End If
    Return aItems
  End Function

  Private Sub GenerateResolutionPrintout(oDoc As Word.Document, oResolution As M2Common.DB_1_0.ResolutionRow, oAgendaMinutesItem As System.Data.DataRow, oMeeting As M2Common.DB_1_0.MeetingRow, fShowProgress As Boolean)
    Dim aItems() As System.Data.DataRow = GetAllItems(oAgendaMinutesItem)
    ' The rows come back ordered by Sort, so the item with the highest Sort replaces the one
    ' passed in.
    If M2Common.Util.Empty(aItems) = False Then
      ' use the last one for properties
      oAgendaMinutesItem = aItems(aItems.Length - 1)
    End If

    ' merge resolution

    Call Word_MergeResolution(oDoc, oResolution, oMeeting, oAgendaMinutesItem)
    If fShowProgress Then
      Main.App.MainForm.ProgressJobUpdate(60)
    End If

    ' merge item        
    Dim oInsert As Word.Range = oDoc.Content


    ' Each ItemRepeat block found is copied once per item, and each copy is merged with that
    ' item's data.
    While (Word_FindHTML(oInsert, "ItemRepeat", Nothing))
      For Each oAgendaMinutesItemLoop As System.Data.DataRow In aItems
        Dim oRange As Word.Range = Word_DuplicateHTMLContent(oInsert)
        Call Word_MergeAgendaMinutesItem(oResolution, oDoc, oRange, oAgendaMinutesItemLoop, oMeeting)
      Next
      ' The template block is removed after its copies are made, leaving only the merged copies.
      oInsert.Delete()
    End While

    ' A null range means the whole document is merged, headers and footers included, using the
    ' single item chosen above.
    Call Word_MergeAgendaMinutesItem(oResolution, oDoc, Nothing, oAgendaMinutesItem, oMeeting)
    If fShowProgress Then
      Main.App.MainForm.ProgressJobUpdate(70)
    End If

    ' ok, now fix the headers since the document is merged.
    ' this does much more that just being a formality, it formats the header/footers so that
    ' its faster to generate the header/footers.
    Call Word_FixHeaders(oDoc)
    If fShowProgress Then
      Main.App.MainForm.ProgressJobUpdate(80)
    End If

    ' merge it into the document
    Call Word_MergeMeeting(oDoc, oMeeting)

    ' merge other info into header/footer
    Call Word_MergeDocumentInfo(oDoc)

    ' merge agency info
    Call Word_MergeAgencyInfo(oDoc)
    ' The meeting group comes from the resolution when there is no meeting, and from the meeting's
    ' DepartmentID otherwise.
    If oMeeting Is Nothing Then
      Call Word_MergeMeetingGroupInfo(oDoc, oResolution.MeetingGroupID)
    Else
      Call Word_MergeMeetingGroupInfo(oDoc, oMeeting.DepartmentID)
    End If

    If fShowProgress Then
      Main.App.MainForm.ProgressJobUpdate(90)
    End If


    Call Word_TrimEndParagraphs(oDoc.Content)
  End Sub

  ''' <summary>
  ''' Chooses the merge by row type and by whether a range was given. A range limits the merge to
  ''' that copied block, and Nothing means the whole document.
  ''' </summary>
  Public Sub Word_MergeAgendaMinutesItem(oResolution As M2Common.DB_1_0.ResolutionRow, oDoc As Word.Document, ByVal oRange As Word.Range, oAgendaMinutesItem As System.Data.DataRow, oMeeting As M2Common.DB_1_0.MeetingRow)
    If oAgendaMinutesItem Is Nothing Then
      If oRange Is Nothing Then
        ' With no item and no range, the motion is merged with an empty number. The agenda-item
        ' fields across the document are then filled with their empty values.
        Call Word_MergeMotion(oDoc, String.Empty, MinutesItemType.ResolutionAdoption, Data.Cache.Util.GetLegiFileType(oResolution), Data.Cache.Util.GetMeetingGroupID(oMeeting), False, Nothing)
        Call Word_MergeAgendaItem(oDoc, Nothing)
      Else
        ' A repeated block with no item behind it is deleted rather than left unfilled.
        oRange.Delete()
      End If

    ElseIf TypeOf oAgendaMinutesItem Is AgendaItemRow Then
      Dim oItem As AgendaItemRow = oAgendaMinutesItem
      If oRange Is Nothing Then
        ' The agenda-item branch passes the resolution's first and second sponsors. The
        ' minutes-item branch passes the minutes row as the last argument instead.
        Call Word_MergeMotion(oDoc, Data.Cache.Util.GetResolutionTypeAndNum(oResolution, True), MinutesItemType.ResolutionAdoption, Data.Cache.Util.GetLegiFileType(oResolution), Data.Cache.Util.GetResolutionSponsor(oResolution, 1), Data.Cache.Util.GetResolutionSponsor(oResolution, 2), Data.Cache.Util.GetMeetingGroupID(oItem), False, Nothing)
        Call Word_MergeAgendaItem(oDoc, oItem)
      Else
        Call Word_MergeMotion(oRange, Data.Cache.Util.GetResolutionTypeAndNum(oResolution, True), MinutesItemType.ResolutionAdoption, Data.Cache.Util.GetLegiFileType(oResolution), Data.Cache.Util.GetResolutionSponsor(oResolution, 1), Data.Cache.Util.GetResolutionSponsor(oResolution, 2), Data.Cache.Util.GetMeetingGroupID(oItem), False, Nothing)
        Call Word_MergeAgendaItem(oDoc, oRange, oItem, Nothing)
      End If

    ElseIf TypeOf oAgendaMinutesItem Is MinutesItemRow Then
      Dim oItem As MinutesItemRow = oAgendaMinutesItem
      If oRange Is Nothing Then
        Call Word_MergeMotion(oDoc, Data.Cache.Util.GetResolutionTypeAndNum(oResolution, True), MinutesItemType.ResolutionAdoption, Data.Cache.Util.GetLegiFileType(oResolution), Data.Cache.Util.GetMeetingGroupID(oItem), False, oItem)
        Call Word_MergeMinutesItem(oDoc, oItem)
      Else
        Call Word_MergeMotion(oRange, Data.Cache.Util.GetResolutionTypeAndNum(oResolution, True), MinutesItemType.ResolutionAdoption, Data.Cache.Util.GetLegiFileType(oResolution), Data.Cache.Util.GetMeetingGroupID(oItem), False, oItem)
        Call Word_MergeMinutesItem(oDoc, oRange, oItem, Nothing)
      End If

    Else
      ' Any other row type leaves the whole document untouched, and only a given range is deleted.
      If Not oRange Is Nothing Then
        oRange.Delete()
      End If
    End If
  End Sub

  Public Sub Word_MergeAgendaItem(ByVal oDoc As Word.Document, oItem As AgendaItemRow)
    ' A section's Range excludes its headers and footers, so each existing header and footer is
    ' merged separately, one section at a time.
    For Each oSection As Word.Section In oDoc.Sections
      Call Word_MergeAgendaItem(oDoc, oSection.Range, oItem, Nothing)

      For Each oHeader As Word.HeaderFooter In oSection.Headers
        ' Headers or footers that don't exist are skipped rather than merged.
        If oHeader.Exists Then
          Call Word_MergeAgendaItem(oDoc, oHeader.Range, oItem, Nothing)
        End If
      Next
      For Each oFooter As Word.HeaderFooter In oSection.Footers
        If oFooter.Exists Then
          Call Word_MergeAgendaItem(oDoc, oFooter.Range, oItem, Nothing)
        End If
      Next

    Next
  End Sub

  Public Sub Word_MergeAgendaItem(ByVal oDoc As Word.Document, ByVal oRange As Word.Range, ByVal oItem As AgendaItemRow, InsertTemplatePath As String)

    ' Inserting a template reads oItem.AgendaItemID for the bookmark, so a template path needs a
    ' non-null item.
    If InsertTemplatePath IsNot Nothing Then
      Call Word_InsertBestTemplate(oRange, New AgendaOrMinutesItem(oItem, Data.Cache), InsertTemplatePath)
      Call Word_AddBookmark(oDoc, oRange, "AgendaItem", oItem.AgendaItemID)
    End If

    ' merge item description
    If oItem Is Nothing OrElse oItem.DoNotNumber Then
      ' remove numbering field
      Call Word_ReplaceText(oRange, "{OutlineNum}.", String.Empty)
      ' The literal "{OutlineNum}." text was already removed together with its trailing period. A
      ' line "{OutlineNum}. Budget" becomes "Budget", and these calls clear any remaining fields.
      Call Word_ReplaceField(oRange, "OutlineNum", String.Empty)
      Call Word_ReplaceField(oRange, "OutlineNumFull", String.Empty)
    Else
      Call Word_ReplaceField(oRange, "OutlineNum", MTUtil.GetOutlineNum(oItem))
      Call Word_ReplaceField(oRange, "OutlineNumFull", MTUtil.GetOutlineNumFull(oItem, ".", True))
    End If

    If oItem Is Nothing OrElse oItem.IsStartNull Then
      ' A missing start time is filled with the fixed date literal, not with an empty string.
      Call Word_ReplaceField(oRange, "ItemStart", #1/2/0001#)
    Else
      Call Word_ReplaceField(oRange, "ItemStart", oItem.Start)
    End If
    If oItem Is Nothing OrElse oItem.IsDurationNull Then
      Call Word_ReplaceField(oRange, "ItemDuration", #1/2/0001#)
    Else
      ' Duration is divided by 60 with integer division, which drops the remainder. A Duration of
      ' 150 shows as "2 min.".
      Call Word_ReplaceField(oRange, "ItemDuration", (oItem.Duration \ 60) & " min.")
    End If
    If oItem Is Nothing OrElse oItem.IsTitleNull Then
      ' special case for resolution adoption items
      If Not oItem Is Nothing AndAlso oItem.MinutesItemTypeID = MinutesItemType.ResolutionAdoption Then
        ' An untitled resolution-adoption item borrows its resolution's title. The title is
        ' cleared when no resolution is found.
        Dim oRes As M2Common.DB_1_0.ResolutionRow = Data.Cache.Resolution.FindByResolutionID(oItem.ResolutionID)
        If Not oRes Is Nothing Then
          ' Line breaks in the title become spaces. "Budget\r\nAmendment" is filled in as "Budget
          ' Amendment".
          Dim sTitle As String = oRes.Title.Replace(vbCrLf, " ")
          Call Word_ReplaceField(oRange, "ItemTitle", sTitle)
        Else
          Call Word_ReplaceField(oRange, "ItemTitle", String.Empty)
        End If
      Else
        Call Word_ReplaceField(oRange, "ItemTitle", String.Empty)
      End If

    Else
      Call Word_ReplaceField(oRange, "ItemTitle", oItem.Title)
    End If

    ' Item comments are merged only when both the file format and the file data are present.
    ' Otherwise the comments are merged with Nothing.
    If oItem Is Nothing OrElse oItem.IsFileFormatNull OrElse oItem.IsFileDataNull Then
      Call Word_MergeItemComments(oRange, Nothing, Nothing)
    Else
      Call Word_MergeItemComments(oRange, oItem.FileFormat, oItem.FileData)
    End If
    ' With no tag, both tag fields are replaced with Nothing. Otherwise they get the tag name and
    ' description, with "" as the fallback.
    If oItem Is Nothing OrElse oItem.IsTagIDNull Then
      Call Word_ReplaceFieldEx(oRange, "ItemTag", Nothing, False)
      Call Word_ReplaceFieldEx(oRange, "ItemTagDescription", Nothing, False)
    Else
      Call Word_ReplaceFieldEx(oRange, "ItemTag", Data.Cache.Util.GetTagName(oItem.TagID, ""), False)
      Call Word_ReplaceFieldEx(oRange, "ItemTagDescription", Data.Cache.Util.GetTagDescription(oItem.TagID, False, ""), False)
    End If
  End Sub

  ''' <summary>
  ''' Applies the range overload to each section's body and to each existing header and footer, the
  ''' same way as the agenda version.
  ''' </summary>
  Public Sub Word_MergeMinutesItem(ByVal oDoc As Word.Document, oItem As MinutesItemRow)
    For Each oSection As Word.Section In oDoc.Sections
      Call Word_MergeMinutesItem(oDoc, oSection.Range, oItem, Nothing)

      For Each oHeader As Word.HeaderFooter In oSection.Headers
        If oHeader.Exists Then
          Call Word_MergeMinutesItem(oDoc, oHeader.Range, oItem, Nothing)
        End If
      Next
      For Each oFooter As Word.HeaderFooter In oSection.Footers
        If oFooter.Exists Then
          Call Word_MergeMinutesItem(oDoc, oFooter.Range, oItem, Nothing)
        End If
      Next
    Next
  End Sub

  ''' <summary>
  ''' Follows the same field rules as the agenda-item range overload but reads the minutes row. With
  ''' a template path it bookmarks the range as "MinutesItem" using MinutesItemID.
  ''' </summary>
  Public Sub Word_MergeMinutesItem(ByVal oDoc As Word.Document, ByVal oRange As Word.Range, ByVal oItem As MinutesItemRow, InsertTemplatePath As String)
    If InsertTemplatePath IsNot Nothing Then
      Call Word_InsertBestTemplate(oRange, New AgendaOrMinutesItem(oItem, Data.Cache), InsertTemplatePath)
      ' As in the agenda version, this reads MinutesItemID, so oItem must not be Nothing when a
      ' template path is given.
      Call Word_AddBookmark(oDoc, oRange, "MinutesItem", oItem.MinutesItemID)
    End If

    ' merge item description
    If oItem Is Nothing OrElse oItem.DoNotNumber Then
      ' remove numbering field
      Call Word_ReplaceText(oRange, "{OutlineNum}.", String.Empty)
      Call Word_ReplaceField(oRange, "OutlineNum", String.Empty)
      Call Word_ReplaceField(oRange, "OutlineNumFull", String.Empty)
    Else
      Call Word_ReplaceField(oRange, "OutlineNum", MTUtil.GetOutlineNum(oItem))
      Call Word_ReplaceField(oRange, "OutlineNumFull", MTUtil.GetOutlineNumFull(oItem, ".", True))
    End If

    If oItem Is Nothing OrElse oItem.IsStartNull Then
      Call Word_ReplaceField(oRange, "ItemStart", #1/2/0001#)
    Else
      Call Word_ReplaceField(oRange, "ItemStart", oItem.Start)
    End If
    If oItem Is Nothing OrElse oItem.IsDurationNull Then
      Call Word_ReplaceField(oRange, "ItemDuration", #1/2/0001#)
    Else
      ' Same integer division as in the agenda version, so any remainder under 60 is dropped.
      Call Word_ReplaceField(oRange, "ItemDuration", (oItem.Duration \ 60) & " min.")
    End If
    If oItem Is Nothing OrElse oItem.IsTitleNull Then
      ' special case for resolution adoption items
      If Not oItem Is Nothing AndAlso oItem.MinutesItemTypeID = MinutesItemType.ResolutionAdoption Then
        ' An untitled resolution-adoption minutes item shows its resolution's title, with line
        ' breaks turned into spaces.
        Dim oRes As M2Common.DB_1_0.ResolutionRow = Data.Cache.Resolution.FindByResolutionID(oItem.ResolutionID)
        If Not oRes Is Nothing Then
          Dim sTitle As String = oRes.Title.Replace(vbCrLf, " ")
          Call Word_ReplaceField(oRange, "ItemTitle", sTitle)
        Else
          Call Word_ReplaceField(oRange, "ItemTitle", String.Empty)
        End If
      Else
        Call Word_ReplaceField(oRange, "ItemTitle", String.Empty)
      End If

    Else
      Call Word_ReplaceField(oRange, "ItemTitle", oItem.Title)
    End If

    If oItem Is Nothing OrElse oItem.IsFileFormatNull OrElse oItem.IsFileDataNull Then
      Call Word_MergeItemComments(oRange, Nothing, Nothing)
    Else
      Call Word_MergeItemComments(oRange, oItem.FileFormat, oItem.FileData)
    End If
    ' Tag fields follow the same rule as in the agenda version, with Nothing when no tag is set.
    If oItem Is Nothing OrElse oItem.IsTagIDNull Then
      Call Word_ReplaceFieldEx(oRange, "ItemTag", Nothing, False)
      Call Word_ReplaceFieldEx(oRange, "ItemTagDescription", Nothing, False)
    Else
      Call Word_ReplaceFieldEx(oRange, "ItemTag", Data.Cache.Util.GetTagName(oItem.TagID, ""), False)
      Call Word_ReplaceFieldEx(oRange, "ItemTagDescription", Data.Cache.Util.GetTagDescription(oItem.TagID, False, ""), False)
    End If
  End Sub

#End Region

End Module
