Imports System.IO
Imports Aspose.words
Imports Aspose.Words.Fields
Imports Aspose.Words.Drawing
Imports CydeVio.DocxConverter.Client

Imports M2Common
Imports M2Common.Model.Logic
Imports MinuteTraqMisc
Imports System.Text.RegularExpressions

Public Class Generator
    Implements IGenerator

#Region " Component Data "

    '6/17/2008 - Added public cons for <CMergeFieldPattern> and <CEncodedMergeFieldPattern> since PresLayer
    '            uses them also (PresLayer is where I wanted to put them but I'd have to change to PresLayer35
    '            DLL in OutlookExt project)
    Public Const CMergeFieldPattern As String = "{[^}]+}"
    ''' <summary>
    ''' The same field pattern with the braces URL-encoded as %7b and %7d, for field text taken
    ''' from encoded strings.
    ''' </summary>
    Public Const CEncodedMergeFieldPattern As String = "%7b[^}]+%7d"

    ''' <summary>
    ''' Shared across all instances. SetCommentOption changes it for every generator.
    ''' </summary>
    Public Shared EmbedComments As Boolean = False

    Private moDataCache As DB
    Private miDocType As TemplateSetDocType
    Private miDocumentID As Long
    Private miLegiFileTemplateID As Long
    Private miSupplementalReportTemplateId As Long
    Private msSupplementalReportTemplateName As String
    Private miPrintoutMeetingID As Long

    Private moDocument As Document
    Private moMergeFieldReplacer As MergeFieldReplacer
    Private moCurrentItem As AgendaOrMinutesItem
    Private moCurrentLetter As DB_1_0.LetterRow ' EnhancedTemplate

    Private moGenerateParams As GenerateParams

    ''' <summary>
    ''' Shared, so DebugKeepMergeFields set on one instance applies to all instances.
    ''' </summary>
    Private Shared mfKeepMergeFields As Boolean = False
    Private mfEnhancedTemplateHelperLoaded As Boolean

    Private moEnhancedTemplateHelper As EnhancedTemplateHelperNew = Nothing

    Private moTemplateSettings As TemplateSetSettings = Nothing

    Private moFileRetriever As MinuteTraqMisc.IGeneratorInterop

    Private mfIsPrintout As Boolean
    Private mfGeneratingMiniPacket As Boolean
    Private mfGeneratingAppendix As Boolean
    Private moCurrentLegalNotice As DB_1_0.LegalNoticeRow

#End Region

#Region "New PagePair Generation Code"

    Private mGenericModel As IPrintable = Nothing 'Holds a copy of a model for the GeneratePrintoutFromModel method

    ''' <summary>
    ''' This is a new method of generating a printout based on an object model rather than an XML dataset.
    ''' </summary>
    ''' <typeparam name="T">The class implemented by the model. The properties of the model represent the merge fields in the document.</typeparam>
    ''' <param name="model">The model that encapsulates all the data to be placed in the document.</param>
    ''' <param name="outputStream">A Stream instance to write the document to.</param>
    Public Overloads Function GeneratePrintoutFromModel(Of T As IPrintable)(model As T, outputStream As System.IO.Stream) As Boolean Implements IGenerator.GeneratePrintoutFromModel
        CleanUp()
        mGenericModel = model
        moDataCache = New DB
        MergeFieldReplacer.ProcessNode(Document)
        TrimEmptyEndParagraphs(Me.Document)
        AsposeHelper.RemoveSmartTags(Me.Document)
        If AsposeHelper.DocumentIsBlank(Me.Document) Then
            ' A blank document writes nothing to the stream and returns False.
            Return False
        Else
            ' Written in the binary Word 97-2003 format.
            Document.Save(outputStream, SaveFormat.Doc)
            Return True
        End If
    End Function

    Public Function GeneratePrintout(oGenerateParams As GenerateParams, iResolutionID As Long, iMeetingID As Integer, iTemplateID As Long, ds As DB,
                                  fIsMiniPacket As Boolean, fIsAppendix As Boolean, fIsWorkflowPrintout As Boolean,
                                  GeneratingFromAgenda As Boolean) As Aspose.Words.Document
        CleanUp()
        ' A printout has no document type of its own, so one left by an earlier agenda,
        ' minutes or letter run on this instance is cleared.
        miDocType = Nothing
        mfIsPrintout = True
        mfGeneratingMiniPacket = fIsMiniPacket
        mfGeneratingAppendix = fIsAppendix
        mfIsWorkflowPrintout = fIsWorkflowPrintout
        miPrintoutMeetingID = iMeetingID
        miDocumentID = iResolutionID
        miLegiFileTemplateID = iTemplateID

        moDataCache = ds
        moGenerateParams = oGenerateParams

        Dim r As DB_1_0.ResolutionRow = DataCache.Resolution.FindByResolutionID(iResolutionID)
        CurrentItem = New AgendaOrMinutesItem(r, DataCache, iMeetingID, GeneratingFromAgenda)

        If EnhancedTemplateHelper IsNot Nothing Then
            Dim nodes = InsertBestTemplate().OfType(Of CompositeNode).ToArray()
        End If

        If EnhancedTemplateHelper IsNot Nothing Then
            EnhancedTemplateHelper.Close(MergeFieldReplacer)
        End If

        ' The ItemRepeat block is expanded before the document-wide merge pass so each copy is
        ' filled with its own item. HandleRepeaterBlock restores CurrentItem afterwards.
        HandleRepeaterBlock()
        MergeFieldReplacer.ProcessNode(Document)
        RepeaterHelper.ProcessRepeaterBlocks(Me, MergeFieldReplacer)

        If EnhancedTemplateHelper IsNot Nothing Then
            Dim oParagraphNodes = Document.GetChildNodes(NodeType.Paragraph, True).ToArray()
            InsertInspectorComments(oParagraphNodes, EnhancedTemplateHelper.GetBestTemplate(CurrentItem))
        End If

        ' Trim empty beginning and ending paragraphs before processing the document...
        TrimEmptyBeginningParagraph(Document)
        TrimEmptyEndParagraphs(Me.Document)

        AsposeHelper.RemoveSmartTags(Document)

        ' 3/15/2012 - Added below to reset the footnote document setting (supposedly a bug in Aspose but better to clean it up
        ' myself here and not deal with the problem later -- from Aspose forum)
        AsposeHelperOld.FixFoonoteSettings(Document)

        Return Document

    End Function

#End Region

    Public Shared Sub PreviewGeneratePDF(wordPath As String, pdfPath As String)
        ' The shared flag limits license loading to the first call in the process.
        If Not mAppliedLicense Then
            mAppliedLicense = True
            Dim oLicense As New License()
            oLicense.SetLicense("Aspose.Total.lic")
        End If
        Dim m As New Document(wordPath)
        m.Save(pdfPath, SaveFormat.Pdf)
    End Sub

#Region " Properties and Methods "
    '*********************************************************************
    Public ReadOnly Property Document As Aspose.Words.Document
        Get
            ' Built once per generation. CleanUp clears it, so every entry point starts from a
            ' freshly loaded header template.
            If moDocument IsNot Nothing Then Return moDocument

            ' Every entry point must assign moDataCache before the first read of Document.
            If moDataCache Is Nothing Then Throw New Exception("This property is not available because the data set has not been loaded.")


            Dim dc As New License()
            dc.SetLicense("Aspose.Total.lic")

            moDocument = AsposeHelper.LoadDocument(HeaderTemplatePath)


            'Added check to see if we need to update any agency style settings on the document
            Dim oStdStyle As Style = moDocument.Styles.Item(StyleIdentifier.Normal)
            Dim sngLeftMargin As Single = CSng(Util.PointsToInches(moDocument.FirstSection.PageSetup.LeftMargin))
            Dim sngRightMargin As Single = CSng(Util.PointsToInches(moDocument.FirstSection.PageSetup.RightMargin))
            ' Margins are compared in inches against the agency default and only matter when
            ' global margins are on.
            Dim fNewMargins As Boolean = M2Common.Main.Master.AgencySettings.UseGlobalMargins AndAlso (sngLeftMargin <> Main.Master.AgencySettings.DefaultMargins OrElse sngRightMargin <> Main.Master.AgencySettings.DefaultMargins)
            Dim fRequiresStyleUpdates As Boolean = (oStdStyle.Font.Name <> Main.Master.AgencySettings.DefaultFontName OrElse oStdStyle.Font.Size <> Main.Master.AgencySettings.DefaultFontSize)
            Dim fUpdateLineSpacing As Boolean = (Main.Master.AgencySettings.DefaultLineSpacing > 0 AndAlso oStdStyle.ParagraphFormat.LineSpacing <> Main.Master.AgencySettings.DefaultLineSpacing) OrElse
                                                (Main.Master.AgencySettings.DefaultParagraphSpacingBefore >= 0 AndAlso oStdStyle.ParagraphFormat.SpaceBefore <> Main.Master.AgencySettings.DefaultParagraphSpacingBefore) OrElse
                                                (Main.Master.AgencySettings.DefaultParagraphSpacingAfter >= 0 AndAlso oStdStyle.ParagraphFormat.SpaceAfter <> Main.Master.AgencySettings.DefaultParagraphSpacingAfter)

            If fRequiresStyleUpdates Then
                oStdStyle.Font.Name = Main.Master.AgencySettings.DefaultFontName
                oStdStyle.Font.Size = Main.Master.AgencySettings.DefaultFontSize
                ' Reset so the block below runs only for a margin change. The font has already
                ' been applied.
                fRequiresStyleUpdates = False
            End If
            If fNewMargins Or fRequiresStyleUpdates Then
                'Oops, forgot an option for use global margins (this is why the margins shouldn't be in the template probably)
                If Main.Master.AgencySettings.UseGlobalMargins Then moDocument.FirstSection.PageSetup.LeftMargin = Util.InchesToPoints(Main.Master.AgencySettings.DefaultMargins)
                If Main.Master.AgencySettings.UseGlobalMargins Then moDocument.FirstSection.PageSetup.RightMargin = Util.InchesToPoints(Main.Master.AgencySettings.DefaultMargins)

                oStdStyle.Font.Name = Main.Master.AgencySettings.DefaultFontName
                oStdStyle.Font.Size = Main.Master.AgencySettings.DefaultFontSize
            End If
            If fUpdateLineSpacing Then
                If Main.Master.AgencySettings.DefaultLineSpacing > 0 Then
                    ' With LineSpacingRule.Multiple the value is in points, where 12 means one
                    ' line. A setting of 1.5 becomes 18.
                    oStdStyle.ParagraphFormat.LineSpacing = 12 * Main.Master.AgencySettings.DefaultLineSpacing 'Apparently, this one is measured in really twips (each line is 12)
                    oStdStyle.ParagraphFormat.LineSpacingRule = LineSpacingRule.Multiple
                End If
                If Main.Master.AgencySettings.DefaultParagraphSpacingBefore >= 0 Then oStdStyle.ParagraphFormat.SpaceBefore = Main.Master.AgencySettings.DefaultParagraphSpacingBefore
                If Main.Master.AgencySettings.DefaultParagraphSpacingAfter >= 0 Then oStdStyle.ParagraphFormat.SpaceAfter = Main.Master.AgencySettings.DefaultParagraphSpacingAfter
            End If

            ' If we are dealing with a printout, set the PDF filename in the document.
            ' This is recognized by our document converter and used to set the bookmarks
            ' for the PDF.
            If mfIsPrintout Then
                ' The title is used as the PDF bookmark name by the document converter. A
                ' printout uses type and number plus short title.
                moDocument.BuiltInDocumentProperties.Title = PrintoutRow.GetTypeAndNum() & " - " & PrintoutRow.ShortTitle
            Else
                'For all other documents (agenda/minutes) set the title to the title of the meeting.
                moDocument.BuiltInDocumentProperties.Title = MeetingRow.GetMeetingDescription("{MeetingGroupName} - {MeetingTypeName} - {MeetingDate:MMM d, yyyy h:mm tt}", Nothing)
            End If

            Return moDocument

        End Get
    End Property
    '*********************************************************************

    Friend ReadOnly Property EnhancedTemplateHelper As EnhancedTemplateHelperNew
        Get
            If mfEnhancedTemplateHelperLoaded Then Return moEnhancedTemplateHelper

            ' Loaded once per generation, and a Nothing result is cached too. CleanUp clears
            ' the flag so the next generation loads again.
            moEnhancedTemplateHelper = EnhancedTemplateHelperNew.Create(Document, Me)
            mfEnhancedTemplateHelperLoaded = True

            ' The first access has side effects. It applies custom properties and inserts the
            ' before-text template into the document, so the first read must come before any
            ' item is inserted.
            If moEnhancedTemplateHelper IsNot Nothing Then
                moEnhancedTemplateHelper.ApplyCustomProperties(Document)
                Dim bestBeforeTextTemplate = moEnhancedTemplateHelper.GetBestBeforeTextTemplate(MergeFieldReplacer)
                If bestBeforeTextTemplate IsNot Nothing Then
                    InsertNode(bestBeforeTextTemplate)
                End If
            End If

            Return moEnhancedTemplateHelper
        End Get
    End Property

    Public ReadOnly Property RollCallFormat() As RollCallFormat
        Get
            ' Letters, printouts and minutes all use the minutes roll call format.
            If GeneratingAgenda Then
                Return Main.Master.AgencySettings.AgendaRollCallFormat
            Else
                Return Main.Master.AgencySettings.MinutesRollCallFormat
            End If
        End Get
    End Property

    Public Property DebugKeepMergeFields() As Boolean
        Get
            Return mfKeepMergeFields
        End Get
        Set(value As Boolean)
            mfKeepMergeFields = value
        End Set
    End Property

    Public Function GetDocTypeForAppendix() As M2Common.TemplateSetDocType
        Return moGenerateParams.DocTypeForAppendix
    End Function

    ''' <summary>
    ''' This property returns a copy of the DB that is passed to the Generator when a document
    ''' is generated.
    ''' </summary>
    Public ReadOnly Property DataCache() As DB
        Get
            Return moDataCache
        End Get
    End Property

    ''' <summary>
    ''' This property provides access to the DBUtil attached to the contained DB.
    ''' </summary>
    Public ReadOnly Property DataCacheUtil() As DBUtil
        Get
            Return moDataCache.Util
        End Get
    End Property

    Public ReadOnly Property AgencySettings() As AgencySettingsHelperBase
        Get
            Return Main.Master.AgencySettings
        End Get
    End Property

    '11/28/2008 - New property exposing the name of the supplemental report being generated (Reports project does not
    '             have an M2Common reference to be able to get the report name easily, so exposing it here)
    Public ReadOnly Property SupplementalReportName() As String
        Get
            Return msSupplementalReportTemplateName
        End Get
    End Property

    Public ReadOnly Property FileRetriever() As MinuteTraqMisc.IGeneratorInterop
        Get
            Return moFileRetriever
        End Get
    End Property


    Public ReadOnly Property MeetingRow() As DB_1_0.MeetingRow
        Get
            Dim mtg As DB_1_0.MeetingRow = Nothing

            ' Printouts take their meeting from miPrintoutMeetingID and fail when it has none.
            ' Letters take it from the letter's minutes.
            If GeneratingPrintout Then
                mtg = DataCache.Meeting.FindByMeetingID(CInt(miPrintoutMeetingID))
                If mtg Is Nothing Then Throw New GeneratorException("This item must have a target meeting assigned.")
            ElseIf GeneratingLetter Then
                mtg = MinutesRow.MeetingRowByMeetingMinutes
            ElseIf GeneratingAgenda Then
                mtg = AgendaRow.MeetingRow
            Else
                mtg = MinutesRow.MeetingRowByMeetingMinutes
            End If

            If mtg Is Nothing Then
                Throw New GeneratorException("Unable to load the meeting for this document.")
            End If

            Return mtg

        End Get
    End Property


    ''' <summary>
    ''' This method returns the department id of the meeting associated with the current document.
    ''' In the case of an item generated from the Legislative Files, the file type is used to determine the
    ''' department. Otherwise, the department (meeting group) of the meeting is returned.
    ''' </summary>
    Public ReadOnly Property MeetingGroupID() As Integer
        Get
            Dim DepartmentID As Integer

            ' A printout with no meeting falls back to the department stored on the
            ' resolution.
            If mfIsPrintout Then
                If PrintoutRow.MeetingRow Is Nothing Then
                    DepartmentID = PrintoutRow.DepartmentID
                Else
                    DepartmentID = PrintoutRow.MeetingRow.DepartmentID
                End If
            Else
                DepartmentID = MeetingRow.DepartmentID
            End If

            Return DepartmentID

        End Get
    End Property

    Public ReadOnly Property HeaderTemplatePath As String
        Get
            If Not Util.IsNullOrEmpty(mHeaderOverride) Then Return mHeaderOverride
            If miSupplementalReportTemplateId > 0 Then Return FileRetriever.GetTemplatePath(miSupplementalReportTemplateId)
            If GeneratingPrintout Then Return FileRetriever.GetTemplatePath(miLegiFileTemplateID)
            If GeneratingLetter Then Return FileRetriever.GetTemplateSetItemPath(TemplateType.HeaderLetter, 0) ' letter header
            If GeneratingAgenda Then Return FileRetriever.GetTemplateSetItemPath(TemplateType.HeaderAgenda, 0) ' agenda header
            Return FileRetriever.GetTemplateSetItemPath(TemplateType.HeaderMinutes, 0) ' minutes header
        End Get
    End Property

    ''' <summary>
    ''' Provides read-only access to the template set 
    ''' </summary>
    Public ReadOnly Property TemplateSetID As Integer
        Get
            ' Always looks up the template set for Letters, whatever document is being
            ' generated.
            Return DataCacheUtil.GetTemplateSetID(Me.MeetingRow, DefaultTemplateSets.Letters)
        End Get
    End Property

    ''' <summary>
    ''' Provides a TemplateSetSettings object for the retrieved 
    ''' </summary>
    Public ReadOnly Property TemplateSetSettings As TemplateSetSettings
        Get
            ' Cached after the first read for the life of this instance.
            If moTemplateSettings Is Nothing Then moTemplateSettings = New TemplateSetSettings(DataCache.TemplateSet.FindByTemplateSetID(TemplateSetID), True)
            Return moTemplateSettings
        End Get
    End Property

    Public ReadOnly Property CurrentLetter() As DB_1_0.LetterRow
        Get
            ' Looked up once by miDocumentID and then kept until the next generation's CleanUp.
            If moCurrentLetter Is Nothing Then
                moCurrentLetter = DataCache.Letter.FindByLetterID(miDocumentID)
            End If
            Return moCurrentLetter
        End Get
    End Property

    Public Property CurrentLegalNotice As DB_1_0.LegalNoticeRow
        Get
            Return moCurrentLegalNotice
        End Get
        Private Set(value As DB_1_0.LegalNoticeRow)
            moCurrentLegalNotice = value
        End Set
    End Property

    Public Property CurrentItem() As AgendaOrMinutesItem
        Get
            Return moCurrentItem
        End Get
        Private Set(value As AgendaOrMinutesItem)
            moCurrentItem = value
        End Set
    End Property

    Private ReadOnly Property MergeFieldReplacer() As MergeFieldReplacer
        Get
            ' Built on first use with the moGenerateParams current at that moment, so the
            ' params must be assigned before anything touches this property. CleanUp discards
            ' it for each new generation.
            If moMergeFieldReplacer Is Nothing Then
                moMergeFieldReplacer = New MergeFieldReplacer(Me, moGenerateParams)
            End If
            Return moMergeFieldReplacer
        End Get
    End Property

    Public ReadOnly Property PrintoutRow() As DB_1_0.ResolutionRow
        Get
            Return DataCache.Resolution.FindByResolutionID(miDocumentID)
        End Get
    End Property

    ''' <summary>
    ''' The source row for the document being generated. Returns either a <see cref="DB_1_0.AgendaRow"/>
    ''' or a <see cref="DB_1_0.MinutesRow"/> depending on the type of document being generated.
    ''' </summary>
    Public ReadOnly Property AgendaRow() As DB_1_0.AgendaRow
        Get
            If GeneratingAgenda Then
                Return DataCache.Agenda.FindByAgendaID(CInt(miDocumentID))
            Else
                ' For non-agenda documents this is the first current agenda row of the same
                ' meeting, or Nothing.
                Return Util.FindRow(DataCache.Agenda, "MeetingID=" & MeetingRow.MeetingID, Nothing, DataViewRowState.CurrentRows)
            End If
        End Get
    End Property

    ''' <summary>
    ''' The source row for the document being generated. Returns either a <see cref="DB_1_0.AgendaRow"/>
    ''' or a <see cref="DB_1_0.MinutesRow"/> depending on the type of document being generated.
    ''' </summary>
    Public ReadOnly Property MinutesRow() As DB_1_0.MinutesRow
        Get
            If GeneratingLetter Then
                Return CurrentLetter.MinutesRow
            ElseIf GeneratingPrintout Then
                ' A printout takes the minutes belonging to its target meeting.
                Return Util.FindRow(DataCache.Minutes, "MeetingID=" & MeetingRow.MeetingID, Nothing, DataViewRowState.CurrentRows)
            Else
                Return DataCache.Minutes.FindByMinutesID(CInt(miDocumentID))
            End If
        End Get
    End Property

    Public ReadOnly Property GeneratingAgenda() As Boolean
        Get
            Return miDocType = TemplateSetDocType.Agenda Or miDocType = TemplateSetDocType.AgendaAuto Or miDocType = TemplateSetDocType.AgendaCC Or miDocType = TemplateSetDocType.AgendaGA Or miDocType = TemplateSetDocType.AgendaStaff
        End Get
    End Property

    Public ReadOnly Property GeneratingAgendaBoard() As Boolean
        Get
            Return miDocType = TemplateSetDocType.Agenda Or miDocType = TemplateSetDocType.AgendaAuto
        End Get
    End Property

    Public ReadOnly Property GeneratingAgendaStaff() As Boolean
        Get
            Return miDocType = TemplateSetDocType.AgendaStaff
        End Get
    End Property

    Public ReadOnly Property GeneratingMinutes() As Boolean
        Get
            Return miDocType = TemplateSetDocType.Minutes Or miDocType = TemplateSetDocType.MinutesAuto Or miDocType = TemplateSetDocType.MinutesCC Or miDocType = TemplateSetDocType.MinutesGA Or miDocType = TemplateSetDocType.MinutesStaff
        End Get
    End Property

    Public ReadOnly Property GeneratingMinutesBoard() As Boolean
        Get
            Return miDocType = TemplateSetDocType.Minutes Or miDocType = TemplateSetDocType.MinutesAuto
        End Get
    End Property

    Public ReadOnly Property GeneratingMinutesStaff() As Boolean
        Get
            Return miDocType = TemplateSetDocType.MinutesStaff
        End Get
    End Property

    Public ReadOnly Property GeneratingPrintout() As Boolean
        Get
            Return mfIsPrintout
        End Get
    End Property

    Private mfIsWorkflowPrintout As Boolean = False
    Public ReadOnly Property GeneratingWorkflowPrintout() As Boolean
        Get
            Return mfIsWorkflowPrintout
        End Get
    End Property
    Public ReadOnly Property GeneratingMiniPacket() As Boolean
        Get
            Return mfGeneratingMiniPacket
        End Get
    End Property

    Public ReadOnly Property GeneratingAppendix() As Boolean
        Get
            Return mfGeneratingAppendix
        End Get
    End Property

    Public ReadOnly Property GeneratingLetter() As Boolean
        Get
            Return miDocType = TemplateSetDocType.Letter OrElse miDocType = TemplateSetDocType.SignoffLetter
        End Get
    End Property

    Public ReadOnly Property Version() As TemplateSetDocType
        Get
            Return miDocType
        End Get
    End Property

    'Make this public so we can assign it in the M2AddIn project
    Public Sub New(oFileRetriever As MinuteTraqMisc.IGeneratorInterop, Optional headerOverride As String = "")
        moFileRetriever = oFileRetriever
        ' The retriever receives this generator at construction.
        moFileRetriever.RegisterGenerator(Me)

        If Not Util.IsNullOrEmpty(headerOverride) Then mHeaderOverride = headerOverride

    End Sub

#End Region


    ''' <summary>Gets or sets a value indicating whether we should check if appendable files are corrupted. Set False during migrations only. </summary>
    Property AlwaysCheckAppendablesForCorruption As Boolean = True

    '*** Entry point for the generator ******************************
    Public Function GenerateDocument(docType As TemplateSetDocType, oGenerateParams As GenerateParams, id As Integer, ds As DB) As GeneratorOutput

        CleanUp()
        miDocType = docType
        miDocumentID = id

        moDataCache = ds
        moGenerateParams = oGenerateParams

        If GeneratingLetter Then

            'Insert the signoff sheet, if one is configured for the letter
            If CurrentLetter.SignOff Then InsertSignoffSheet()

            Dim oLetterItems As DB_1_0.LetterItemRow() = CurrentLetter.GetLetterItemRows()
            ' Letter items are generated in the order given by LetterItemComparer, not in row
            ' order.
            Array.Sort(oLetterItems, DataCache.LetterItemComparer)

            'Enumerate through each section and corresponding items
            For Each oSectionRow As DB_1_0.LetterItemRow In oLetterItems

                If Not oSectionRow.IsResolutionIDNull() Then

                    ' Attaching a workflow to another meeting from an earlier meeting that has the
                    ' same resos on both meetings should work, so by default grab from the first available pagepair
                    Dim oMinItem As DB_1_0.MinutesItemRow = Util.FindRow(DataCache.MinutesItem, "MinutesID=" & MinutesRow.MinutesID & " AND ResolutionID=" & oSectionRow.ResolutionID, Nothing, DataViewRowState.CurrentRows)

                    GenerateItem(New AgendaOrMinutesItem(oMinItem, DataCache), 0)

                ElseIf Not oSectionRow.IsLegalNoticeIDNull() Then

                    GenerateLegalNoticeInsert(Util.FindRow(DataCache.LegalNotice, "LegalNoticeID=" & oSectionRow.LegalNoticeID, Nothing, DataViewRowState.CurrentRows))

                End If

            Next

        ElseIf GeneratingAgenda Then

            'Retrieve the starting section ordered by item num. Items under each section
            'will be processed recursively.
            Dim oTopLevelItems() As DataRow = moDataCache.AgendaItem.Select("AgendaID = " & miDocumentID & " AND ParentItemID is Null", "ItemNum")
            For Each oRow As DB_1_0.AgendaItemRow In oTopLevelItems
                GenerateItem(New AgendaOrMinutesItem(oRow, moDataCache), 0)

            Next

        Else

            'Generate Minutes
            'Retrieve the starting section ordered by item num. Items under each section
            'will be processed recursively.
            Dim oTopLevelItems() As DataRow = moDataCache.MinutesItem.Select("MinutesID = " & miDocumentID & " AND ParentItemID is Null", "ItemNum")
            For Each oRow As DB_1_0.MinutesItemRow In oTopLevelItems
                GenerateItem(New AgendaOrMinutesItem(oRow, moDataCache), 0)
            Next

        End If

        If EnhancedTemplateHelper IsNot Nothing Then
            EnhancedTemplateHelper.Close(MergeFieldReplacer)
        End If

        ' An empty item means any item-specific merge fields left in the header or closing
        ' text resolve without item data.
        CurrentItem = New AgendaOrMinutesItem 'No more item-specific merge fields should appear in the rest of the document
        MergeFieldReplacer.ProcessNode(Document)

        ' Repeater blocks are processed after general item processing
        RepeaterHelper.ProcessRepeaterBlocks(Me, MergeFieldReplacer)

        TrimEmptyBeginningParagraph(Document)

        ' Trim empty ending paragraphs
        If Not GeneratingLetter Then TrimEmptyEndParagraphs(Me.Document)

        If GeneratingLetter Then

            BarCodeUpdater.UpdateBarCodes(Document, CurrentLetter)

            Dim ogo As New GeneratorOutput With {.GeneratedDocument = Document}
            AsposeHelper.RemoveSmartTags(ogo.GeneratedDocument)
            Return ogo

        Else

            Try
                'The page numbers for bookmarks are only required by the SupplementalReporting project and the M2AddIn project
                Dim ogo = New GeneratorOutput With {.GeneratedDocument = Document}
                AsposeHelper.RemoveSmartTags(ogo.GeneratedDocument)
                ' Page numbers are computed only for agendas and minutes. Any failure there is
                ' rethrown as a bookmark error.
                ogo.BookmarkPageNumbers = GetBookmarkPageNumbers()
                Return ogo
            Catch ex As Exception
                Throw New Exception("An error occured while saving the bookmarks", ex)
            End Try

        End If

    End Function


    '11/28/2008 - Added a new function to provide the ability to name the supplemental report template with the item selected 
    '             at runtime by the user.
    Public Function GenerateSupplementalReport(iDocType As TemplateSetDocType, oParams As GenerateParams, iDocumentID As Long, iTemplateID As Integer, sReportName As String, ds As DB) As GeneratorOutput
        msSupplementalReportTemplateName = sReportName
        ' Cleared after the call, so later generations with the same instance use their own
        ' header template and document type.
        miSupplementalReportTemplateId = iTemplateID
        Try
            Return GenerateDocument(iDocType, oParams, CInt(iDocumentID), ds)
        Finally
            miSupplementalReportTemplateId = 0
            msSupplementalReportTemplateName = Nothing
        End Try
    End Function

    Private Sub HandleRepeaterBlock()
        Dim oTempCurrentItem As AgendaOrMinutesItem = CurrentItem
        ' False reads the block and leaves it in place. The second call below, with True,
        ' removes it once all copies are inserted.
        Dim oRepeaterBlock As TemplateXMLBlock = AsposeHelperOld.AsposeExtractXMLBlock(Me.Document, "ItemRepeat", False)
        If oRepeaterBlock IsNot Nothing AndAlso oRepeaterBlock.ParentNode IsNot Nothing Then
            If GeneratingAgenda AndAlso AgendaRow IsNot Nothing Then
                ' One copy per agenda item in this agenda that refers to this resolution,
                ' ordered by Sort.
                For Each oRow As DB_1_0.AgendaItemRow In moDataCache.AgendaItem.Select("AgendaID = " & AgendaRow.AgendaID & " AND ResolutionID = " & miDocumentID, "Sort")
                    GenerateRepeaterBlockItem(oRepeaterBlock, New AgendaOrMinutesItem(oRow, moDataCache))
                Next
            ElseIf MinutesRow IsNot Nothing Then
                For Each oRow As DB_1_0.MinutesItemRow In moDataCache.MinutesItem.Select("MinutesID = " & MinutesRow.MinutesID & " AND ResolutionID = " & miDocumentID, "Sort")
                    GenerateRepeaterBlockItem(oRepeaterBlock, New AgendaOrMinutesItem(oRow, moDataCache))
                Next
            End If

            'Now remove the block snippets
            AsposeHelperOld.AsposeExtractXMLBlock(Me.Document, "ItemRepeat", True)
            ' CurrentItem is restored only when a block was found, since only then was it
            ' changed.
            CurrentItem = oTempCurrentItem
        End If

    End Sub

    Private Sub GenerateRepeaterBlockItem(oRepeaterBlock As TemplateXMLBlock, oItem As AgendaOrMinutesItem)
        CurrentItem = oItem

        Dim numNode As Node = oRepeaterBlock.ParentNode
        ' With no destination given, each copy lands at the current insertion point, after the
        ' previous copy.
        For Each oNode As Node In InsertNode(numNode)
            MergeFieldReplacer.ProcessNode(oNode)
        Next
    End Sub

    ''' <summary>
    ''' Builds a dictionary containing the bookmark names in the document as the keys. The values are
    ''' the actual page numbers for the bookmarks. The dictionary will only contain plain bookmarks.
    ''' The _bin_, _pger_, _pr_ and _pb_ start and end bookmarks are automatically filtered out 
    ''' by this method. The page number for a given bookmark is determined by reading the value of 
    ''' the last PAGE field in the document.
    ''' </summary>
    ''' <remarks>
    ''' The modifications applied to the document are confined to a clone of the document. No changes
    ''' are reflected in the original document object.
    '''</remarks>                                            
    Private Function GetBookmarkPageNumbers() As Dictionary(Of String, Integer)
        Dim bookmarkNameToPageNumArr As New Dictionary(Of String, Integer) ' Make the dictionary to hold the mapped bookmark names to page nums.
        ' All changes below happen on a deep clone, so the PAGE fields and the section
        ' settings never reach the returned document.
        Dim docClone As Document = DirectCast(Me.Document.Clone(True), Document) ' This Word Document will be used to track the ordering of the bookmarks and insert the PAGE fields to this object.
        Dim bookmarkNameArr As New List(Of Bookmark) ' List of bookmarks in document.
        ' With numbering restarts turned off, each PAGE result is the absolute page in the
        ' whole document rather than a number within its section.
        SetSectionsToContinuous(docClone)
        Dim documentBuilder As Aspose.Words.DocumentBuilder = New DocumentBuilder(docClone)
        Dim fieldArr As New List(Of Field) ' List of fields inserted for each bookmark.

        ' Copy the bookmark into the array so that we aren't modifying the collection that other threads may be looping through.
        For Each bookmark As Bookmark In docClone.Document.Range.Bookmarks
            ' Every bookmark in the clone is listed here, whatever its name.
            bookmarkNameArr.Add(bookmark)
        Next

        ' Move to each bookmark and insert a PAGE field there.
        For Each bookmark As Bookmark In bookmarkNameArr
            documentBuilder.MoveToBookmark(bookmark.Name)
            fieldArr.Add(documentBuilder.InsertField("PAGE \* Arabic"))
        Next

        ' Update the page layout so that we get accurate PAGE fields.
        documentBuilder.Document.UpdatePageLayout()

        ' Update each PAGE field and remove each added PAGE field after use to clean up.
        Dim cntr As Integer
        Dim curPageNum As Integer
        For cntr = 0 To fieldArr.Count - 1
            fieldArr(cntr).Update()
            ' The \* Arabic switch gives plain numbers even in a section numbered with roman
            ' numerals or letters.
            curPageNum = Integer.Parse(fieldArr(cntr).Result)
            fieldArr(cntr).Remove()
            ' Make sure that the key (bookmark names) aren't added twice.
            If Not bookmarkNameToPageNumArr.ContainsKey(bookmarkNameArr(cntr).Name) Then
                bookmarkNameToPageNumArr.Add(bookmarkNameArr(cntr).Name, curPageNum)
            End If
        Next

        Return bookmarkNameToPageNumArr
    End Function

    ''' <summary>
    ''' Set the restart page number property to false. This setting changes what PAGE fields does when
    ''' placed in Word.
    ''' </summary>
    Private Sub SetSectionsToContinuous(doc As Document)
        ' Make section continuous rather than have page number restart.
        Dim section1 As Section
        For Each section1 In doc.Sections
            section1.PageSetup.RestartPageNumbering = False
        Next
    End Sub

    Private Sub GenerateItem(oItem As AgendaOrMinutesItem, iDepth As Integer)
        Dim nodeRange As IEnumerable(Of Node)  ' Changed to ienumerable to manage the ranges better
        Dim bookmarkName As String
        Dim firstSection As Node
        Dim lastSection As Node

        Try

            moCurrentItem = oItem

            'If this item has an attachment, it will not be added to the document
            If oItem.HasAttachment Then Exit Sub

            If oItem.HasResolution Then
                Dim oResolutionRow As DB_1_0.ResolutionRow = oItem.GetResolution()

                If oResolutionRow Is Nothing Then Throw New Exception("Unable to retrieve Resolution " & oItem.GetPropertyValue(Of Integer)("ResolutionID", 0))
                ' Confidential resolutions are left out, with their children, except in the
                ' AgendaAuto and MinutesAuto document types.
                If oResolutionRow.Confidential AndAlso Version <> TemplateSetDocType.AgendaAuto AndAlso Version <> TemplateSetDocType.MinutesAuto Then
                    Exit Sub
                End If

            End If

            If GeneratingAgenda Then
                bookmarkName = "AgendaItem_" & oItem.GetPropertyValue(Of Integer)("AgendaItemID", 0)
            Else
                bookmarkName = "MinutesItem_" & oItem.GetPropertyValue(Of Integer)("MinutesItemID", 0)
            End If
            ' Negative IDs become part of the bookmark name with an underscore in place of the
            ' minus sign. AgendaItemID -5 gives "AgendaItem__5". An ID that cannot be read
            ' falls back to 0, giving "AgendaItem_0".
            bookmarkName = bookmarkName.Replace("-", "_")

            Dim sectionList As List(Of Node) = InsertBestTemplate()

            ' Need to make sure I'm just dealing with the actual child nodes that would contain the bookmarks -- not the newly inserted heading
            ' paragraph (since that is always inserted here even if the item only has attachments, etc.
            firstSection = Nothing
            lastSection = Nothing

            For Each oNode As Node In sectionList
                ProcessNode(oNode)
                Dim oPara As Node = oNode.ParentNode
            Next

            ' This is a deferred LINQ query, not a snapshot. It is evaluated again each time
            ' it is used, so the InsertInspectorComments call at the end of this method sees
            ' only the nodes still attached after the child items have been generated.
            nodeRange = From n In sectionList Where AsposeHelper.IsNodeAttached(n)

            firstSection = nodeRange.FirstOrDefault()
            lastSection = nodeRange.LastOrDefault()

            'Add a pair of bookmarks to the inserted inclusions
            If firstSection IsNot Nothing AndAlso lastSection IsNot Nothing Then
                InsertBookmarkNode(firstSection, New BookmarkStart(Document, bookmarkName))
                InsertBookmarkNode(lastSection, New BookmarkEnd(Document, bookmarkName))
            End If

            ' Repeater blocks are processed after each item, while CurrentItem still refers to
            ' it and before its children replace it.
            RepeaterHelper.ProcessRepeaterBlocks(Me, MergeFieldReplacer)

            'process each child item recursively
            For Each sItem As AgendaOrMinutesItem In oItem.GetChildren(False)
                GenerateItem(sItem, iDepth + 1)
            Next

            If EnhancedTemplateHelper IsNot Nothing Then
                InsertInspectorComments(nodeRange, EnhancedTemplateHelper.GetBestTemplate(oItem))
            End If

        Catch ex As GeneratorException
            ' GeneratorException passes through unwrapped, so its message reaches the caller
            ' as written.
            Throw ex
        Catch ex As Exception
            ' The message prefix keeps each failure wrapped only once. Without the check,
            ' every recursion level would add another layer naming its parent item.
            If Not ex.Message.StartsWith("An error has occured") Then
                Dim sReportText As String = "An error has occured while generating "
                If GeneratingAgenda Then
                    sReportText &= "Agenda Item """ & CurrentItem.Title(False) & """."
                Else
                    sReportText &= "Minutes Item """ & CurrentItem.Title(False) & """."
                End If
                Throw New Exception(sReportText, ex)
            Else
                Throw ex
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Enables the function creating comments in the document based on enhancements
    ''' </summary>
    Public Shared Sub SetCommentOption(Enable As Boolean)
        EmbedComments = Enable
    End Sub

    ''' <summary>
    ''' The variable for keeping track of the next comment number
    ''' </summary>
    Private Shared NextCommentID As Integer = 1

    ''' <summary>
    ''' Inserts inspector comments into the generator output.
    ''' </summary>
    ''' <param name="nodeRange">The range to apply the comment to</param>
    ''' <param name="template">The template to generate the conent of the comment from</param>
    Friend Sub InsertInspectorComments(nodeRange As IEnumerable(Of Aspose.Words.Node), template As EnhancedTemplateItem)
        ' EmbedComments is Shared, so enabling it applies to every Generator in the process.
        If EmbedComments AndAlso template IsNot Nothing Then
            Try

                Dim cmt As New Aspose.Words.Comment(Document)
                Dim rStart As New CommentRangeStart(Document, cmt.Id)
                Dim rEnd As New CommentRangeEnd(Document, cmt.Id)


                cmt.Paragraphs.Add(New Paragraph(Document))
                cmt.FirstParagraph.Runs.Add(New Run(Document, template.GetPreviewText()))

                Dim firstSection As CompositeNode = TryCast(nodeRange.FirstOrDefault(), CompositeNode)
                Dim lastSection As CompositeNode = TryCast(nodeRange.LastOrDefault(), CompositeNode)
                Dim startAt As NodeType = NodeType.Comment
                Dim endWith As NodeType = NodeType.Comment

                If firstSection IsNot Nothing AndAlso lastSection IsNot Nothing Then

                    ' Find the first comment to insert the comment onto
                    Dim startNode As Node = firstSection.GetChildNodes(startAt, True).ToArray().FirstOrDefault()
                    If startNode Is Nothing Then ' the first node doesn't have a comment (probably a section end only), try the next one
                        For Each oRangeNode As Node In nodeRange.Skip(1)
                            Dim cmpNode As CompositeNode = TryCast(oRangeNode, CompositeNode)
                            If cmpNode IsNot Nothing Then
                                startNode = cmpNode.GetChildNodes(startAt, True).ToArray().LastOrDefault()
                                If startNode IsNot Nothing Then Exit For
                            End If
                        Next
                    End If

                    ' Find the last comment to insert the end of the comment range
                    Dim endNode As Node = lastSection.GetChildNodes(endWith, True).ToArray().LastOrDefault()
                    If endNode Is Nothing Then ' the last node doesn't have a comment
                        For Each oRangeNode As Node In nodeRange.Reverse().Skip(1)
                            Dim cmpNode As CompositeNode = TryCast(oRangeNode, CompositeNode)
                            If cmpNode IsNot Nothing Then
                                endNode = cmpNode.GetChildNodes(endWith, True).ToArray().LastOrDefault()
                                If endNode IsNot Nothing Then Exit For
                            End If
                        Next
                    End If

                    ' Paste the comment range into the existing node
                    If startNode IsNot Nothing AndAlso endNode IsNot Nothing Then
                        ' The range starts after an existing Comment node inside the inserted
                        ' content. When the first node has none, it starts after the last
                        ' Comment in the first later composite node that has one.
                        startNode.ParentNode.InsertAfter(rStart, startNode)
                        endNode.ParentNode.InsertAfter(rEnd, endNode)

                        ' Paste the comment at the end of the range so it maintains it is added
                        rEnd.ParentNode.InsertAfter(cmt, rEnd)
                    End If
                End If
            Catch
            End Try
        End If

    End Sub

    Private Sub GenerateLegalNoticeInsert(oLegalNotice As DB_1_0.LegalNoticeRow)
        CurrentLegalNotice = oLegalNotice

        ' A missing legal notice inserts nothing.
        If CurrentLegalNotice Is Nothing Then Exit Sub

        ' Notices without an origin resolution are filled from an empty item.
        If CurrentLegalNotice.IsOriginResolutionIDNull Then
            CurrentItem = New AgendaOrMinutesItem
        Else
            CurrentItem = New AgendaOrMinutesItem(CurrentLegalNotice.ResolutionRow, DataCache, 0L, False)
        End If

        Try

            Dim oSectionList As List(Of Node) = InsertBestTemplate()

            For Each oNode As Node In oSectionList

                ProcessNode(oNode)
                Dim oPara As Node = oNode.ParentNode

            Next

        Catch ex As Exception
            Throw New Exception("An error occured while inserting the legal notice: " & CurrentLegalNotice.ShortTitle & VbCrLf & ex.Message, ex)
        End Try

        ' Both are cleared afterwards, so CurrentItem is Nothing when this method returns.
        CurrentLegalNotice = Nothing
        CurrentItem = Nothing

    End Sub

    ''' <summary>
    ''' CleanUp leaves miDocType,
    ''' moTemplateSettings, mGenericModel and the mini packet, appendix and
    ''' workflow flags as they were. A reused Generator carries them into the next call.
    ''' The attendance set is cleared, so each call reads its own data set and meeting.
    ''' </summary>
    Private Sub CleanUp()
        moDocument = Nothing

        moEnhancedTemplateHelper = Nothing
        mfEnhancedTemplateHelperLoaded = False
        mfIsPrintout = False
        moMergeFieldReplacer = Nothing
        moCurrentLetter = Nothing
        dsAttendance = Nothing
    End Sub

    Public Sub ProcessNode(oNode As Node)
        Dim oAncestorParagraphOrTable As Node = AsposeHelper.GetAncestorParagraphOrTable(oNode)
        Dim oPreviousNode As Node = Nothing
        Dim oNextNode As Node = Nothing
        If oAncestorParagraphOrTable IsNot Nothing Then
            oPreviousNode = oAncestorParagraphOrTable.PreviousSibling
            oNextNode = oAncestorParagraphOrTable.NextSibling
        End If

        MergeFieldReplacer.ProcessNode(oNode)

        If moEnhancedTemplateHelper Is Nothing Then Return

        ' Merge field replacement may have removed or replaced oNode. When it has been
        ' detached, resume from the node after the one that preceded the ancestor paragraph or
        ' table, or from its parent's first child when nothing preceded it. Those neighbours
        ' were recorded before the replacement ran.
        If oNextNode IsNot Nothing AndAlso (oNode Is Nothing OrElse oNode.ParentNode Is Nothing) Then oNode = If(oPreviousNode Is Nothing, oNextNode.ParentNode.FirstChild, oPreviousNode.NextSibling)

        ' Walk the siblings up to the node that followed the ancestor before replacement. This
        ' covers every node the replacement produced in its place, and each one gets merge
        ' fields and auto indent.
        Do Until oNode Is Nothing OrElse oNode.ParentNode Is Nothing OrElse oNode.Equals(oNextNode)
            MergeFieldReplacer.ProcessNode(oNode)
            Dim oCompositeNode As CompositeNode = TryCast(oNode, CompositeNode)
            If oCompositeNode IsNot Nothing Then ApplyAutoIndent(oCompositeNode, moEnhancedTemplateHelper.GetItemAutoIndent(CurrentItem), CurrentItem.Depth)
            oNode = oNode.NextSibling
        Loop
    End Sub
    Private Sub ApplyAutoIndent(oNode As CompositeNode, iItemAutoIndent As Double?, iDepth As Integer)
        If EnhancedTemplateHelper Is Nothing Then Exit Sub
        Dim iAutoIndent As Double
        If iItemAutoIndent IsNot Nothing Then iAutoIndent = CDbl(iItemAutoIndent) Else If EnhancedTemplateHelper.GlobalAutoIndent Is Nothing Then Exit Sub Else iAutoIndent = EnhancedTemplateHelper.GlobalAutoIndent
        If iAutoIndent = 0.0 Then Exit Sub
        ' Depth 1 gets no extra indent. With an auto indent of 0.25 inch, an item at depth 3
        ' is indented 0.5 inch.
        iAutoIndent *= iDepth - 1
        Dim oParagraph As Paragraph = TryCast(oNode, Paragraph)
        If oParagraph IsNot Nothing Then oParagraph.ParagraphFormat.LeftIndent += Util.InchesToPoints(CSng(iAutoIndent))
        ' Recurse into every composite child, so paragraphs nested in tables or other
        ' containers get the same added left indent.
        For Each oChildCompositeNode As CompositeNode In From oChildNode As Node In oNode.ChildNodes Let oCompositeNode As CompositeNode = TryCast(oChildNode, CompositeNode) Where oCompositeNode IsNot Nothing Select oCompositeNode
            ApplyAutoIndent(oChildCompositeNode, iItemAutoIndent, iDepth)
        Next
    End Sub

    ''' <summary>
    ''' Old method used for generating a packet. Function is now handled in the PacketGenerator project.
    ''' </summary>
    ''' <param name="docType">The type of document to be generated</param>
    ''' <param name="oGenerateParams">The set of parameters to use in the generation of the document</param>
    ''' <param name="id">The ID of the document to be generated</param>
    ''' <param name="ds">The dataset containing the information to be consumed by the template</param>
    ''' <returns>Returns the GeneratorPacketOutput object</returns>
    ''' <remarks>Generates and returns a node giving the packet details.</remarks>
    Public Function GeneratePacket(docType As TemplateSetDocType, oGenerateParams As GenerateParams, id As Integer, ds As DB) As GeneratorPacketOutput
        ' Set up initial information
        CleanUp()
        miDocType = docType
        miDocumentID = id
        moDataCache = ds
        moGenerateParams = oGenerateParams

        ' Create the document packet builder
        Dim pb As New PacketGenerator(Me, id, moGenerateParams)
        Return pb.CreatePacket()
    End Function

    Private Function GetInsertionNode() As Node
        If EnhancedTemplateHelper Is Nothing Then
            ' Without an enhanced template, content is appended after the last body node, and
            ' an empty paragraph is added if the body has none.
            Dim sectionNode As Node = Document.LastSection.Body.LastChild
            If sectionNode Is Nothing Then sectionNode = Document.LastSection.Body.AppendParagraph("")
            Return sectionNode
        Else
            Dim node As Node = Nothing
            Dim insertAt As Node
            ' Not sure that this section of code is potentially being impacted by changes to the NodeFinder since we may need the <Templates section to change if the template changes to one without those tags...
            Dim match As ReplacingArgs = NodeFinder.FindNode(Document, "<Templates", False)
            If match Is Nothing Then
                ' If no suitable node was found default back to the basic insertion point
                Dim sectionNode As Node = Document.LastSection.Body.LastChild
                If sectionNode Is Nothing Then sectionNode = Document.LastSection.Body.AppendParagraph("")
                Return sectionNode
            Else
                node = match.MatchNode
                ' Move up one level if not sure you are at the node level
                insertAt = node

                If (Not (insertAt.NodeType = NodeType.Paragraph) _
                        And Not (insertAt.NodeType = NodeType.Table)) Then
                    insertAt = insertAt.ParentNode
                    If node Is Nothing Then Return node
                End If

                ' If the node immediately prior is a paragraph or table insert between the two
                ' otherwise insert before the node
                If insertAt.PreviousSibling IsNot Nothing _
                        AndAlso (insertAt.PreviousSibling.NodeType = NodeType.Paragraph _
                        Or insertAt.PreviousSibling.NodeType = NodeType.Table) Then
                    ' Returning the preceding paragraph or table makes the next insertion land
                    ' between it and the marker.
                    Return insertAt.PreviousSibling
                Else
                    ' Otherwise a new empty paragraph is created right before the marker to
                    ' serve as the anchor.
                    Return insertAt.ParentNode.InsertBefore(New Paragraph(Document), insertAt)
                End If
            End If

        End If
    End Function

    'Inserts the best insert template for the current item
    Private Function InsertBestTemplate() As List(Of Node)
        Dim oRetVal As New List(Of Node)
        Dim oInsertedNodes As New List(Of Node)

        If EnhancedTemplateHelper IsNot Nothing Then
            Dim bestTemplate As CompositeNode = EnhancedTemplateHelper.GetBestTemplate(CurrentItem, MergeFieldReplacer)
            If bestTemplate IsNot Nothing Then
                ' A template consisting of a single empty paragraph counts as nothing to
                ' insert. The item then gets no nodes and, in GenerateItem, no bookmark.
                If bestTemplate.NodeType <> NodeType.Document AndAlso bestTemplate.ChildNodes.Count = 1 Then
                    Dim p As Paragraph = TryCast(bestTemplate.FirstChild, Paragraph)
                    If p IsNot Nothing AndAlso p.ChildNodes.Count = 0 Then Return New List(Of Node)
                ElseIf bestTemplate.NodeType = NodeType.Paragraph AndAlso bestTemplate.ChildNodes.Count = 0 Then
                    Return New List(Of Node)
                End If
                Return InsertNode(bestTemplate)
            End If
        End If

        Dim sItemTemplate As String = ""
        If CurrentLegalNotice IsNot Nothing Then
            sItemTemplate = FileRetriever.GetTemplateSetItemPath(TemplateType.InsertLegalNotice, 0) ' legal notice insert
        Else
            Dim oRes As DB_1_0.ResolutionRow = CurrentItem.GetResolution()
            ' Items without a resolution use legislative file type 0 when the insert template
            ' is looked up.
            Dim iLegiFileTypeID As Integer = If(oRes Is Nothing, 0, oRes.LegiFileTypeID)

            sItemTemplate = FileRetriever.GetTemplateSetItemPath(DBUtil.MinutesItemTypeToInsertTemplateType(CurrentItem.ItemType),
                                                                 iLegiFileTypeID)
        End If


        ' With no template path for the item type, nothing is inserted and an empty list is
        ' returned.
        If Util.Empty(sItemTemplate) Then
            oInsertedNodes = New List(Of Node)
        Else
            Dim doc As Aspose.Words.Document = AsposeHelper.LoadDocument(sItemTemplate)
            oInsertedNodes = InsertDocument(doc, False)
        End If
        Return oInsertedNodes
    End Function

    Private Function InsertBookmarkNode(oTargetNode As Node, oBookmarkNode As Node) As Node
        Dim oCompositeNode As CompositeNode = Nothing

        ' A bookmark must sit inside a paragraph. The target itself, or its parent paragraph,
        ' is used when possible.
        If oTargetNode.NodeType = NodeType.Paragraph Then
            oCompositeNode = DirectCast(oTargetNode, CompositeNode)
        ElseIf oTargetNode.ParentNode.NodeType = NodeType.Paragraph Then
            oCompositeNode = oTargetNode.ParentNode
        Else
            ' Otherwise the search stays inside the target's own subtree: a start marker takes its
            ' first paragraph, an end marker its last. When no paragraph is found there, a new
            ' empty one is inserted after the target to hold the bookmark.
            Dim oNextPreOrderNode As Node = oTargetNode
            If oBookmarkNode.NodeType = NodeType.BookmarkStart Then
                Do
                    If oNextPreOrderNode.NodeType = NodeType.Paragraph Then
                        oCompositeNode = DirectCast(oNextPreOrderNode, CompositeNode)
                        Exit Do
                    End If
                    oNextPreOrderNode = oNextPreOrderNode.NextPreOrder(oTargetNode)
                Loop Until oNextPreOrderNode Is Nothing
            Else
                Do
                    If oNextPreOrderNode.NodeType = NodeType.Paragraph Then
                        oCompositeNode = DirectCast(oNextPreOrderNode, CompositeNode)
                    End If
                    oNextPreOrderNode = oNextPreOrderNode.NextPreOrder(oTargetNode)
                Loop Until oNextPreOrderNode Is Nothing
            End If
            If oCompositeNode Is Nothing Then oCompositeNode = DirectCast(oTargetNode.ParentNode.InsertAfter(New Paragraph(Document), oTargetNode), CompositeNode)
        End If
        Dim oRetNode As Node
        ' A start marker goes in front of the paragraph's content and an end marker after it,
        ' so the pair spans everything from the first to the last inserted paragraph. Any
        ' other node type inserts nothing and returns Nothing.
        If oBookmarkNode.NodeType = NodeType.BookmarkStart Then
            oRetNode = oCompositeNode.PrependChild(oBookmarkNode)
        ElseIf oBookmarkNode.NodeType = NodeType.BookmarkEnd Then
            oRetNode = oCompositeNode.AppendChild(oBookmarkNode)
        Else
            oRetNode = Nothing
        End If
        Return oRetNode
    End Function

    ''' <summary>
    ''' Allows the caller to insert any Aspose Word document object or body into the 
    ''' currently generating item based on the discoverable section, as it is indicated in this block code.
    ''' </summary>
    ''' <param name="oNode">The node to be inserted</param>
    ''' <param name="oDestinationNode">The previously inserted node that is beinged used as the start point to insert after</param>
    ''' <returns>A List(Of Node) of the nodes inserted. It contains Node instead of Document since the method also intakes a Body</returns>
    Public Function InsertNode(oNode As Node, Optional oDestinationNode As Node = Nothing) As List(Of Node)
        Dim lst As New List(Of Node)
        If oNode.NodeType = NodeType.Body Then
            Dim oBody As Body = DirectCast(oNode, Body)
            AsposeHelper.DebugOutputNode("", oBody)
            If oDestinationNode IsNot Nothing Then
                'iterate in reverse order
                For i As Integer = oBody.ChildNodes.Count - 1 To 0 Step -1
                    lst.AddRange(InsertNode(oBody.ChildNodes(i), oDestinationNode))
                Next
            Else
                For Each oChild As Node In oBody.ChildNodes
                    lst.AddRange(InsertNode(oChild, oDestinationNode))
                Next
            End If
        ElseIf oNode.NodeType = NodeType.Document Then
            ' Insert whole document
            If oDestinationNode Is Nothing Then
                oDestinationNode = GetInsertionNode()
            End If
            ' A whole document goes in with its section formatting, and the adjacent sections
            ' are merged afterwards.
            lst.AddRange(InsertDocumentWithSectionFormatting(oDestinationNode, DirectCast(oNode, Document), True))
        Else
            If oDestinationNode Is Nothing Then
                oDestinationNode = GetInsertionNode()
            End If
            Dim oImportedNode As Node = oNode.Clone(True)
            ' Import into new document if necessary
            If Not oDestinationNode.Document.Equals(oImportedNode) Then
                oImportedNode = (New NodeImporter(oImportedNode.Document, oDestinationNode.Document, ImportFormatMode.UseDestinationStyles)).ImportNode(oImportedNode, True)
            End If
            ' Non-document nodes are deep-cloned and inserted directly after the destination.
            lst.Add(oDestinationNode.ParentNode.InsertAfter(oImportedNode, oDestinationNode))
        End If
        Return lst
    End Function


    Private Function InsertDocument(oDocument As Document, fTrimEmptyParagraphs As Boolean) As List(Of Node)
        Dim oDestinationNode As Node = GetInsertionNode()
        ' Only insert after a paragraph or table; otherwise append a new paragraph to insert after.
        If oDestinationNode.NodeType <> NodeType.Paragraph AndAlso oDestinationNode.NodeType <> NodeType.Table Then
            oDestinationNode = Document.LastSection.Body.AppendParagraph("")
        End If

        Dim lstNewNodes As List(Of Node) = InsertDocument(oDestinationNode, oDocument, fTrimEmptyParagraphs)

        If fTrimEmptyParagraphs Then lstNewNodes = TrimEmptyParagraphs(lstNewNodes)
        Dim fBeginningInsertionPoint As Boolean = (oDestinationNode.PreviousSibling IsNot Nothing AndAlso oDestinationNode.PreviousSibling.NodeType = NodeType.Table)
        Dim fEndingInsertionPoint As Boolean = (oDestinationNode.NextSibling IsNot Nothing AndAlso oDestinationNode.NextSibling.NodeType = NodeType.Table)
        Return lstNewNodes
    End Function

    Public Function InsertDocument(oDocument As Document, oDestinationNode As Node, fInsertInline As Boolean, fTrimEmptyParagraphs As Boolean) As List(Of Node)

        If fInsertInline Then

            AsposeHelper.ReplaceHardReturns(oDocument)

            ' When the destination's text opens a merge field with "{", move forward until a
            ' sibling contains the closing "}". The insertion then follows the whole field
            ' even when it spans several nodes. Stops at the last sibling if no "}" is found.
            If (oDestinationNode.Range.Text.Contains("{")) Then
                While Not oDestinationNode.Range.Text.Contains("}")
                    If oDestinationNode.NextSibling Is Nothing Then
                        Exit While
                    End If
                    oDestinationNode = oDestinationNode.NextSibling
                End While
            End If
        End If

        ' Block insertion needs a paragraph as the anchor, so any other node is replaced by
        ' its ancestor paragraph.
        If fInsertInline = False Then If Not oDestinationNode.NodeType.Equals(NodeType.Paragraph) Then oDestinationNode = AsposeHelper.GetAncestorParagraph(oDestinationNode)
        Dim lstNewNodes As List(Of Node) = InsertDocument(oDestinationNode, oDocument, fTrimEmptyParagraphs)
        If fTrimEmptyParagraphs Then lstNewNodes = TrimEmptyParagraphs(lstNewNodes)

        Return lstNewNodes

    End Function

#Region "Signoff Sheet Support Methods"
    Private Sub InsertSignoffSheet()

        Dim signoffTemplate As CompositeNode = Nothing, signoffDoc As Document = Nothing
        If EnhancedTemplateHelper IsNot Nothing Then signoffTemplate = EnhancedTemplateHelper.GetBestSignoffSheetTemplate(MergeFieldReplacer)

        If signoffTemplate Is Nothing Then
            Dim sTemplatePath As String = FileRetriever.GetTemplateSetItemPath(TemplateType.InsertSignOffSheet, 0) ' signoff sheet
            signoffDoc = AsposeHelper.LoadDocument(sTemplatePath)
        End If

        If signoffTemplate IsNot Nothing OrElse signoffDoc IsNot Nothing Then

            Dim firstSection = Document.FirstSection
            ' The original first section now starts on a new page after the signoff sheet. The
            ' clone placed before it keeps the same page setup.
            firstSection.PageSetup.SectionStart = SectionStart.NewPage

            Dim newSection As Section = DirectCast(firstSection.Clone(True), Section)
            newSection.Body.RemoveAllChildren()
            ' Inserted at index 0, the signoff sheet becomes the first section of the letter.
            Document.Sections.Insert(0, newSection)

            ' Insert the signoff sheet.
            Dim insertPoint As Node = newSection.Body.AppendParagraph("")
            If signoffDoc IsNot Nothing Then
                Dim sectionList As List(Of Node) = InsertDocument(insertPoint, signoffDoc, True)
                For Each insertedNode As Node In sectionList
                    MergeFieldReplacer.ProcessNode(insertedNode)
                Next
            ElseIf signoffTemplate IsNot Nothing Then
                Dim sectionList As List(Of Node) = InsertNode(signoffTemplate, insertPoint)
                For Each insertedNode As Node In sectionList
                    MergeFieldReplacer.ProcessNode(insertedNode)
                Next
            End If
            insertPoint.Remove()

            ' The letter itself counts from page 1 again after the signoff sheet, and its
            ' fields are refreshed so PAGE results reflect that.
            firstSection.PageSetup.RestartPageNumbering = True

            ' firstSection still refers to the original letter section, now the second one,
            ' not the inserted sheet.
            firstSection.Range.UpdateFields()

        End If
    End Sub

#End Region

    Private Sub TrimEmptyBeginningParagraph(oDoc As Document)
        Dim fFirstNonEmpty As Boolean = True
        Dim firstSection As Section = oDoc.FirstSection
        If firstSection IsNot Nothing AndAlso firstSection.Body IsNot Nothing Then
            Dim oAncestorParagraph As Node = Nothing

            ' Only the first of a run of leading empty paragraphs is removed, and only when a
            ' non-empty node follows the run. [empty, empty, text] loses one paragraph. A body
            ' of nothing but empty paragraphs loses none.
            For Each oNode As Node In firstSection.Body.ChildNodes
                If oNode.NodeType = NodeType.Paragraph AndAlso AsposeHelper.IsParagraphEmpty(DirectCast(oNode, Paragraph), False) Then
                    fFirstNonEmpty = False
                    If oAncestorParagraph Is Nothing Then oAncestorParagraph = oNode
                Else
                    If fFirstNonEmpty Then Exit Sub
                    If oAncestorParagraph IsNot Nothing Then
                        oAncestorParagraph.Remove()
                        Exit Sub
                    End If
                End If
            Next
        End If
    End Sub

    Private Sub TrimEmptyEndParagraphs(oDoc As Document)
        Do
            Dim oSection As Section = oDoc.LastSection
            If oSection IsNot Nothing AndAlso oSection.Body IsNot Nothing Then
                Dim oParagraph As Paragraph = Nothing
                ' Stops at the first non-paragraph node, so a table at the end keeps any empty
                ' paragraphs before it.
                Do Until oSection.Body.LastChild Is Nothing OrElse oSection.Body.LastChild.NodeType <> NodeType.Paragraph
                    oParagraph = DirectCast(oSection.Body.LastChild, Paragraph)
                    If oParagraph IsNot Nothing AndAlso Not AsposeHelper.IsParagraphEmpty(oParagraph, True) Then Exit Do
                    DirectCast(oParagraph, Node).Remove()
                Loop
                ' A last section with no text is removed and the check repeats on the new last
                ' section. The first section is never removed.
                If oDoc.Sections.Count > 1 AndAlso Util.Empty(DirectCast(oSection.Body, Node).Range.Text) Then
                    DirectCast(oSection, Node).Remove()
                    Continue Do
                End If
            End If
            Exit Do
        Loop
    End Sub

    Private Function TrimEmptyParagraphs(oInsertedNodes As List(Of Node)) As List(Of Node)
        'Trim empty beginning paragraphs
        Dim lstParagraphs As New List(Of Paragraph)
        For Each oNode As Node In oInsertedNodes
            Dim oSourceNode As Node = oNode
            While oSourceNode IsNot Nothing
                If oSourceNode.NodeType = NodeType.Paragraph Then lstParagraphs.Add(DirectCast(oSourceNode, Paragraph))
                oSourceNode = oSourceNode.NextPreOrder(oNode)
            End While
        Next

        ' Leading and trailing empty paragraphs are removed across all inserted nodes, in
        ' document order. When every paragraph is empty, all of them go.
        For Each oParagraph As Paragraph In lstParagraphs
            If Not AsposeHelper.IsParagraphEmpty(oParagraph, False) Then Exit For
            If oParagraph.ParentNode IsNot Nothing Then oParagraph.Remove()
        Next


        For i As Integer = lstParagraphs.Count - 1 To 0 Step -1
            If Not AsposeHelper.IsParagraphEmpty(lstParagraphs(i), False) Then Exit For
            If lstParagraphs(i).ParentNode IsNot Nothing Then lstParagraphs(i).Remove()
        Next


        Dim lstRetVal As New List(Of Node)
        For Each oNode As Node In oInsertedNodes
            ' Only nodes still attached to the document are returned.
            If oNode.ParentNode IsNot Nothing Then lstRetVal.Add(oNode)
        Next

        Return lstRetVal

    End Function

#Region "Aspose Document Insert"
    '*********************************************************************
    Private Function InsertDocument(insertAfterNode As Node, srcDoc As Document, fTrimEmptyEndParagraphs As Boolean) As List(Of Node)
        Dim insertedNodes As New List(Of Node)
        ' Make sure the import is into a composite node
        Dim fInsertInline As Boolean = False

        ' If object to insert inline, handle as such
        If Not insertAfterNode.NodeType.Equals(NodeType.Paragraph) And Not insertAfterNode.NodeType.Equals(NodeType.Table) Then fInsertInline = True

        Dim cmpNode As CompositeNode = insertAfterNode.ParentNode

        ' UseDestinationStyles makes imported paragraphs take the target document's style
        ' definitions when names match.
        Dim importer As New NodeImporter(srcDoc, insertAfterNode.Document, ImportFormatMode.UseDestinationStyles)
        For Each sourceSection As Section In srcDoc.Sections
            For Each sourceNode As Node In sourceSection.Body
                'Added below to not insert empty end paragraphs at the end of the document. This seemed to be an issue with some
                'newer templates with lots of empty spaces (from templates created with newer versions of Word? How were those adding extra empty paragraphs?
                'Seems an easy enough thing to check though.
                If fTrimEmptyEndParagraphs Then
                    If sourceNode.NodeType.Equals(NodeType.Paragraph) Then
                        Dim para As Paragraph = DirectCast(sourceNode, Paragraph)
                        ' Only an empty paragraph that ends a source section is skipped, so
                        ' empty paragraphs elsewhere in the template are kept.
                        If para.IsEndOfSection AndAlso Not para.HasChildNodes Then Continue For
                    End If
                End If
                Dim newNode As Node = importer.ImportNode(sourceNode, True)
                ' Documents marked with this Comments property get their text-import styles
                ' adjusted on every imported node.
                If srcDoc.BuiltInDocumentProperties.Comments = "IMPORTED TEXT FILE" Then AsposeHelper.DocumentFixTextDocumentStyles(newNode)

                'If it is an inline item then process it differently from adding a paragraph or other block element
                If fInsertInline Then
                    ' Add each paragraph individually since there are paragraphs
                    Dim fragment As CompositeNode = TryCast(newNode, CompositeNode)
                    If fragment IsNot Nothing Then
                        For Each oNode As Node In fragment.ChildNodes
                            insertAfterNode = cmpNode.InsertAfter(oNode.Clone(True), insertAfterNode)
                        Next
                    End If

                    ' After the first inline block, insertion returns to block level after the
                    ' paragraph that holds the inserted content.
                    insertAfterNode = AsposeHelper.GetAncestorParagraph(insertAfterNode)
                    insertedNodes.Add(insertAfterNode)
                    cmpNode = insertAfterNode.ParentNode
                    fInsertInline = False 'Just to make sure we set the end point node back to false
                Else
                    insertedNodes.Add(newNode)

                    cmpNode.InsertAfter(newNode, insertAfterNode)

                    insertAfterNode = newNode
                End If
            Next
        Next
        Return insertedNodes
    End Function

    ''' <summary>
    ''' Inserts the document as well as the formatting including margins
    ''' </summary>
    Public Function InsertDocumentWithSectionFormatting(insertAfterNode As Node, srcDoc As Document, Optional mergeAdjacentSections As Boolean = False) As List(Of Node)
        Dim insertedNodes As New List(Of Node) ' List of content to return after insertion into the new document

        Dim insertInline As Boolean = False ' tracks whether the content is inserted inline
        If Not insertAfterNode.NodeType.Equals(NodeType.Paragraph) And Not insertAfterNode.NodeType.Equals(NodeType.Table) Then insertInline = True
        Dim destinationDoc As Document = DirectCast(insertAfterNode.Document, Document)

        ' Fix for header crash in Aspose
        AsposeHelperOld.FixFoonoteSettings(srcDoc)
        AsposeHelperOld.FixFoonoteSettings(destinationDoc)

        ' Find the section of the insertion point
        Dim currentSection As Section = DirectCast(insertAfterNode.GetAncestor(NodeType.Section), Section)

        ' If the current section is null (no closing text after the item) make a new section
        If currentSection Is Nothing Then
            currentSection = New Section(insertAfterNode.Document)
            destinationDoc.Sections.Add(currentSection)
        End If

        ' Split the current section. A childless clone with the same page setup is placed
        ' right after it, and every node after the insertion point is moved into that clone
        ' below, so the imported sections can go between the two halves.
        Dim newSection As Section = DirectCast(currentSection.Clone(False), Section)
        newSection.EnsureMinimum()
        ' EnsureMinimum adds a paragraph. Removing it leaves the clone's body holding only the
        ' moved nodes.
        newSection.Body.FirstParagraph.Remove()
        CType(destinationDoc, CompositeNode).InsertAfter(newSection, currentSection)

        Dim childNode As Node = insertAfterNode.NextSibling
        While childNode IsNot Nothing
            If insertInline Then ' If not in a section node insert all the remaining nodes inline from here
                Dim source As CompositeNode = childNode.ParentNode
                Dim frag As CompositeNode = TryCast(childNode, CompositeNode)
                If frag IsNot Nothing Then
                    For Each childChildNode As Node In frag.ChildNodes
                        childNode = source.InsertAfter(childChildNode.Clone(True), childNode)
                    Next
                End If

                childNode = AsposeHelper.GetAncestorParagraph(insertAfterNode)
                source = childNode.ParentNode
                insertInline = False

            Else ' In a section node so move the node into the newSection clone
                Dim nextSibling As Node = childNode.NextSibling
                CType(newSection.Body, CompositeNode).AppendChild(childNode)
                childNode = nextSibling
            End If
        End While

        Dim importer As New NodeImporter(srcDoc, destinationDoc, ImportFormatMode.KeepSourceFormatting)
        For Each importFromSection As Section In srcDoc.Sections
            Dim importToSection As Section = DirectCast(importer.ImportNode(importFromSection, True), Section)
            If srcDoc.BuiltInDocumentProperties.Comments = "IMPORTED TEXT FILE" Then AsposeHelper.DocumentFixTextDocumentStyles(importToSection)

            ' Each imported section goes after the previous one, which keeps the source order.
            ' KeepSourceFormatting keeps the source's own margins and page setup on each
            ' section.
            CType(destinationDoc, CompositeNode).InsertAfter(importToSection, currentSection)
            insertedNodes.Add(importToSection)
            ReassignedDuplicatedStyles(importToSection)
            currentSection = importToSection
        Next

        ' The caller gets body children, not sections. ToArray takes a copy because the list
        ' is changed inside the loop.
        For Each s As Section In insertedNodes.OfType(Of Section).ToArray() ' To avoid "Collection was modified" exception.
            insertedNodes.Remove(s)
            If s.Body IsNot Nothing Then
                For Each child As Node In s.Body.ChildNodes
                    insertedNodes.Add(child)
                Next
            End If
        Next

        ' This is used in SmartDoc to fix a sizing issue
        If mergeAdjacentSections AndAlso currentSection IsNot Nothing Then
            ' Merging keeps the page setup of the earlier section and moves the later
            ' section's body into it. The first call folds the split-off tail into the last
            ' imported section, the second folds whatever follows.
            MergeWithNextSibling(currentSection)
            MergeWithNextSibling(DirectCast(currentSection.NextSibling, Section))

            ' Now repeat the process in the outer document (called in case the item is located in a section with additional nodes following it...
            currentSection = DirectCast(insertAfterNode.GetAncestor(NodeType.Section), Section)
            If currentSection IsNot Nothing Then MergeWithNextSibling(currentSection)

        End If

        Return insertedNodes

    End Function

    Private Sub ReassignedDuplicatedStyles(node As Node)
        ' This bit of code retags all paragraph with invalid styles replaced by the importer old-style with their _1 extension
        ' so old-style styles may still be used.
        Dim sourceNode As Node = node

        While Not node Is Nothing
            ' Interestingly the styles named by instnace are retagged with the _instance extension rather than the
            ' GUID extension. So checking to see if the style ends just in '_n'
            Dim paraNode As Paragraph = TryCast(node, Paragraph)
            If Not paraNode Is Nothing Then
                Dim styleName As String = paraNode.ParagraphFormat.Style.Name
                ' Only a single trailing digit is matched. "Body Text_2" becomes "Body Text",
                ' while "Style_12" is left as it is.
                If Regex.IsMatch(styleName, "_\d$") Then
                    ' Trim the styleName back and set the style
                    styleName = styleName.Substring(0, styleName.LastIndexOf("_"))
                    ' The replacement style comes from this generator's Document, not from the
                    ' document that owns the node.
                    paraNode.ParagraphFormat.Style = Document.Styles(styleName)
                End If
            End If

            node = node.NextPreOrder(sourceNode)
        End While
    End Sub

    'This function appends all nodes of the next sibling section to the end of this section,
    'then deletes the next sibling section
    Private Shared Sub MergeWithNextSibling(thisSection As Section)
        If thisSection Is Nothing Then Return
        Dim nextSection As Section = DirectCast(thisSection.NextSibling, Section)
        If nextSection Is Nothing Then Return

        ' ToArray takes a snapshot because each node is removed from the collection being
        ' read.
        For Each oNode As Node In nextSection.Body.ChildNodes.ToArray()
            oNode.Remove()
            thisSection.Body.AppendChild(oNode)
        Next

        nextSection.Remove()
    End Sub


    Private Shared Sub FixSiblingSection(currentNode As Section)
        Dim sibSection As Section = DirectCast(currentNode.NextSibling, Section)
        If sibSection Is Nothing Then Return
        sibSection.PageSetup.SectionStart = SectionStart.Continuous
    End Sub

    '*********************************************************************
#End Region

#Region "Agenda and Minutes Attendance Functions"

    'this function sets the appropriate DB reference used for attendance 
    Private dsAttendance As DB = Nothing

    'SED-1228 - At this time, the only public method in the DB class to return a row requires a filter to be passed
    'These filters are a bummer to build for this highly repetitive ask, so adding a method to get a single attendance row here
    Public Function GetAttendee(sFilter As String, sSort As String) As DB_1_0.AttendanceRow
        Dim rows = GetAttendees(sFilter, sSort)

        ' Returns the first row in sSort order, or Nothing when none match.
        If rows.Length = 0 Then Return Nothing

        Return rows(0)
    End Function

    'SED-1228 - The attendance data access should move to p2 pattern with strong typing coming from the M2ServerCore
    'or some other low level server functionality. This should only get you a running start on doing that work, though
    Public Function GetAttendees(sFilter As String, sSort As String) As DB_1_0.AttendanceRow()
        If dsAttendance Is Nothing Then
            ' With no attendance rows for the meeting on an agenda, members are filled into a
            ' merged copy so DataCache itself is not changed. The chosen set is cached until
            ' the next generation's CleanUp.
            If DataCache.Attendance.Select("MeetingID = " & MeetingRow.MeetingID).Length = 0 AndAlso GeneratingAgenda Then
                ' If attendance we may need to fake it for an agenda
                dsAttendance = New DB
                dsAttendance.Merge(DataCache)
                AgendaAttendanceFill()
            Else
                dsAttendance = DataCache
            End If
        End If

        'Typed datasets return typed rows.
        Dim typedRows = DirectCast(dsAttendance.Attendance.Select("MeetingID = " & MeetingRow.MeetingID & " AND " & sFilter, sSort), DB_1_0.AttendanceRow())

        If typedRows IsNot Nothing Then
            Return typedRows
        Else
            Return Nothing
        End If
    End Function

    Public Function GetStatusID(sStatusName As String) As Integer
        If dsAttendance Is Nothing Then
            If DataCache.Attendance.Select("MeetingID = " & MeetingRow.MeetingID).Length = 0 AndAlso GeneratingAgenda Then
                ' If attendance we may need to fake it for an agenda
                dsAttendance = New DB
                dsAttendance.Merge(DataCache)
                AgendaAttendanceFill()
            Else
                dsAttendance = DataCache
            End If
        End If

        'This is not filtered to the meeting, for some reason
        Dim typedStatus = DirectCast(dsAttendance.AttendanceStatus.Select("AttendanceStatusName Like '" & If(sStatusName, "").Replace("'", "''") & "'"), DB_1_0.AttendanceStatusRow())

        If typedStatus IsNot Nothing AndAlso typedStatus.Length > 0 Then
            Return typedStatus(0).AttendanceStatusID
        Else
            Return 0
        End If

    End Function

    Private Sub AgendaAttendanceFill()
        Dim i As Integer = 1
        For Each oUserAccount As DB_1_0.UserAccountRow In DataCacheUtil.GetMembers(MeetingGroupID)

            If Util.FindRow(dsAttendance.Attendance, "MeetingID=" & MeetingRow.MeetingID & " AND UserID=" & oUserAccount.UserID, Nothing, DataViewRowState.CurrentRows) Is Nothing Then

                Dim oAttendanceRow As DB_1_0.AttendanceRow = dsAttendance.Attendance.NewAttendanceRow
                oAttendanceRow.MeetingID = MeetingRow.MeetingID
                oAttendanceRow.UserID = oUserAccount.UserID
                oAttendanceRow.Voter = DataCacheUtil.IsUserVoterFor(oAttendanceRow.UserID, MeetingGroupID)
                ' The counter advances for every member, including those already present. The
                ' third member gets Sort 3 even if the second was skipped.
                oAttendanceRow.Sort = CShort(i)

                oAttendanceRow.FullName = DataCacheUtil.GetUserFullName(oUserAccount, "Unknown")

                Dim sTitle As String = DataCacheUtil.GetUserTitle(oUserAccount.UserID, MeetingGroupID, 0, Nothing)
                'added for MTK-178 Set the title if it exists. Previus versions will alwyss display the board titles on the agenda
                If sTitle IsNot Nothing Then
                    oAttendanceRow.Title = sTitle
                End If

                oAttendanceRow.Organization = AgencySettings.AgencyName
                dsAttendance.Attendance.AddAttendanceRow(oAttendanceRow)

            End If

            i = i + 1
        Next

    End Sub

#End Region

    Friend Property CurrentRepeater As IMergeFieldRepeater

    Public Function ResolveText(sMergeField As String) As String
        Return MergeFieldReplacer.ProcessText(sMergeField)
    End Function

    'SED-1721
    Private disposedValue As Boolean ' To detect redundant calls

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' Dispose only drops the document reference. Calling it twice does nothing
                ' more.
                If moDocument IsNot Nothing Then
                    moDocument = Nothing
                End If

            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#Region "Interface Implementation"

    Public Function LoadDocument(file As FileToken, localFileHelper As ILocalFileHelperService) As IWithMergeFields Implements IGenerator.LoadDocument
        Return New AsposeMergeDocument(file, localFileHelper)
    End Function

    Private mHeaderOverride As String

    Private Shared mAppliedLicense As Boolean

    Public Sub OverrideCurrentItem(item As AgendaOrMinutesItem, action As Action(Of Generator))
        Dim saved = CurrentItem
        ' The previous item is restored in Finally, even when the action throws.
        Try
            CurrentItem = item
            action.Invoke(Me)
        Finally
            CurrentItem = saved
        End Try
    End Sub

#End Region

End Class
