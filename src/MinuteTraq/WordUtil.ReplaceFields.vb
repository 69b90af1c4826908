Option Compare Text
Option Explicit On

Imports M2Common
Imports System.Text.RegularExpressions
Imports Microsoft.Office.Interop.Word
Imports Word = Microsoft.Office.Interop.Word

Partial Module WordUtil

#Region "WordText"


    Public Sub Word_ReplaceField(ByVal oRange As Word.Range, ByVal Field As String, ByVal Value As String)
        Dim oFieldRange As Word.Range
        Dim FindText As Object
        Dim MatchCase As Object
        Dim MatchWholeWord As Object
        Dim MatchWildcards As Object
        Dim MatchSoundsLike As Object
        Dim MatchAllWordForms As Object
        Dim Forward As Object
        Dim Wrap As Object
        Dim Format As Object
        Dim ReplaceWith As Object
        Dim Replace As Object
        Dim MatchKashida As Object
        Dim MatchDiacritics As Object
        Dim MatchAlefHamza As Object
        Dim MatchControl As Object
        Dim oFind As Word.Find
        If Value Is Nothing Then Value = String.Empty
        ' Only non-empty text under 255 characters with no CRLF takes the Word Find/Replace path.
        ' Empty, longer or multi-line values fall through to the field parser below, which can
        ' also delete the field.
        If Value.Length > 0 _
        AndAlso Value.Length < 255 _
        AndAlso Value.IndexOf(vbCrLf) < 0 Then
            oFind = oRange.Find
            'find text
            FindText = "{" & Field & "}"

            'match case
            MatchCase = False

            'match whole word only
            MatchWholeWord = True
            'match wildcards
            MatchWildcards = System.Reflection.Missing.Value
            'match sounds-like
            MatchSoundsLike = System.Reflection.Missing.Value
            'match all word forms
            MatchAllWordForms = System.Reflection.Missing.Value
            'forward
            Forward = True
            'wrap
            Wrap = System.Reflection.Missing.Value
            'format
            Format = System.Reflection.Missing.Value
            'replace with
            ReplaceWith = Value

            'replace
            Replace = Word.WdReplace.wdReplaceAll
            'match kashida
            MatchKashida = System.Reflection.Missing.Value
            'match diacritics
            MatchDiacritics = System.Reflection.Missing.Value
            'match Alef Hamza
            MatchAlefHamza = System.Reflection.Missing.Value
            'match control characters
            MatchControl = System.Reflection.Missing.Value
            'Perform the find And replace 
            oFind.Execute(Replace:=Replace,
                         FindText:=FindText,
                         MatchCase:=MatchCase,
                         MatchWholeWord:=MatchWholeWord,
                         MatchWildcards:=MatchWildcards,
                         MatchSoundsLike:=MatchSoundsLike,
                         MatchAllWordForms:=MatchAllWordForms,
                         Forward:=Forward,
                         Wrap:=Wrap,
                         Format:=Format,
                         ReplaceWith:=ReplaceWith,
                         MatchKashida:=MatchKashida,
                         MatchDiacritics:=MatchDiacritics,
                         MatchAlefHamza:=MatchAlefHamza,
                         MatchControl:=MatchControl)
            Value = CStr(ReplaceWith)
            Exit Sub
        End If

        'Rather than using a Word Find/Replace or Execute, use our own 
        'parser to find each field.
        'This allows deleting fields and keeping orphaned punctuation/white-space.
        oFieldRange = oRange.Duplicate
        Do While Word_FindField(oFieldRange, Field, Value.Length = 0)
            If Value.Length = 0 Then
                'Delete Field but leave the rest of the paragraph
                oFieldRange.Delete()
            Else
                'replace text
                oFieldRange.Text = Value
            End If
            'This makes sure the range returned by Find() always is extended to the end of the FindText
            oFieldRange.End = oRange.End
        Loop
    End Sub


    Public Sub Word_ReplaceField(ByVal oRange As Word.Range, ByVal Field As String, ByVal Value As Date)
        Dim Token As String
        Dim oFieldRange As Word.Range

        ' Plain {Field} occurrences are handled first by the string overload. The {Field:format}
        ' variants are handled by the loop below.
        If Util.IsValidDate(Value) Then
            Call Word_ReplaceField(oRange, Field, Value.ToShortDateString)
        Else
            Call Word_ReplaceField(oRange, Field, String.Empty)
        End If

        oFieldRange = oRange.Duplicate
        With oFieldRange.Find
            ' Braces are wildcard operators in Word, so they are escaped here. The asterisk
            ' matches the format text between the colon and the closing brace.
            .Text = "\{" & Field & ":*\}"
            .Forward = True
            .MatchCase = False
            .MatchWildcards = True
            ' wdFindStop keeps the search from wrapping past the end of the range.
            .Wrap = Word.WdFindWrap.wdFindStop

            Do While .Execute()
                'extract the date format (within {Field:format})
                If Util.IsValidDate(Value) Then
                    Token = oFieldRange.Text
                    ' Keeps the text after the first colon, then drops the closing brace. For
                    ' example, "{Date:dd/MM}" yields the format "dd/MM"; a colon inside the
                    ' format, as in "HH:mm", survives because only the first colon is used.
                    Token = Token.Substring(Token.IndexOf(":") + 1)
                    Token = Token.Substring(0, Token.Length - 1)
                    oFieldRange.Text = Util.FormatEx(Value.ToString(Token))
                Else
                    ' With no valid date, the formatted field is deleted. If its paragraph held
                    ' nothing else but whitespace, the whole paragraph goes with it, so no blank
                    ' line is left behind.
                    Call Word_ExtendRangeToEmptyParagraph(oFieldRange)
                    oFieldRange.Delete()
                End If
                'This makes sure the range returned by Find() always is extended to the end of the FindText
                oFieldRange.End = oRange.End
            Loop
        End With
    End Sub


    Public Sub Word_ReplaceField(ByVal oDoc As Word.Document, ByVal Field As String, ByVal Value As Long)
        Call Word_ReplaceField(oDoc, Field, CStr(Value))
    End Sub


    Public Sub Word_ReplaceField(ByVal oDoc As Word.Document, ByVal Field As String, ByVal Value As String)
        ' Nothing becomes empty, which deletes the field rather than leaving it in place.
        If Value Is Nothing Then Value = String.Empty
        Word_CatchUp()

        'Header/Footer fields may not appear in main document
        For Each oSection As Word.Section In oDoc.Sections
            ' A header linked to the previous section shares its text. Once the field is replaced
            ' there, later passes over that header find nothing.
            Call Word_ReplaceField(oSection.Range, Field, Value)
            For Each oHeader As Word.HeaderFooter In oSection.Headers
                If oHeader.Exists Then Call Word_ReplaceField(oHeader.Range, Field, Value)
            Next oHeader
            For Each oFooter As Word.HeaderFooter In oSection.Footers
                If oFooter.Exists Then Call Word_ReplaceField(oFooter.Range, Field, Value)
            Next oFooter
        Next oSection
    End Sub


    Public Sub Word_ReplaceFieldEx(ByVal oDoc As Word.Document, ByVal Field As String, ByVal Value As Object)
        If Value Is Nothing Then Value = String.Empty
        Word_CatchUp()

        'Header/Footer fields may not appear in main document
        For Each oSection As Word.Section In oDoc.Sections
            Call Word_ReplaceFieldEx(oSection.Range, Field, Value, False)
            For Each oHeader As Word.HeaderFooter In oSection.Headers
                If oHeader.Exists Then Call Word_ReplaceFieldEx(oHeader.Range, Field, Value, False)
            Next oHeader
            For Each oFooter As Word.HeaderFooter In oSection.Footers
                If oFooter.Exists Then Call Word_ReplaceFieldEx(oFooter.Range, Field, Value, False)

            Next oFooter
        Next oSection
    End Sub


    Public Sub Word_ReplaceField(ByVal oDoc As Word.Document, ByVal Field As String, ByVal Value As Date)
        Word_CatchUp()

        'Header/Footer fields may not appear in main document
        For Each oSection As Word.Section In oDoc.Sections
            Call Word_ReplaceField(oSection.Range, Field, Value)
            For Each oHeader As Word.HeaderFooter In oSection.Headers
                If oHeader.Exists Then Call Word_ReplaceField(oHeader.Range, Field, Value)
            Next oHeader
            For Each oFooter As Word.HeaderFooter In oSection.Footers
                If oFooter.Exists Then Call Word_ReplaceField(oFooter.Range, Field, Value)
            Next oFooter
        Next oSection
    End Sub

#End Region

#Region "WordImage"


    Public Sub Word_ReplaceImages(ByVal oDoc As Word.Document, ByVal Field As String, ByVal Path As String)
        'Replace the picture
        'Alt Text of Image must match {Field} in template
        For Each oPicture As Word.Shape In oDoc.Sections.First.Headers(WdHeaderFooterIndex.wdHeaderFooterPrimary).Shapes.Cast(Of Word.Shape).ToList()
            Call Word_ReplaceImages(oDoc.Shapes, oPicture, Field, Path)
        Next oPicture
        'Replace the pictures in the document too in case the user has placed a graphic in the document
        Dim aDocShapes As New System.Collections.Generic.List(Of Word.Shape)
        For Each oPicture As Word.Shape In oDoc.Shapes
            aDocShapes.Add(oPicture)
        Next oPicture
        For Each oPicture As Word.Shape In aDocShapes
            Call Word_ReplaceImages(oDoc.Shapes, oPicture, Field, Path)
        Next oPicture
    End Sub

    Private Sub Word_ReplaceImages(ByVal oShapes As Word.Shapes, ByVal oShape As Word.Shape, ByVal Field As String, ByVal Path As String)
        Dim oNewImage As Word.Shape
        ' Field is matched as a substring of the Alt Text, case-sensitively, so "Logo" also
        ' matches Alt Text "{Logo2}".
        If oShape IsNot Nothing _
        AndAlso oShape.AlternativeText IsNot Nothing _
        AndAlso oShape.AlternativeText.IndexOf(Field) >= 0 Then
            Do
                Call Word_CatchUp()
                Try
                    ' The new picture takes the old shape's position, size and anchor.
                    ' PickUp/Apply then copies the old shape's formatting onto it, so this must
                    ' happen before the old shape is deleted.
                    oNewImage = Nothing
                    oNewImage = oShapes.AddPicture(Path, LinkToFile:=False, SaveWithDocument:=True, Left:=oShape.Left, Top:=oShape.Top, Width:=oShape.Width, Height:=oShape.Height, Anchor:=oShape.Anchor)
                    oShape.PickUp()
                    oNewImage.Apply()
                    oShape.Delete()
                Catch ex As Exception
                    Select Case MsgBox("An error occurred trying to merge an image into the Word document." & vbCrLf & ex.Message & vbCrLf & vbCrLf & "To Retry merging the image, click Yes. To Skip the image, click No.", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "Error Merging Image")
                        Case MsgBoxResult.Yes
                            If oNewImage IsNot Nothing Then oNewImage.Delete()
                            Continue Do
                        Case MsgBoxResult.No
                            Exit Sub
                        Case MsgBoxResult.Cancel
                            Throw ex
                        Case Else
                            Exit Sub
                    End Select
                End Try
                ' The loop repeats only through Continue Do; a successful replacement leaves here.
                Exit Sub
            Loop
        End If
    End Sub

#End Region

    Public Sub Word_FixSelectionBug(ByVal oDoc As Word.Document)
        '----Fix a silly bug in Word - that might not be a bug
        oDoc.Content.Select()
        ' Leaves the cursor collapsed at the start of the document.
        oDoc.ActiveWindow.Selection.Collapse(Direction:=Word.WdCollapseDirection.wdCollapseStart)
        Word_CatchUp()
    End Sub

    Public Sub Word_FixCommandNotAvailableBug(ByVal oDoc As Word.Document)
        ' Blocks the calling thread for two seconds without pumping messages, unlike Word_CatchUp.
        System.Threading.Thread.Sleep(2000)                                  'Wait 2 seconds longer for Command To be available
    End Sub

    ''' <summary>
    ''' MillisecondsWait is not used. The routine yields the time slice and pumps pending window
    ''' messages so Word and the UI can process queued work.
    ''' </summary>
    Public Sub Word_CatchUp(Optional ByVal MillisecondsWait As Integer = 100)
        ' wait a la Word :)
        System.Threading.Thread.Sleep(0)
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Public Sub Word_CleanAndInsertDocument(ByVal oRange As Word.Range, ByVal aData() As Byte, ByVal sFileFormat As String, ByVal UseStyle As Boolean, ByVal DefaultStyle As String)
        Dim sFileTemp As String
        'Save resource to file
        sFileTemp = Main.Data.CreateTempFile
        Util.WriteBinaryFile(sFileTemp, aData)
        Try
            'Insert the document
            Call Word_CleanAndInsertDocument(oRange, sFileTemp, sFileFormat, UseStyle, DefaultStyle)
        Finally
            ' The temp file is removed even if the insert throws. A failed delete is swallowed so
            ' it cannot hide the insert's own exception.
            If IO.File.Exists(sFileTemp) Then
                Try
                    IO.File.Delete(sFileTemp)
                Catch ex As Exception
                End Try
            End If
        End Try
    End Sub


    Public Sub Word_CleanAndInsertDocument(ByVal oRange As Word.Range, ByVal sPath As String)
        Dim oDoc As Word.Document = Nothing
        Dim oContent As Word.Range

        Dim sFileTemp As String = Nothing
        Dim oSection As Word.Section

        Dim oHeader As Word.HeaderFooter
        Dim oFooter As Word.HeaderFooter
        Try
            'Always modify a copy of the file, not the original
            sFileTemp = Main.Data.CreateTempFile
            ' Overwrite must be True, because File.Copy throws if the destination already exists.
            IO.File.Copy(sPath, sFileTemp, True)
            oDoc = Main.App.WordOpenDocument(sFileTemp, "Temporary MinuteTraq File", True, True)

            'Remove Headers and Footers
            For Each oSection In oDoc.Sections
                ' Headers and footers are emptied in the copy, so only body content reaches the
                ' target. The source file is never opened.
                For Each oHeader In oSection.Headers
                    If oHeader.Exists Then
                        oHeader.Range.Delete()
                    End If
                Next
                For Each oFooter In oSection.Footers
                    If oFooter.Exists Then
                        oFooter.Range.Delete()
                    End If
                Next
            Next

            'Copy entire contents
            oContent = oDoc.Content
            With oContent
                ' WholeStory widens the range to the entire main story before copying.
                .WholeStory()
                .Copy()

                Call Word_PasteAndFormat(oContent, oRange)
            End With

            Try
                ' Clearing the clipboard can fail while another process holds it; that failure is
                ' ignored, since the insert already happened.
                Call System.Windows.Forms.Clipboard.SetDataObject(String.Empty)
            Catch
            End Try

        Finally
            If oDoc IsNot Nothing Then
                ' The cast to _Document is needed because Document exposes both a Close method and
                ' a Close event.
                Call CType(oDoc, Word._Document).Close(SaveChanges:=False)
            End If
            oDoc = Nothing
            If IO.File.Exists(sFileTemp) Then
                Try
                    IO.File.Delete(sFileTemp)
                Catch ex As Exception
                End Try
            End If
        End Try
    End Sub

    Public Sub Word_CopyRange(ByVal oSrc As Word.Range, ByVal oDest As Word.Range)
        '----CutAndPaste a range from one document to another
        If oSrc.Start <> oSrc.End Then
            '----Select current item and copy to clipboard
            oSrc.Copy()
            '----Paste contents of clipboard to target document
            Call Word_PasteAndFormat(oSrc, oDest)
            '----Empty the clipboard
            Try
                Call System.Windows.Forms.Clipboard.SetDataObject(String.Empty)
            Catch
            End Try
        End If
    End Sub

#Region "Word Ranges"


    Public Sub Word_ExtendRangeToEmptyParagraph(ByVal oRange As Word.Range)
        '----Find paragraph containing this range
        Dim oParagraph As Word.Paragraph
        Dim oParagraphRange As Word.Range
        Dim sText As String

        '----Check for no paragraphs
        oParagraph = oRange.Paragraphs.First
        If oParagraph IsNot Nothing Then
            oParagraphRange = oParagraph.Range.Duplicate
            ' Covers ranges spanning several paragraphs, from the start of the first to the end of
            ' the last, including its paragraph mark.
            oParagraphRange.End = oRange.Paragraphs.Last.Range.End

            sText = oParagraphRange.Text
            ' Removes every occurrence of the range text, leaving the rest of the paragraph. For
            ' example, "  {Date:d}" plus its paragraph mark leaves only whitespace, so the range
            ' grows to the whole paragraph and a later Delete removes the line.
            sText = sText.Replace(oRange.Text, String.Empty)

            '----check if nothing else in the paragraph except for range text
            '----(Must also check for a page break)
            If sText.IndexOf(vbFormFeed) < 0 Then
                '----TRIM THE STRING OF ALL WHITESPACE
                If sText.Trim.Length = 0 Then
                    '----the paragraph is empty...Extend range to cover paragraph
                    oRange.SetRange(oParagraphRange.Start, oParagraphRange.End)
                End If
            End If
        End If
    End Sub


    Public Sub Word_ExtendRangeToParagraph(ByVal oRange As Word.Range)
        '----Find paragraph containing this range
        Dim oFirstParagraph As Word.Paragraph
        Dim oLastParagraph As Word.Paragraph

        '----Check for no paragraphs
        oFirstParagraph = oRange.Paragraphs.First
        oLastParagraph = oRange.Paragraphs.Last
        If (oFirstParagraph IsNot Nothing) AndAlso (oLastParagraph IsNot Nothing) Then
            oRange.SetRange(oFirstParagraph.Range.Start, oLastParagraph.Range.End)
        End If
    End Sub


    Public Sub Word_ExtendRangeToPrevParagraph(ByVal oRange As Word.Range)
        '----Expand current range to cover previous paragraph
        oRange.MoveStart(Unit:=Word.WdUnits.wdParagraph, Count:=-1)
    End Sub

    Public Sub Word_TrimParagraphs(ByVal oRange As Word.Range)
        Call Word_TrimStartParagraphs(oRange)
        Call Word_TrimEndParagraphs(oRange)
    End Sub

    Public Sub Word_TrimStartParagraphs(ByVal oRange As Word.Range)
        'Delete all blank paragraphs from the start of the given range
        Dim iStart As Long
        Dim iEnd As Long
        Dim i As Integer
        Dim oPara As Word.Paragraph

        iStart = oRange.Start
        iEnd = iStart

        ' Walks forward until the first non-blank paragraph. iEnd ends up at the end of the last
        ' leading blank paragraph, including its mark. If every paragraph is blank, the whole
        ' range is deleted.
        For i = 1 To oRange.Paragraphs.Count
            oPara = oRange.Paragraphs.Item(i)
            If Not Word_IsParagraphBlank(oPara) Then
                '----Found non-blank line...exit
                Exit For
            End If
            '----Must include \r as part of section to delete
            iEnd = oPara.Range.End
        Next i
        If iEnd > iStart Then
            Call Word_DeleteSubRange(oRange, iStart, iEnd)
        End If
    End Sub

    Public Sub Word_TrimEndParagraphs(ByVal oRange As Word.Range)
        'Delete all blank paragraphs from the end of the given range
        Dim iStart As Long
        Dim iEnd As Long
        Dim i As Integer
        Dim oPara As Word.Paragraph

        iEnd = oRange.End
        iStart = iEnd

        ' Mirror of the start trim: walks backward, and iStart ends up at the start of the first
        ' trailing blank paragraph.
        For i = oRange.Paragraphs.Count To 1 Step -1
            oPara = oRange.Paragraphs.Item(i)
            If Not Word_IsParagraphBlank(oPara) Then
                '----Found non-blank line...exit
                Exit For
            End If
            '----Must include \r as part of section to delete
            iStart = oPara.Range.Start
        Next i
        If iStart < iEnd Then
            Call Word_DeleteSubRange(oRange, iStart, iEnd)
        End If
    End Sub

    Public Function Word_IsParagraphBlank(ByVal oParagraph As Word.Paragraph) As Boolean
        If oParagraph Is Nothing Then
            Return False
        ElseIf oParagraph.Range.Text.Trim.Length > 0 Then
            Return False
        End If
        Return True
    End Function

#End Region

#Region "Word Styling"

    Public Sub Word_AssignStyle(ByVal oRange As Word.Range, ByVal StyleName As String, ByVal MaintainEndChars As Integer)
        '----Do not extend the range of the style
        oRange.End = (oRange.End - MaintainEndChars)
        Call Word_AssignStyle(oRange, StyleName)
        oRange.End = (oRange.End + MaintainEndChars)
    End Sub


    Public Sub Word_AssignStyle(ByVal oRange As Word.Range, ByVal StyleName As String, ByVal DefaultStyle As String)
        If Word_StyleExists(oRange, StyleName) Then
            Call Word_AssignStyle(oRange, StyleName)
        ElseIf DefaultStyle IsNot Nothing Then
            Call Word_AssignStyle(oRange, DefaultStyle)
        End If
    End Sub

    Public Function Word_IsNormalStyle(ByVal oStyle As Word.Style) As Boolean
        If oStyle Is Nothing Then
            Return True
        ElseIf oStyle.BuiltIn AndAlso oStyle.NameLocal = "Normal" Then
            Return True
        Else
            Return False
        End If
    End Function


    Public Function Word_StyleExists(ByVal oRange As Word.Range, ByVal Style As Style) As Boolean
        If Style Is Nothing Then
            Return False
        Else
            Return Word_StyleExists(oRange, Style.NameLocal)
        End If
    End Function


    Public Function Word_StyleExists(ByVal oRange As Word.Range, ByVal StyleName As String) As Boolean
        '----Use ONLY for Custom Styles...will not discover Built-In styles with >255 chars
        Dim oStyle As Word.Style
        Dim oDoc As Word.Document

        If StyleName Is Nothing Then
            Return False
        End If

        oDoc = Word_GetDocument(oRange)
        If oDoc Is Nothing Then
            Return False
        End If

        Try
            oStyle = oDoc.Styles.Item(StyleName)
        Catch ex As System.Runtime.InteropServices.COMException
            Return False
        End Try
        If oStyle Is Nothing Then
            Return False
        End If
        Return True
    End Function

#End Region

#Region "Word Range & Object Deletion"


    Public Sub Word_InsertHyperlink(ByVal oRange As Word.Range, ByVal sAddress As String, ByVal sText As String)
        '----Insert a hyperlink at this location
        Dim oHyperlink As Word.Hyperlink

        oHyperlink = oRange.Hyperlinks.Add(Anchor:=oRange, Address:=sAddress, TextToDisplay:=sText)
        ' Extends the range over the new hyperlink, so callers can continue inserting after it.
        oRange.End = oHyperlink.Range.End
    End Sub

    Public Sub Word_DeleteSubRange(ByVal oRange As Word.Range, ByVal iStart As Long, ByVal iEnd As Long)
        '----Set the range
        Dim oTempRange As Word.Range

        ' An empty or inverted span deletes nothing.
        If iStart >= iEnd Then
            Exit Sub
        End If

        oTempRange = oRange.Duplicate
        ' CInt throws OverflowException for positions above Integer.MaxValue.
        oTempRange.SetRange(CInt(iStart), CInt(iEnd))
        '----Delete section bounded by sections
        Call Word_DeleteSectionsFromRange(oTempRange)
        oTempRange.Delete()
    End Sub

    Public Sub Word_DeleteSectionsFromRange(ByVal oRange As Word.Range)
        '----Delete any section breaks AFTER the first section, but may need to delete section attributes first
        Dim oPrevSection As Word.Section
        Dim i As Integer
        Dim oSection As Word.Section
        Dim oHeader As Word.HeaderFooter
        Dim oFooter As Word.HeaderFooter
        Dim oParagraph As Word.Paragraph

        ' A range within a single section has no breaks to remove, so this does nothing.
        If oRange.Sections.Count > 1 Then
            oPrevSection = oRange.Sections.First
            For i = 2 To oRange.Sections.Count
                oSection = oRange.Sections.Item(i)

                ' Word_CopyPageSetup is given the first section of the range together with each
                ' later section before any break is removed.
                Call Word_CopyPageSetup(oPrevSection, oSection)
                '----Before deleting a section..fix everything preceding it
                For Each oHeader In oSection.Headers
                    If oHeader.Exists Then
                        '----Only fix if the previous section is not linked to the (self) preceding section - ie, will destroy link
                        If Not oHeader.LinkToPrevious Then
                            ' Only headers with their own content are emptied and relinked;
                            ' headers already linked to the previous section need no change.
                            oHeader.Range.Delete()
                            Call Word_HeaderLinkToPrevious(oHeader)
                        End If
                    End If
                Next
                For Each oFooter In oSection.Footers
                    If oFooter.Exists Then
                        If Not oFooter.LinkToPrevious Then
                            oFooter.Range.Delete()
                            Call Word_HeaderLinkToPrevious(oFooter)
                        End If
                    End If
                Next
            Next

            For Each oParagraph In oRange.Paragraphs
                ' Only paragraphs whose entire text is a single chr(12) break are deleted. Breaks
                ' sharing a paragraph with other text stay.
                If oParagraph.Range.Text = vbFormFeed Then
                    oParagraph.Range.Delete()
                End If
            Next
        End If
    End Sub

#End Region

End Module
