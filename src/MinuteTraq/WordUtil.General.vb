Option Compare Text

Imports Word = Microsoft.Office.Interop.Word
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.IO
Imports M2Common
Imports System.Runtime.InteropServices
Imports M2Common.DB_1_0

Partial Module WordUtil
#Region "Globals"
#End Region

#Region "General Word Functions"
    Private Sub Word_GenerateFinancialImpactDetailsTable(ByVal oRange As Word.Range, ByVal oResolution As M2Common.DB_1_0.ResolutionRow)
        If oResolution.FinImpAffectsBudget Then
            'Get all of the ResolutionBudgetLineRows - we will manually create the table since 
            'the results will vary based on Word version, as well as the agency settings
            Dim oResolutionBudgetLines As M2Common.DB_1_0.ResolutionBudgetLineRow() = oResolution.GetResolutionBudgetLineRows

            If oResolutionBudgetLines.Length = 0 Then
                oRange.Text = "Budget is affected, but details are not available."
            Else
                'Clear out the current text in the range
                If oRange.Characters.Count > 0 Then oRange.Delete()

                'Add a table to the range
                Dim oTable As Word.Table = oRange.Tables.Add(oRange, oResolutionBudgetLines.Length + 1, 4)
                Dim oTableRow As Word.Row

                'Add a header row first
                oTableRow = oTable.Rows.First
                oTableRow.Cells.Item(1).Range.Text = "Source"
                oTableRow.Cells.Item(2).Range.Text = "Memo"
                oTableRow.Cells.Item(3).Range.Text = "Amount"
                oTableRow.Cells.Item(4).Range.Text = "Timing"

                For Each oResolutionBudgetLine As M2Common.DB_1_0.ResolutionBudgetLineRow In oResolutionBudgetLines
                    ' Rows are filled in array order, one step past the header each time.
                    oTableRow = oTableRow.Next

                    'Source
                    oTableRow.Cells.Item(1).Range.Text = Main.Data.Cache.Util.GetBudgetSource(oResolutionBudgetLine.BudgetSourceID, "Unknown", " · ")

                    'Memo (show empty string when there's no data instead of "Unknown")
                    If Not oResolutionBudgetLine.IsMemoNull Then oTableRow.Cells.Item(2).Range.Text = oResolutionBudgetLine.Memo

                    'Amount
                    oTableRow.Cells.Item(3).Range.Text = oResolutionBudgetLine.Amount.ToString("C")
                    oTableRow.Cells.Item(3).Range.Paragraphs.First.Alignment = Word.WdParagraphAlignment.wdAlignParagraphRight

                    'Timing
                    oTableRow.Cells.Item(4).Range.Text = oResolutionBudgetLine.Timing.ToString("M/d/yyyy")
                    oTableRow.Cells.Item(4).Range.Paragraphs.First.Alignment = Word.WdParagraphAlignment.wdAlignParagraphRight
                Next

                'Change the table's font to a smaller size
                oTable.Range.Font.Size = 8

                'Set the table's borders
                oTable.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleSingle
                oTable.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleSingle

                'Format the header row text as bold and centered
                oTable.Rows.First.Range.Paragraphs.Alignment = Word.WdParagraphAlignment.wdAlignParagraphCenter
                oTable.Rows.First.Range.Font.Bold = True

                'Fit the table to the window by autofitting everything except the Memo
                oTable.Columns.Item(4).AutoFit()
                oTable.Columns.Item(3).AutoFit()
                oTable.Columns.Item(1).AutoFit()
                oTable.AutoFitBehavior(Word.WdAutoFitBehavior.wdAutoFitWindow)
            End If
        Else
            ' Clears the placeholder range so nothing is shown when the budget is not affected.
            oRange.Text = String.Empty
        End If
    End Sub

    Public Sub Word_GenerateCheckBox(ByVal oRange As Word.Range, ByVal fChecked As Boolean, Optional ByVal dSize As Single = 0)
        'Add the proper character into the range and set it to Centered
        If fChecked Then
            ' These characters are meant to be drawn in Wingdings. The font change below applies
            ' only to the range's first character, so the range should be empty when this is
            ' called.
            oRange.InsertAfter("þ")
        Else
            oRange.InsertAfter("¨")
        End If
        oRange.Paragraphs.First.Alignment = Word.WdParagraphAlignment.wdAlignParagraphCenter

        'Change the character's font to Wingdings
        oRange.Characters.First.Font.Name = "Wingdings"

        'Set the character width
        If dSize > 0 Then oRange.Characters.First.Font.Size = dSize
    End Sub

    Private Function GetVoteResultsForVoteRecord(ByVal iType As MinuteTraqMisc.Enums.MinutesItemType, ByVal oLegiFileType As M2Common.DB_1_0.LegiFileTypeRow, Optional ByVal oItem As M2Common.DB_1_0.MinutesItemRow = Nothing) As M2Common.DB_1_0.VoteResultRow()

        'Should the vote result be restricted to this particular Minutes Item? 
        If Not oItem Is Nothing Then iType = oItem.MinutesItemTypeID
        ' CByte throws an OverflowException if the item type value is above 255. Example result:
        ' "(Cancelled = False) And (Inactive = False) And (MinutesItemTypeID=3) AND
        ' (LegiFileTypeID = 7)".
        Dim sRowFilter As String = "(Cancelled = False) And (Inactive = False) And (MinutesItemTypeID=" & CByte(iType) & ")"

        If Not oLegiFileType Is Nothing Then
            sRowFilter += " AND (LegiFileTypeID = " & oLegiFileType.LegiFileTypeID & ")"
        End If

        'If this is an initiative, and we have an initiative, then get the first VoteRecord from the results, 
        'or the selected VoteRecord
        'Supports a selected vote result being saved, and then not appearing or changing in the merge fields
        If Not oItem Is Nothing AndAlso Not oItem.IsVoteResultIDNull Then
            ' Because this is an OR, the saved vote result is returned even if it is cancelled,
            ' inactive, or of another item type or file type.
            sRowFilter = "(" & sRowFilter & ") OR (VoteResultID = " & oItem.VoteResultID & ")"
        End If

        ' Rows come back ordered by the Sort column, so callers taking the first row get the
        ' lowest Sort value.
        Return DirectCast(Main.Data.Cache.VoteResult.Select(sRowFilter, "Sort"), M2Common.DB_1_0.VoteResultRow())
    End Function

    Public Function ParseNameCondenseOption(ByVal sFormat As String) As NameCondenseOption
        If M2Common.Util.Empty(sFormat) Then
            Return NameCondenseOption.Default
        ElseIf sFormat.IndexOf("AlwaysCondense") >= 0 Then
            Return NameCondenseOption.AlwaysCondense
        ElseIf sFormat.IndexOf("NeverCondense") >= 0 Then
            Return NameCondenseOption.NeverCondense
        ElseIf sFormat.IndexOf("TitleLastName") >= 0 Then
            Return NameCondenseOption.TitleLastName
        Else
            Return NameCondenseOption.Default
        End If
    End Function
#End Region

#Region "Merge Functions"
    Public Class MergeFileData
        Public FilePath As String
        Public FileData() As Byte
        Public FileFormat As String
        Public Style As String  'Style of the document to be merged, if applicable

        Public Sub New(ByVal oRow As DataRow, ByVal FileDataCol As String, ByVal FileFormatCol As String, ByVal sStyle As String, Optional ByVal Path As String = Nothing)
            'Get the FileFormat before anything else, as we need it regardless of the 
            'FileData or file Path
            If Not oRow.IsNull(FileFormatCol) Then FileFormat = CType(oRow(FileFormatCol), String)

            'Get the FileData, if any
            If Not oRow.IsNull(FileDataCol) Then
                ' Stored bytes take priority; the Path argument is used only when the data column
                ' is null.
                FileData = CType(oRow(FileDataCol), Byte())
            Else
                FilePath = Path
            End If

            'Get the Style, if any
            Style = sStyle

            'If we have no FileData and no Path, then clear the FileFormat
            If M2Common.Util.Empty(FileData) AndAlso M2Common.Util.Empty(Me.FilePath) Then
                ' With neither bytes nor a path there is nothing to merge, so the format is
                ' dropped and IsEmpty becomes True.
                FileFormat = Nothing
            End If
        End Sub

        Public ReadOnly Property IsPath() As Boolean
            Get
                ' True only when there are no bytes but there is a path, so stored bytes always
                ' take priority over a path.
                Return M2Common.Util.Empty(FileData) AndAlso Not M2Common.Util.Empty(FilePath)
            End Get
        End Property

        Public ReadOnly Property IsEmpty() As Boolean
            Get
                ' AndAlso binds tighter than OrElse, so this reads as: no format, or (no bytes and
                ' no path).
                Return M2Common.Util.Empty(FileFormat) OrElse M2Common.Util.Empty(FileData) AndAlso M2Common.Util.Empty(FilePath)
            End Get
        End Property
    End Class

    Public Class MergeLookupList
        Private mfDateType As Boolean = False
        Public LookupList As System.Collections.Hashtable

        Public Sub New(ByVal aApprovals() As M2Common.DB_1_0.ResolutionApprovalRow, ByVal LoadDates As Boolean)
            'Load the lookup list
            LookupList = New Hashtable

            'Loop through the ResolutionApprovalRows and collect the data
            For Each oApproval As M2Common.DB_1_0.ResolutionApprovalRow In aApprovals

                'Get the Approval Name
                Dim sApprovalName As String = Main.Data.Cache.Util.GetResolutionApprovalName(oApproval, "Not Available", False)

                'Have we already loaded this Approval Name? If not, add the data. If we have, then check if this is the first outcome (based on Status), and if it is, then add it. Otherwise ignore.
                If Not LookupList.ContainsKey(sApprovalName) OrElse oApproval.ResolutionApprovalStatusID > M2Common.ResolutionApprovalStatus.Pending Then
                    ' In date mode the stored values mix Dates and String.Empty, so consumers of
                    ' GetValue must handle both types.
                    If LoadDates Then
                        'Set the flag for requesting dates instead of text
                        mfDateType = True

                        'Get either the Meeting Date, or the Activity Updated date
                        If oApproval.WorkItemTypeID = M2Common.WorkItemType.Meeting Then
                            'This is a Meeting, get the Meeting Date
                            If oApproval.MeetingRow Is Nothing Then
                                ' An empty string stands in for a missing meeting so that the key
                                ' still exists for Contains.
                                LookupList.Item(sApprovalName) = String.Empty
                            Else
                                LookupList.Item(sApprovalName) = oApproval.MeetingRow.MeetingDate
                            End If
                        Else
                            'This is either a Resolution or a ResolutionVersion
                            'Get the Activity Updated date
                            If oApproval.IsStatusUpdatedNull OrElse oApproval.ResolutionApprovalStatusID = M2Common.ResolutionApprovalStatus.Pending Then
                                LookupList.Item(sApprovalName) = String.Empty
                            Else
                                LookupList.Item(sApprovalName) = oApproval.StatusUpdated
                            End If
                        End If
                    Else
                        'We need to milk the Resolution Approval first from the Status column (for long text) and then from the Action column (for short text)
                        LookupList.Item(sApprovalName) = Main.Data.Cache.Util.GetResolutionApprovalStatusName(oApproval, "Not Available")
                    End If
                End If
            Next
        End Sub

        Public Function GetValue(ByVal Key As String) As Object
            ' Hashtable keys use the default comparer, so lookups are case-sensitive despite
            ' Option Compare Text. A missing key returns Nothing.
            Return LookupList.Item(Key)
        End Function

        Public Function Contains(ByVal Key As String) As Boolean
            Return LookupList.ContainsKey(Key)
        End Function
    End Class
#End Region

#Region "Word_StyleRange and Word_StyleParagraph"
    Partial Private Class Word_StyleRange
        Public Range As Word.Range
        Public Style As Word.Style
        Public StyleName As String

        Public Bold As Boolean
        Public Name As String
        Public Size As Long
        Public Italic As Boolean
        Public Color As Long
        Public Underline As Word.WdUnderline
        Public Superscript As Boolean
        Public Subscript As Boolean
        Public UnderlineColor As Word.WdColor
        Public StrikeThrough As Boolean
        Public DoubleStrikeThrough As Boolean
        Public Outline As Boolean
        Public Emboss As Boolean
        Public Shadow As Boolean
        Public Hidden As Boolean
        Public SmallCaps As Boolean
        Public AllCaps As Boolean
        Public Engrave As Boolean
        Public Spacing As Single
        Public Scaling As Integer
        Public Position As Integer
        Public Kerning As Single
        Public Animation As Word.WdAnimation

        Public ParAddSpaceBetweenFarEastAndAlpha As Boolean
        Public ParAddSpaceBetweenFarEastAndDigit As Boolean
        Public ParAlignment As Word.WdParagraphAlignment
        Public ParAutoAdjustRightIndent As Boolean
        Public ParBaseLineAlignment As Word.WdBaselineAlignment
        Public ParBordersAlwaysInFront As Boolean
        Public ParBordersDistanceFrom As Word.WdBorderDistanceFrom
        Public ParBordersDistanceFromBottom As Integer
        Public ParBordersDistanceFromLeft As Integer
        Public ParBordersDistanceFromRight As Integer
        Public ParBordersDistanceFromTop As Integer
        Public ParBordersEnable As Boolean
        Public ParBordersEnableFirstPageInSection As Boolean
        Public ParBordersEnableOtherPagesInSection As Boolean
        Public ParBordersInsideColor As Word.WdColor
        Public ParBordersInsideColorIndex As Word.WdColorIndex
        Public ParBordersInsideLineStyle As Word.WdLineStyle
        Public ParBordersInsideLineWidth As Word.WdLineWidth
        Public ParBordersJoinBorders As Boolean
        Public ParBordersOutsideColor As Word.WdColor
        Public ParBordersOutsideColorIndex As Word.WdColorIndex
        Public ParBordersOutsideLineStyle As Word.WdLineStyle
        Public ParBordersOutsideLineWidth As Word.WdLineWidth
        Public ParBordersShadow As Boolean
        Public ParBordersSurroundFooter As Boolean
        Public ParBordersSurroundHeader As Boolean
        Public ParCharacterUnitFirstLineIndent As Single
        Public ParCharacterUnitLeftIndent As Single
        Public ParCharacterUnitRightIndent As Single
        Public ParDisableLineHeightGrid As Boolean
        Public ParFirstLineIndent As Single
        Public ParHalfWidthPunctuationOnTopOfLine As Boolean
        Public ParHangingPunctuation As Boolean
        Public ParHyphenation As Boolean
        Public ParKeepTogether As Boolean
        Public ParKeepWithNext As Boolean
        Public ParLeftIndent As Single
        Public ParLineSpacing As Single
        Public ParLineSpacingRule As Word.WdLineSpacing
        Public ParLineUnitAfter As Single
        Public ParLineUnitBefore As Single
        Public ParNoLineNumber As Boolean
        Public ParOutlineLevel As Word.WdOutlineLevel
        Public ParPageBreakBefore As Boolean
        Public ParReadingOrder As Word.WdReadingOrder
        Public ParRightIndent As Single
        Public ParShadingBackgroundPatternColor As Word.WdColor
        Public ParShadingBackgroundPatternColorIndex As Word.WdColorIndex
        Public ParShadingForegroundPatternColor As Word.WdColor
        Public ParShadingForegroundPatternColorIndex As Word.WdColorIndex
        Public ParShadingTexture As Word.WdTextureIndex
        Public ParSpaceAfter As Single
        Public ParSpaceAfterAuto As Boolean
        Public ParSpaceBefore As Single
        Public ParSpaceBeforeAuto As Boolean
        Public ParWidowControl As Boolean
        Public ParWordWrap As Boolean
    End Class
#End Region

#Region "Enhanced Template Functions"
    Public Function Word_IsEnhancedTemplate(ByVal oDoc As Word.Document, ByVal iTemplateSetID As Integer, ByVal iVersion As M2Common.TemplateSetDocType, ByVal iType As M2Common.TemplateType) As Boolean
        Dim oTemplateSetItem As DB_1_0.TemplateSetItemRow = Main.Data.Cache.Util.GetTemplateSetItem(iTemplateSetID, iVersion, iType, 0)

        ' No template set item means the document is treated as a plain template.
        If oTemplateSetItem Is Nothing Then Return False

        Dim oTemplate As DB_1_0.TemplateRow = oTemplateSetItem.TemplateRow

        If oTemplate Is Nothing Then
            ' When no template row is linked, the document text is searched for the "<Templates>"
            ' marker, ignoring case.
            Return oDoc.Range.Find.Execute(FindText:="<Templates>", MatchCase:=False, MatchWholeWord:=False, Forward:=True, Replace:=False)
        Else
            Return (oTemplate.TemplateTypeID = M2Common.TemplateType.EnhancedTemplate)
        End If
    End Function

    Public Function Word_IsEnhancedTemplate(ByVal oDoc As Word.Document) As Boolean
        ' Find redefines the range it runs on to the match. Passing a duplicate keeps that change
        ' off any range the caller holds.
        Return Word_FindHTMLWithAttributes(oDoc.Content.Duplicate, "Templates", Nothing)
    End Function

    Public Sub Word_EnhancedTemplateOpen(ByVal oDoc As Word.Document, ByVal sPath As String, ByVal iVersion As M2Common.TemplateSetDocType, ByVal oMeeting As M2Common.DB_1_0.MeetingRow)
        ' Replaces any helper left from a previous open. Only one enhanced template can be active
        ' at a time, and Word_EnhancedTemplateClose must follow.
        CurrentEnhancedTemplateHelper = New EnhancedTemplateHelper(sPath, iVersion, oMeeting)
        CurrentEnhancedTemplateHelper.InsertBestOpeningTextTemplate(oDoc)
    End Sub
    Public Sub Word_EnhancedTemplateOpen(ByVal oDoc As Word.Document, ByVal sPath As String, ByVal iVersion As M2Common.TemplateSetDocType, ByVal oResolution As M2Common.DB_1_0.ResolutionRow)
        CurrentEnhancedTemplateHelper = New EnhancedTemplateHelper(sPath, oResolution)
        CurrentEnhancedTemplateHelper.InsertBestOpeningTextTemplate(oDoc)
    End Sub

    Public Sub Word_InsertBestTemplate(ByVal oRange As Word.Range, ByVal oItem As M2Common.AgendaOrMinutesItem, ByVal sTemplatePath As String)
        Dim bestTemplate As Word.Range = Nothing
        If Not CurrentEnhancedTemplateHelper Is Nothing Then
            bestTemplate = CurrentEnhancedTemplateHelper.GetBestTemplate(oItem)
        End If

        ' With no open helper or no matching template, the plain template file is inserted
        ' instead.
        If bestTemplate Is Nothing Then
            oRange.InsertFile(sTemplatePath)
        Else
            Word_CopyRange(bestTemplate, oRange)
        End If
    End Sub

    Public Sub Word_EnhancedTemplateClose(ByVal oDoc As Word.Document)

        ' Requires a prior Word_EnhancedTemplateOpen; with no helper this line throws a
        ' NullReferenceException.
        CurrentEnhancedTemplateHelper.InsertBestClosingTextTemplate(oDoc)
        CurrentEnhancedTemplateHelper.Close(oDoc)
        CurrentEnhancedTemplateHelper = Nothing

        'Find and remove any remaining Template flags.
        Dim oDocRange As Word.Range = oDoc.Content
        ' On success Find narrows oDocRange to the first match, so Delete removes only that marker
        ' and not the whole document.
        If Word_FindHTMLWithAttributes(oDocRange, "Templates", Nothing) Then
            oDocRange.Delete()
        End If
    End Sub

#End Region   'Enhanced Template Helper


#Region "Print To PDF with Word"
    Public Function Word_CanPrintToPDF(ByVal sPath As String) As Boolean
        Dim sFormat As String = M2Common.Util.GetFileFormat(sPath).ToLower()

        If sFormat = "doc" Or sFormat = "docx" Then
            ' PDF output via Word is allowed only when the Word major version is 14 or higher.
            Return (Main.App.WordVersion.Major >= 14)
        Else
            Return False
        End If
    End Function

    Public Function Word_PrintToPDF(ByVal sOriginalPath As String, ByVal sDestinationPath As String) As Boolean
        Dim sFormat As String = M2Common.Util.GetFileFormat(sOriginalPath).ToLower()

        If sFormat = "doc" Or sFormat = "docx" Then
            ' oDocument is declared As Object, so SaveAs2 is a late-bound call.
            Dim oDocument As Object = Main.App.WordOpenDocument(sOriginalPath, sOriginalPath, True, True)
            Try
                oDocument.SaveAs2(sDestinationPath, Word.WdSaveFormat.wdFormatPDF)
            Finally
                Main.App.WordCloseDocument(oDocument)
            End Try
        End If

        Return True
    End Function

#End Region


#Region "Word File Conversion"

    ''' <summary>
    ''' Try to convert the source file to the Word "docx" format.
    ''' </summary>
    ''' <param name="source"></param>
    ''' <param name="destination"></param>
    ''' <returns></returns>
    Public Function TryConvertToDocx(source As String, Optional destination As String = "") As Boolean
        Return TryConvertToBetweenWordFormats(source, Microsoft.Office.Interop.Word.WdSaveFormat.wdFormatDocument, destination)
    End Function


    ''' <summary>
    ''' Try to convert the source file to the Word "doc" format.
    ''' </summary>
    ''' <param name="source"></param>
    ''' <param name="destination"></param>
    ''' <returns></returns>
    Public Function TryConvertToDoc(source As String, Optional destination As String = "") As Boolean
        Return TryConvertToBetweenWordFormats(source, Microsoft.Office.Interop.Word.WdSaveFormat.wdFormatDocumentDefault, destination)
    End Function

    ''' <summary>
    ''' Try to convert the source file to the desired Word file format.
    ''' Currently this only supports "doc" and "docx" file formats.
    ''' </summary>
    ''' <param name="source"></param>
    ''' <param name="wordFormat">Microsoft.Office.Interop.Word.WdSaveFormat</param>
    ''' <param name="destination"></param>
    ''' <returns></returns>
    Public Function TryConvertToBetweenWordFormats(source As String, wordFormat As Integer, Optional destination As String = "") As Boolean
        'First assume success. That way if there is an exception we just need to set the return value
        'to false and then we do not need to duplicate the File.SetAttributes call.
        'If the destination is an empty string or null, then we will just do the conversion in a temporary
        'file and then move it back to the original location.
        Dim fSuccess As Boolean = True

        If TalraLix.M2Generator.DoesAgencySupportDocx AndAlso Not M2Common.Util.IsNullOrEmptyOrWhitespace(source) AndAlso File.Exists(source) Then
            Try
                ' This is True when no destination was given. In that case the conversion goes to
                ' a temp file, which then replaces the source.
                Dim fNoDestination = String.IsNullOrEmpty(destination)
                ' GetTempFileName creates a zero-byte file, so the existence check below passes.
                ' An explicit destination must already exist, or no conversion runs.
                Dim newLocation = If(fNoDestination, IO.Path.GetTempFileName(), destination)

                If IO.File.Exists(newLocation) Then
                    ' The format value picks the converter. Any other value skips conversion and
                    ' returns False.
                    If wordFormat = Microsoft.Office.Interop.Word.WdSaveFormat.wdFormatDocument Then
                        CydeVio.DocxConverter.DocxConverter.ConvertToDocx(source, newLocation)
                    ElseIf wordFormat = Microsoft.Office.Interop.Word.WdSaveFormat.wdFormatDocumentDefault Then
                        CydeVio.DocxConverter.DocxConverter.ConvertToDoc(source, newLocation)
                    Else
                        fSuccess = False
                    End If

                    ' The converted file takes the source's name and place only when no
                    ' destination was given.
                    If fSuccess AndAlso fNoDestination Then
                        IO.File.Delete(source)
                        IO.File.Move(newLocation, source)
                    End If
                Else
                    fSuccess = False
                End If
            Catch ex As Exception
                fSuccess = False
                ' Errors are logged and reported as False rather than rethrown.
                ex.ExLog(M2Common.MTErrorLevel.Error, True)
            End Try
        Else
            ' Without docx support, or with a missing or blank source, nothing is touched and the
            ' result is False.
            fSuccess = False
        End If

        Return fSuccess
    End Function
#End Region

End Module
