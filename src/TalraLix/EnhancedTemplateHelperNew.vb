' Reads a "Templates" XML block from an Aspose.Words document into six lists of template items:
' item templates, opening text, closing text, signoff sheet, variables and document setup. For
' each list it then picks the item with the highest MatchScore. Create must run first, because it
' reads the block and its optional AutoIndent attribute and fills every list. The getters,
' GetVariableReplacement and ApplyCustomProperties score the candidates and use the winner's node
' or text. Close inserts the closing text through the Generator and extracts the Templates block
' again, so it belongs at the end.
Imports Aspose.Words
''' <summary>
''' Helps with extracting templates from a document, and choosing the best tempalte as needed.
'''
''' At this time, EnhancedTemplateHelper directly references EnhancedTemplateItem.  As such,
''' things like Multilingual templates require no knowledge here.
''' </summary>
Friend Class EnhancedTemplateHelperNew
    Implements IReplacingCallback

#Region "Construction"
    ''' <summary>
    ''' Returns Nothing both when the document has no Templates block and when any step below
    ''' throws, so a caller cannot tell a missing block from a faulty one.
    ''' </summary>
    Public Shared Function Create(ByVal oDocument As Document, ByVal oGenerator As Generator) As EnhancedTemplateHelperNew
        Dim oThis As New EnhancedTemplateHelperNew(oGenerator)

        Try

            ' Passes False here, while Close passes True for the same tag once generation is
            ' finished.
            Dim oTemplateBlock As TemplateXMLBlock = AsposeHelperOld.AsposeExtractXMLBlock(oDocument, "Templates", False)

            If oTemplateBlock Is Nothing Then Return Nothing

            Dim iIndent As Double
            ' GlobalAutoIndent stays Nothing unless the attribute is present and parses as a
            ' number under the invariant culture. For example, AutoIndent="1.5" gives 1.5.
            If oTemplateBlock.Attributes.ContainsKey("AutoIndent") AndAlso Double.TryParse(oTemplateBlock.Attributes("AutoIndent"), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, iIndent) Then
                oThis.GlobalAutoIndent = iIndent
            End If

            ' The fields start as empty lists, and each assignment replaces one with the extracted
            ' items; the whole helper is discarded if any extraction throws.
            oThis.moBeforeTextTemplates = oThis.ExtractBeforeTextTemplates(oTemplateBlock)

            oThis.moAfterTextTemplates = oThis.ExtractAfterTextTemplates(oTemplateBlock)

            oThis.moSignoffSheetTemplates = oThis.ExtractSignoffSheetTemplates(oTemplateBlock)

            oThis.moTemplates = oThis.ExtractTemplates(oTemplateBlock)

            oThis.moVariableTemplates = oThis.ExtractVariableTemplates(oTemplateBlock)

            oThis.moDocumentSetupTemplates = oThis.ExtractDocumentSetupTemplates(oTemplateBlock)

            Return oThis

        Catch oErr As Exception
            Return Nothing
        End Try
    End Function

    Public Sub New(ByVal oGenerator As Generator)
        moGenerator = oGenerator
    End Sub
#End Region

#Region "Properties and Getters"
    Public ReadOnly Property Generator() As Generator
        Get
            Return moGenerator
        End Get
    End Property

    ''' <summary>
    ''' Set only by Create; it stays Nothing when the attribute is absent or does not parse.
    ''' </summary>
    Public Property GlobalAutoIndent As Double?
        Get
            Return miGlobalAutoIndent
        End Get
        Private Set(ByVal value As Double?)
            miGlobalAutoIndent = value
        End Set
    End Property

#End Region

#Region "Private Methods"
    Private moGenerator As Generator
    Private moTemplates As New List(Of EnhancedTemplateItem)
    Private moBeforeTextTemplates As New List(Of EnhancedTemplateItem)
    Private moAfterTextTemplates As New List(Of EnhancedTemplateItem)
    Private moSignoffSheetTemplates As New List(Of EnhancedTemplateItem)
    Private moVariableTemplates As New List(Of EnhancedTemplateItem)
    Private moDocumentSetupTemplates As New List(Of EnhancedTemplateItem)
    ''' <summary>
    ''' Holds the args of the latest match that was reported to Replacing.
    ''' </summary>
    Private moFindResults As ReplacingArgs
    Private miGlobalAutoIndent As Double? = Nothing

    ''' <summary>
    ''' Searches from the parent of the Templates block for "Template" sub-blocks and wraps each in
    ''' an item that keeps a reference to this helper. The loop ends only when the extractor returns
    ''' Nothing, so it relies on each call with True yielding the next unread block.
    ''' </summary>
    Private Function ExtractTemplates(ByVal oBlock As TemplateXMLBlock) As List(Of EnhancedTemplateItem)
        Dim oRet As New List(Of EnhancedTemplateItem)

        Dim oSubBlock As TemplateXMLBlock = AsposeHelperOld.AsposeExtractXMLBlock(oBlock.ParentNode, "Template", True)

        Do Until oSubBlock Is Nothing
            oRet.Add(New EnhancedTemplateItem(Me, oSubBlock))

            'Get the next template
            oSubBlock = AsposeHelperOld.AsposeExtractXMLBlock(oBlock.ParentNode, "Template", True)
        Loop

        Return oRet
    End Function

    ''' <summary>
    ''' Same extraction loop for "OpeningText" blocks; GetBestBeforeTextTemplate chooses among them.
    ''' </summary>
    Private Function ExtractBeforeTextTemplates(ByVal oBlock As TemplateXMLBlock) As List(Of EnhancedTemplateItem)
        Dim oRet As New List(Of EnhancedTemplateItem)

        Dim oSubBlock As TemplateXMLBlock = AsposeHelperOld.AsposeExtractXMLBlock(oBlock.ParentNode, "OpeningText", True)

        Do Until oSubBlock Is Nothing
            oRet.Add(New EnhancedTemplateItem(Me, oSubBlock))

            'Get the next template
            oSubBlock = AsposeHelperOld.AsposeExtractXMLBlock(oBlock.ParentNode, "OpeningText", True)
        Loop

        Return oRet
    End Function

    ''' <summary>
    ''' Same extraction loop for "ClosingText" blocks, which Close uses through
    ''' GetBestAfterTextTemplate.
    ''' </summary>
    Private Function ExtractAfterTextTemplates(ByVal oBlock As TemplateXMLBlock) As List(Of EnhancedTemplateItem)
        Dim oRet As New List(Of EnhancedTemplateItem)

        Dim oSubBlock As TemplateXMLBlock = AsposeHelperOld.AsposeExtractXMLBlock(oBlock.ParentNode, "ClosingText", True)

        Do Until oSubBlock Is Nothing
            oRet.Add(New EnhancedTemplateItem(Me, oSubBlock))

            'Get the next template
            oSubBlock = AsposeHelperOld.AsposeExtractXMLBlock(oBlock.ParentNode, "ClosingText", True)
        Loop

        Return oRet
    End Function

    ''' <summary>
    ''' Same extraction loop for "SignoffSheet" blocks.
    ''' </summary>
    Private Function ExtractSignoffSheetTemplates(ByVal oBlock As TemplateXMLBlock) As List(Of EnhancedTemplateItem)
        Dim oRet As New List(Of EnhancedTemplateItem)

        Dim oSubBlock As TemplateXMLBlock = AsposeHelperOld.AsposeExtractXMLBlock(oBlock.ParentNode, "SignoffSheet", True)

        Do Until oSubBlock Is Nothing
            oRet.Add(New EnhancedTemplateItem(Me, oSubBlock))

            'Get the next template
            oSubBlock = AsposeHelperOld.AsposeExtractXMLBlock(oBlock.ParentNode, "SignoffSheet", True)
        Loop

        Return oRet
    End Function

    ''' <summary>
    ''' Same extraction loop for "Variable" blocks; each block needs a Name attribute, or
    ''' GetVariableReplacement throws.
    ''' </summary>
    Private Function ExtractVariableTemplates(ByVal oBlock As TemplateXMLBlock) As List(Of EnhancedTemplateItem)
        Dim oRet As New List(Of EnhancedTemplateItem)

        Dim oSubBlock As TemplateXMLBlock = AsposeHelperOld.AsposeExtractXMLBlock(oBlock.ParentNode, "Variable", True)

        Do Until oSubBlock Is Nothing
            oRet.Add(New EnhancedTemplateItem(Me, oSubBlock))

            'Get the next variable
            oSubBlock = AsposeHelperOld.AsposeExtractXMLBlock(oBlock.ParentNode, "Variable", True)
        Loop

        Return oRet
    End Function

    ''' <summary>
    ''' Same extraction loop for "DocumentSetup" blocks, which ApplyCustomProperties reads.
    ''' </summary>
    Private Function ExtractDocumentSetupTemplates(ByVal oBlock As TemplateXMLBlock) As List(Of EnhancedTemplateItem)
        Dim oRet As New List(Of EnhancedTemplateItem)

        Dim oSubBlock As TemplateXMLBlock = AsposeHelperOld.AsposeExtractXMLBlock(oBlock.ParentNode, "DocumentSetup", True)

        Do Until oSubBlock Is Nothing
            oRet.Add(New EnhancedTemplateItem(Me, oSubBlock))

            'Get the next template
            oSubBlock = AsposeHelperOld.AsposeExtractXMLBlock(oBlock.ParentNode, "DocumentSetup", True)
        Loop

        Return oRet
    End Function

    ''' <summary>
    ''' {0} is filled with Environment.NewLine, so the message shows on two lines.
    ''' </summary>
    Private Const InvalidCharactersInTemplate = "Could not process a variable in the template.{0}" &
        "The ""Name"" variable template may have some invalid characters"
#End Region

#Region "Methods that augment Find/Replace and Insert"
    ''' <summary>
    ''' Returning Stop ends a find/replace run at its first match without replacing it, leaving that
    ''' match in moFindResults.
    ''' </summary>
    Public Function Replacing(args As ReplacingArgs) As ReplaceAction Implements IReplacingCallback.Replacing
        moFindResults = args
        Return ReplaceAction.Stop
    End Function
#End Region

#Region "Methods related to templates"
    ''' <summary>
    ''' Returns the winning item itself rather than its node, for callers that need its attributes.
    ''' </summary>
    Public Function GetBestTemplate(ByVal oItem As M2Common.AgendaOrMinutesItem) As EnhancedTemplateItem
        Return GetBestTemplateItem(oItem, moTemplates)
    End Function

    ''' <summary>
    ''' Returns the winning item's template node, or Nothing when no item scores above zero.
    ''' </summary>
    Public Function GetBestTemplate(ByVal oItem As M2Common.AgendaOrMinutesItem, ByVal oMergeFieldReplacer As MergeFieldReplacer) As CompositeNode
        Dim oTemplateItem As EnhancedTemplateItem = GetBestTemplateItem(oItem, moTemplates)
        If oTemplateItem IsNot Nothing Then
            Return oTemplateItem.GetTemplate()
        Else
            Return Nothing
        End If
    End Function

    Public Function GetBestBeforeTextTemplate(ByVal oMergeFieldReplacer As MergeFieldReplacer) As CompositeNode
        ' Passes Nothing as the item, so the choice rests on how MatchScore scores a null item.
        Dim oTemplateItem As EnhancedTemplateItem = GetBestTemplateItem(Nothing, moBeforeTextTemplates)
        If oTemplateItem IsNot Nothing Then
            Return oTemplateItem.GetTemplate()
        Else
            Return Nothing
        End If
    End Function

    Public Function GetBestAfterTextTemplate(ByVal oMergeFieldReplacer As MergeFieldReplacer) As CompositeNode
        Dim oTemplateItem As EnhancedTemplateItem = GetBestTemplateItem(Nothing, moAfterTextTemplates)
        If oTemplateItem IsNot Nothing Then
            Return oTemplateItem.GetTemplate()
        Else
            Return Nothing
        End If
    End Function

    Public Function GetBestSignoffSheetTemplate(ByVal oMergeFieldReplacer As MergeFieldReplacer) As CompositeNode
        Dim oTemplateItem As EnhancedTemplateItem = GetBestTemplateItem(Nothing, moSignoffSheetTemplates)
        If oTemplateItem IsNot Nothing Then
            Return oTemplateItem.GetTemplate()
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Only a score strictly above the running best replaces it, starting from 0. Items scoring 0
    ''' or less never win, and ties go to the earlier item; for scores 2, 5, 5 the second item wins.
    ''' An empty list gives Nothing.
    ''' </summary>
    Private Function GetBestTemplateItem(ByVal oItem As M2Common.AgendaOrMinutesItem, ByVal oTemplates As List(Of EnhancedTemplateItem)) As EnhancedTemplateItem
        'Get initial StartDocumentBuilder template
        Dim iBestScore As Integer = 0
        Dim oBestTemplate As EnhancedTemplateItem = Nothing

        For Each oTemplateItem As EnhancedTemplateItem In oTemplates

            Dim iScore As Integer = oTemplateItem.MatchScore(oItem)

            If iScore > iBestScore Then
                iBestScore = iScore
                oBestTemplate = oTemplateItem
            End If

        Next

        If oBestTemplate Is Nothing Then
            Return Nothing 'If No Template for that item type
        Else
            Return oBestTemplate
        End If
    End Function

    ''' <summary>
    ''' Gives the winning item's own AutoIndent; GlobalAutoIndent is not consulted here.
    ''' </summary>
    Public Function GetItemAutoIndent(ByVal oItem As M2Common.AgendaOrMinutesItem) As Double?
        Dim oTemplateItem As EnhancedTemplateItem = GetBestTemplateItem(oItem, moTemplates)

        If oTemplateItem Is Nothing Then
            Return Nothing
        Else
            Return oTemplateItem.AutoIndent
        End If
    End Function

    ''' <summary>
    ''' Scores each variable whose Name matches against the Generator's current item. No match, or a
    ''' best score of 0, gives a tuple of two Nothings rather than Nothing itself.
    ''' </summary>
    Public Function GetVariableReplacement(ByVal sVar As String) As M2Common.Tuple(Of CompositeNode, EnhancedTemplateItem)
        Dim oVariable As EnhancedTemplateItem = Nothing
        Dim iBestScore As Integer = 0

        If moVariableTemplates Is Nothing Then Return Nothing

        For Each oTemplateItem As EnhancedTemplateItem In moVariableTemplates

            If oTemplateItem.GetAttribute("Name") Is Nothing Then
                Throw New Exception(String.Format(InvalidCharactersInTemplate, System.Environment.NewLine))
            End If
            ' Only the template name is lowercased, so sVar must already be lowercase to match:
            ' Name "Chair" matches "chair" but not "Chair".
            If oTemplateItem.GetAttribute("Name").ToLower() = sVar Then
                Dim iScore As Integer = oTemplateItem.MatchScore(moGenerator.CurrentItem)
                If iScore > iBestScore Then
                    iBestScore = iScore
                    oVariable = oTemplateItem
                End If
            End If
        Next

        ' A best score above 0 means oVariable was assigned in the loop.
        If iBestScore > 0 Then
            Return New M2Common.Tuple(Of CompositeNode, EnhancedTemplateItem)(oVariable.GetTemplate(), oVariable)
        Else
            Return New M2Common.Tuple(Of CompositeNode, EnhancedTemplateItem)(Nothing, Nothing)
        End If

    End Function

    ''' <summary>
    ''' Takes the text of the best DocumentSetup template and applies each name="value" pair in it
    ''' to the document. Each pair is tried first on the built-in document properties and then on
    ''' every section's PageSetup. A name that neither accepts is ignored.
    ''' </summary>
    Public Sub ApplyCustomProperties(ByVal oDoc As Aspose.Words.Document)
        Dim oBestTemplate As EnhancedTemplateItem = GetBestTemplateItem(Nothing, moDocumentSetupTemplates)
        If oBestTemplate Is Nothing Then Exit Sub

        'Get text of block
        Dim sText As String = M2Common.Util.ReplaceSpecialQuotes(oBestTemplate.GetTemplate().Range.Text)

        ' The character class also admits a literal '|', and the lazy .*? stops the value at the
        ' next double quote, so a value cannot contain one.
        For Each oMatch As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(sText, "[\w|\d]+="".*?""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            ' The name part cannot contain '=', so the first '=' always separates name from value.
            ' For example, PageWidth="612" gives prop "pagewidth" and value "612".
            Dim iIndex As Integer = oMatch.Value.IndexOf("=")
            Dim sProp As String = oMatch.Value.Substring(0, iIndex).ToLower()
            Dim sValue As String = oMatch.Value.Substring(iIndex + 1).Replace("""", "")

            'Try built in first
            If AsposeHelper.ReflectionSetProperty(oDoc.BuiltInDocumentProperties(), sProp, sValue) Then
                'OK
            Else
                'Try PageSetup next
                For Each oSection As Section In oDoc.Sections
                    ' The section loop stops at the first section that rejects the property, so
                    ' later sections are not tried; if the first section accepts it, all sections
                    ' are set.
                    If AsposeHelper.ReflectionSetProperty(oSection.PageSetup, sProp, sValue) Then
                        'OK
                    Else
                        'Not recognized...
                        Exit For
                    End If
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Inserts the best closing text through the Generator with Nothing as the second argument. It
    ''' then extracts the Templates block from the Generator's document, so no template lookups
    ''' should follow.
    ''' </summary>
    Public Sub Close(ByVal oMergeFieldReplacer As MergeFieldReplacer)
        Dim oAfterTextTemplate As CompositeNode = GetBestAfterTextTemplate(oMergeFieldReplacer)
        If oAfterTextTemplate IsNot Nothing Then
            moGenerator.InsertNode(oAfterTextTemplate, Nothing)
        End If

        'After Everything, Remove XML block...
        AsposeHelperOld.AsposeExtractXMLBlock(Generator.Document, "Templates", True)
    End Sub
#End Region
End Class
