Imports System.Text.RegularExpressions
Imports M2Common
Imports Aspose.Words

Public Class AsposeHelper

    Public Shared Function InsertNode(source As Node, destination As Node) As List(Of Node)
        ' This may add an empty paragraph to the destination's tree.
        destination = GetInsertionNode(destination)

        Dim insertedNodes = New List(Of Node)()
        'if we are working with the body node then get all its child nodes
        'and insert them separately into the context node
        If source.NodeType = NodeType.Body Then
            Dim sourceBodyNode = CType(source, Aspose.Words.Body)
            DebugOutputNode("", sourceBodyNode)
            'if contextNode is not null then loop through all the child nodes
            'of the body and insert them into the contextNode in reverse order
            '(so placement is correct)
            If destination IsNot Nothing Then
                ' Each child is inserted directly after the same destination, so going from last
                ' to first keeps the source order. With children A, B, C, C goes in first, then B
                ' before it, then A, giving A, B, C. The returned list is in reverse document
                ' order.
                For i = sourceBodyNode.ChildNodes.Count - 1 To 0 Step -1
                    insertedNodes.AddRange(InsertNode(sourceBodyNode.ChildNodes(i), destination))
                Next
            Else
                'else (contextNode is null) then just loop through all the child nodes
                'in the order they appear in the source body
                For Each childNode As Node In sourceBodyNode.ChildNodes
                    insertedNodes.AddRange(InsertNode(childNode, destination))
                Next
            End If
        Else
            'if the source node is not a body then just insert it after the context node
            insertedNodes.Add(destination.ParentNode.InsertAfter(source.Clone(True), destination))
        End If
        Return insertedNodes
    End Function

    Public Shared Function ExtractBlocks(source As Aspose.Words.Node, tagName As String) As IEnumerable(Of TemplateBlock)
        Dim blocks As New List(Of TemplateBlock)()
        ' This only ends because each extracted block is removed from source. A start tag with no
        ' matching end tag returns Nothing, which stops the loop and leaves that tag and any later
        ' blocks in the document.
        While True
            Dim block = ExtractBlock(source, tagName, True)
            If block Is Nothing Then Exit While
            blocks.Add(block)
        End While
        Return blocks
    End Function

    Public Shared Function ExtractBlock(source As Aspose.Words.Node, tagName As String, RemoveFromSource As Boolean) As TemplateBlock
        ' For tagName "block", this matches "<block" plus any attributes up to ">", for example
        ' <block name="x">, and the end pattern matches "</block>".
        Dim strStartPattern As String = Regex.Escape("<" & tagName) & "[^>]*>"
        Dim strEndPattern As String = Regex.Escape("</" & tagName) & "[^>]*>"
        Dim args = NodeFinder.FindNode(source, strStartPattern, True)
        If args Is Nothing Then
            Return Nothing
        End If
        Dim nodeStart = args.MatchNode
        Dim startPattern As String = args.Match.Value
        'ensure special quotes are replaced with standard quotes (", ', {, }, :, (, ), [, ])
        startPattern = Util.ReplaceSpecialQuotes(startPattern)
        'replace all spaces with underscore inside parens (name="First Last" -> name="First_Last")
        startPattern = Util.ReplaceInsideParens(startPattern, " ", "_")

        Dim properties = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        ' Picks out key="value" pairs, with the value ending at the next quote. The class also
        ' admits a literal "|".
        For Each regexMatch As Match In Regex.Matches(startPattern, "[\w|\d|_|\{|\}|:|\(|\)]+="".*?""", RegexOptions.IgnoreCase)
            Dim indexOfEquals As Integer = regexMatch.Value.IndexOf("=")
            Dim key As String = regexMatch.Value.Substring(0, indexOfEquals)
            ' Only the key gets spaces back inside parens; values keep the underscores.
            key = Util.ReplaceInsideParens(key, "_", " ")
            Dim value As String = regexMatch.Value.Substring(indexOfEquals + 1)
            value = value.Trim(""""c)
            ' A repeated key keeps its last value.
            properties(key) = value
        Next
        Dim argsEnd = NodeFinder.FindNode(source, strEndPattern, True)
        If argsEnd Is Nothing Then
            Return Nothing
        End If
        Dim nodeEnd = argsEnd.MatchNode

        Dim arrNodes As New List(Of Node)
        Dim fSameParent As Boolean = False
        Dim oContainer As CompositeNode
        If nodeStart.ParentNode.Equals(nodeEnd.ParentNode) Then
            'special case, the beginning and ending tags are in the same container
            fSameParent = True
            'we need special processing for this because if we try and
            ' include the parent paragraph it will also bring in everything else
            ' so instead we clone the paragraph and remove stuff not inside the tags
            Dim content = nodeStart.ParentNode.Clone(True)
            content.Range.Replace(New Regex(strEndPattern & "[^\r]*", RegexOptions.IgnoreCase), "")
            content.Range.Replace(New Regex("[^\r]*?" & strStartPattern, RegexOptions.IgnoreCase), "")

            arrNodes.Add(content)
        Else
            Dim current = nodeStart.ParentNode
            ' Only the siblings strictly between the start tag's container and the end tag's
            ' container are cloned; both tag containers are left out. If the end container is not
            ' a later sibling, the walk runs to the last sibling.
            While current IsNot Nothing AndAlso Not current.Equals(nodeEnd.ParentNode)
                If Not current.Equals(nodeStart.ParentNode) AndAlso Not current.Equals(nodeEnd.ParentNode) Then
                    arrNodes.Add(current.Clone(True))
                End If
                current = current.NextSibling
            End While
        End If

        If fSameParent Then
            'if the tags are in the same container, we will use their clone directly instead of creating a new body
            oContainer = CType(arrNodes(0), CompositeNode)
        Else
            ' The Body is created for source's document but has no parent. InsertNode later
            ' inserts a Body child by child.
            oContainer = New Aspose.Words.Body(source.Document)
            For Each child In arrNodes
                oContainer.AppendChild(child)
            Next
        End If

        ' Dictionary keys ignore case, so "name" is found too; a missing name gives
        ' "untitled_block".
        Dim blockName As String = Util.TryGet(properties, "Name", "untitled_block")
        Dim block As TemplateBlock = New TemplateBlock(tagName, blockName, oContainer, properties)
        If RemoveFromSource Then
            Dim removeNodes As New List(Of Node)
            Dim current = nodeStart
            ' Collect first, then remove, because NextPreOrder needs the tree intact. Everything
            ' from the start tag node to the end tag node in pre-order is removed. Whole
            ' paragraphs lying between them go too, but the paragraphs holding the tags stay,
            ' minus their tag runs.
            While current IsNot Nothing AndAlso Not current.Equals(nodeEnd)
                If Not IsAncestorOf(current, nodeEnd) Then removeNodes.Add(current)
                current = current.NextPreOrder(source)
            End While
            ' If the loop ended without meeting nodeEnd, current is Nothing and every node after
            ' the start tag inside source has already been listed for removal.
            If current IsNot Nothing Then
                'append the last node after the while loop (which breaks before reaching the last node)
                removeNodes.Add(current)
            End If
            For Each removeNode In removeNodes
                removeNode.Remove()
            Next
        End If
        Return block

    End Function

    Private Shared Function IsAncestorOf(candidate As Node, node As Node) As Boolean
        Dim parent As Node = node.ParentNode
        While parent IsNot Nothing
            If parent.Equals(candidate) Then Return True
            parent = parent.ParentNode
        End While
        Return False
    End Function

    Private Shared Function GetInsertionNode(node As Node) As Node
        If node.NodeType = NodeType.Table Or node.NodeType = NodeType.Paragraph Then
            Return node
        End If
        Dim parent = node.ParentNode
        If parent.NodeType = NodeType.Table Or parent.NodeType = NodeType.Paragraph Then
            Return parent
        End If
        ' Side effect: an empty paragraph is inserted before node, and content is later placed
        ' after it, which puts it ahead of node.
        Return node.ParentNode.InsertBefore(New Paragraph(node.Document), node)
    End Function

    'called by QC functions when actively debugging (never called in production)
    Public Shared Sub DebugSaveDocument(node As Node, file As String)
        ' Save errors are swallowed.
        Try
            Dim doc As Document = TryCast(node.Document, Document)
            If doc IsNot Nothing Then doc.Save(file)
        Catch ex As Exception
            'ignore
        End Try
    End Sub

    'determine if an Aspose run (or group of runs) contains the specified text
    'used when searching for { or } because they span runs on
    '  some templates for some odd reason
    Public Shared Function CompareRunText(firstRun As Node, text As String) As Boolean
        'get all the run text on the current line
        Dim currentNode = firstRun
        Dim totalText = currentNode.Range.Text
        Dim fLookForward As Boolean = True
        ' The walk is bounded by the grandparent (for example the body or cell holding the
        ' paragraph), so it can run into later paragraphs but not past that container.
        Dim aboveThisNode As CompositeNode = firstRun.ParentNode
        If aboveThisNode.ParentNode IsNot Nothing Then aboveThisNode = aboveThisNode.ParentNode
        Do
            If CompareRunText(totalText, text) Then Exit Do
            ' Each pass appends at least one following node before the prefix check, even if the
            ' first run ends with no partial match.
            currentNode = currentNode.NextPreOrder(aboveThisNode)
            If currentNode Is Nothing Then Return False

            totalText &= currentNode.Range.Text

            'merge any runs together which were split into
            ' multiple runs in the doc for no apparent reason
            'if the resulting node ends with half of the tag we have to find the full tag on the next node
            fLookForward = False
            ' Keep reading while the gathered text ends with any leading part of the search text.
            ' For text "{{", a tail of "{" pulls in the next node. Whitespace counts here but is
            ' ignored in the comparison, so a partial tag followed by a space stops the lookahead.
            For i = 1 To text.Length
                If totalText.EndsWith(text.Substring(0, i)) Then
                    fLookForward = True
                    Exit For
                End If
            Next
        Loop While fLookForward
        Return CompareRunText(totalText, text)
    End Function

    Private Shared Function CompareRunText(text1 As String, text2 As String) As Boolean
        text1 = Regex.Replace(text1, "\s", "")
        text2 = Regex.Replace(text2, "\s", "")
        Return Util.ContainsIgnoreCase(text1, text2)
    End Function

    'used when removing merge fields so they don't punch holes in the output doc
    Public Shared Sub EraseMergeField(node As Node, Optional fEraseParagraph As Boolean = True)
        If node.NodeType <> NodeType.Run Then
            node.Remove()
            Return
        End If

        'find the text between the braces
        Dim fFoundStartBrace As Boolean = False
        Dim allText = ""
        Dim thisRun = CType(node, Aspose.Words.Run)
        Dim thisNode = TryCast(node, Aspose.Words.Run)
        Dim parentParagraph As CompositeNode = thisRun.ParentNode
        While thisNode IsNot Nothing

            If Not fFoundStartBrace Then
                If thisNode.Text.Contains("{") Then
                    allText = thisNode.Text.Substring(thisNode.Text.IndexOf("{"))
                    fFoundStartBrace = True
                End If
                'note this could all be contained in one node if it is short enough
                If allText.Contains("}") Then
                    allText = allText.Substring(0, allText.IndexOf("}") + 1)
                    Exit While
                End If
            ElseIf fFoundStartBrace Then
                If Not thisNode.Text.Contains("}") Then
                    allText &= thisNode.Text
                Else
                    allText &= thisNode.Text.Substring(0, thisNode.Text.IndexOf("}") + 1)
                    Exit While
                End If
            End If
            ' The runs from the field start to its closing brace must be consecutive Run siblings;
            ' CType fails on any other node type.
            thisNode = CType(thisNode.NextSibling, Aspose.Words.Run)
        End While

        ' Range.Replace removes every occurrence of this field text in the paragraph, not only
        ' this one. Text before the "{" in the first run is kept.
        If node IsNot Nothing Then CType(node.ParentNode, CompositeNode).Range.Replace(allText, "", False, False)
        ' The paragraph is removed only if it is still attached and is now empty; a page break
        ' counts as content.
        If fEraseParagraph AndAlso parentParagraph IsNot Nothing AndAlso parentParagraph.ParentNode IsNot Nothing Then
            If IsParagraphEmpty(CType(parentParagraph, Paragraph), False) Then parentParagraph.Remove()
        End If

    End Sub

    Public Shared Function GetAncestorParagraph(node As Node) As Aspose.Words.Paragraph
        If node.NodeType = NodeType.Paragraph Then
            Return TryCast(node, Aspose.Words.Paragraph)
        Else
            Return CType(node.GetAncestor(NodeType.Paragraph), Aspose.Words.Paragraph)
        End If
    End Function

    Public Shared Function DocumentIsBlank(oDoc As Document) As Boolean

        'determine if document is blank
        Dim fBlank As Boolean = False
        ' fBlank is set True when a paragraph with content is found, and the function returns its
        ' negation.
        For Each oSection As Aspose.Words.Section In oDoc.Sections
            If oSection.Body IsNot Nothing Then
                ' Story.Paragraphs holds direct children only, so paragraphs inside tables need
                ' the separate loop below.
                For Each para In CType(oSection.Body, Story).Paragraphs
                    If Not IsParagraphEmpty(CType(para, Paragraph)) Then
                        'we found a paragraph with visible text
                        fBlank = True
                        Exit For
                    End If
                Next
                'also look through any table cells
                Try
                    ' Only top-level tables of each body are visited. Any exception in this loop
                    ' is swallowed, and the section is then treated as having no table content.
                    For Each table As Aspose.Words.Tables.Table In CType(oSection.Body, Story).Tables
                        For Each row As Aspose.Words.Tables.Row In table.Rows
                            For Each cell As Aspose.Words.Tables.Cell In row.Cells
                                For Each para In cell.Paragraphs
                                    If Not IsParagraphEmpty(CType(para, Paragraph)) Then
                                        Return False
                                    End If
                                Next
                            Next
                        Next
                    Next
                Catch ex As Exception

                End Try
            End If
        Next
        Return Not fBlank

    End Function


    Public Shared Function GetAncestorParagraphOrTable(oNode As Node) As Node
        If oNode.NodeType = NodeType.Paragraph Then
            Return TryCast(oNode, Paragraph)
        ElseIf oNode.NodeType = NodeType.Table Then
            Return TryCast(oNode, Tables.Table)
        End If
        ' A paragraph ancestor wins over a table, so a node inside a cell returns the cell's
        ' paragraph, not the table.
        Dim ancestorParagraph As Paragraph = CType(oNode.GetAncestor(NodeType.Paragraph), Paragraph)
        If ancestorParagraph IsNot Nothing Then Return ancestorParagraph
        Return oNode.GetAncestor(NodeType.Table)
    End Function

    Public Shared Function LoadDocument(sPath As String) As Document
        ' Any path ending in "txt", in any case, is read as plain text.
        If sPath.ToLower.EndsWith("txt") Then
            Return AsposeLoadTextFile(sPath)
        End If
        ' Any load failure, not only a format error, falls back to text loading. A missing file
        ' then throws from ReadAllText.
        Try
            Return New Document(sPath)
        Catch ex As Exception
            'the most common error is an invalid format - ie. this is actually a text file
            Return AsposeLoadTextFile(sPath)
        End Try
    End Function

    'converts a text file to a Document object
    Public Shared Function AsposeLoadTextFile(sPath As String) As Document
        Dim sText As String = System.IO.File.ReadAllText(sPath)
        Dim oDoc As Document = New Document
        Dim oBuilder As DocumentBuilder = New DocumentBuilder(oDoc)
        oBuilder.Write(sText)
        ' Marks the document as converted from plain text.
        oBuilder.Document.BuiltInDocumentProperties.Comments = "IMPORTED TEXT FILE"
        Return oDoc
    End Function

    Public Shared Sub SetStyle(oBuilder As DocumentBuilder, sStyle As String)
        'copied from DocConversion.SetStyle(), changed to account for different version of Aspose
        oBuilder.ParagraphFormat.ClearFormatting()
        Dim oStyle As Style = oBuilder.Document.Styles(sStyle)
        If oStyle IsNot Nothing Then
            oBuilder.ParagraphFormat.Style = oStyle
            oBuilder.Font.Name = oStyle.Font.Name
            oBuilder.Font.Size = oStyle.Font.Size
            oBuilder.Font.Bold = oStyle.Font.Bold
            oBuilder.Font.Italic = oStyle.Font.Italic
            oBuilder.Font.Underline = oStyle.Font.Underline
        End If
    End Sub

    '********************************************************************************************************
    '** HELPER FUNCTIONS TO SET MERGE FIELD VALUES **
    'oNode is a node containing a merge field - format or plain text)
    'returns only the 'leading' zone before the first '{' character
    Public Shared Function AsposeGetMergeFieldPrefix(oNode As Node) As String
        Dim sPrefix As String
        ' For "Total: {amount}" this returns "Total: "; with no "{" the whole text is returned.
        Dim iPos As Integer = oNode.Range.Text.IndexOf("{")
        If iPos = -1 Then
            sPrefix = oNode.Range.Text
        Else
            sPrefix = oNode.Range.Text.Substring(0, iPos)
        End If
        Return sPrefix
    End Function

    Public Shared Sub RemoveSmartTags(oDoc As Document)
        'Removes Smart Tags from the specified document.
        While True
            Dim smTag As Aspose.Words.Markup.SmartTag = AsposeFindSmartTag(oDoc)
            If smTag Is Nothing Then
                Exit While
            End If
            ' Get all children into an array as we will be removing them from the tree.
            Dim children As Node() = smTag.ChildNodes.ToArray()
            '  Loop through the children starting from the last.
            For i As Integer = children.Length - 1 To 0 Step -1

                Dim child As Node = children(i)

                ' Unlink child from the parent node. This is the same as taking the node
                ' out of the parent.
                child.Remove()

                ' Add it right after the smart tag.
                smTag.ParentNode.InsertAfter(child, smTag)
            Next

            ' Now remove the tag itself.
            smTag.ParentNode.RemoveChild(smTag)
        End While
    End Sub

    'What this does is look for a Smart Tag in the document
    '  Given a document object, this function loops through all Composite nodes looking for Smart Tag nodes.
    '  When it finds one it returns it to the caller
    Friend Shared Function AsposeFindSmartTag(oNode As CompositeNode) As Markup.SmartTag
        For Each child As Node In oNode.ChildNodes
            'Ensure that the node is the kind we want (in our case CompositeNode).
            Dim cn As CompositeNode = TryCast(child, CompositeNode)
            If cn IsNot Nothing Then
                'Recurse into the node. If a smart tag is found then return it.
                Dim tag As Markup.SmartTag = AsposeFindSmartTag(cn)
                If tag IsNot Nothing Then
                    Return tag
                End If
            End If
            'If the node is a smart tag then return it to the caller.
            If child.NodeType = NodeType.SmartTag Then
                Return CType(child, Markup.SmartTag)
            End If
        Next
        Return Nothing '  no smart tag found in the specified node
    End Function

    Public Shared Function IsNodeAttached(node As Node) As Boolean
        If node Is Nothing Then Return False
        If node.NodeType = NodeType.Document Then Return True
        ' Detached subtrees return False, such as the Body built in ExtractBlock, which has a
        ' document but no parent.
        Return IsNodeAttached(node.ParentNode)
    End Function


    'ALSO CALLED QCAsposeHelper.IsParagraphEmpty
    Public Shared Function IsParagraphEmpty(oParagraph As Paragraph, Optional countPageBreakAsWhitespace As Boolean = False) As Boolean

        'This is quite complex to detect via code, but if an empty paragraph can be detected
        ' we need to test the char counts.  Totally blank paras are 0
        'when viewing in '$' mode, a carriage return glyph counts towards the count
        'ONLY DETECTABLE WAY IS TO LOOK FOR PARAS WHICH HAVE nothing
        'paragraphs with shapes or bookmarks are not empty (even though they have a charactercount of 0) so don't delete them
        If oParagraph Is Nothing Then Return True
        ' These counts cover direct children only, since the deep argument is False.
        If oParagraph.GetChildNodes(NodeType.Shape, False).Count > 0 Then Return False
        If oParagraph.GetChildNodes(NodeType.BookmarkStart, False).Count > 0 Then Return False
        If oParagraph.GetChildNodes(NodeType.BookmarkEnd, False).Count > 0 Then Return False
        ' ChrW(12) is the page/section break character. When countPageBreakAsWhitespace is True it
        ' is not tested here, and Trim strips it as whitespace, so a paragraph holding only a page
        ' break counts as empty.
        If Not countPageBreakAsWhitespace AndAlso oParagraph.Range.Text.Contains(ChrW(12)) Then Return False

        'New IQ in 3.9 optimized - no need to call asc() unless one character
        Dim ParaText As String = oParagraph.Range.Text.Trim()
        If Util.Empty(ParaText) Then Return True  '   if it has only whitespace characters, it's empty
        ' A single control character with code 7 or less also counts as empty. In Aspose.Words
        ' this covers the cell-end mark ChrW(7) left in empty table cells.
        If ParaText.Length = 1 AndAlso Asc(ParaText(0)) <= 7 Then Return True
        Return False
    End Function

    'used when building new document - bookmark allows for insert option
    Public Shared Sub DocumentBuilderMoveToParagraph(oBuilder As DocumentBuilder, oNode As Node)
        'can be called where oNode is a paragraph or a mergefield (with bookmark), in more
        'cases we want to move to the END of the previous field or current paragraph
        Dim oPrevious As Node = oNode
        Select Case oNode.NodeType
            Case NodeType.Paragraph
            Case NodeType.Cell : oNode = CType(oNode, Tables.Cell).FirstParagraph
            Case NodeType.Run : oNode = oNode.ParentNode 'if we reach a run, return the paragraph containing it
            Case Else
                While oNode IsNot Nothing AndAlso oNode.NodeType <> NodeType.Paragraph
                    oNode = oNode.PreviousPreOrder(oPrevious.Document)
                End While
        End Select
        oBuilder.MoveTo(oNode)
    End Sub

    Public Shared Sub DocumentDrawCheckbox(oBuilder As DocumentBuilder, oNode As Node, fChecked As Boolean, Optional dSize As Single = 0)
        ' The glyph depends only on fChecked and is drawn in Wingdings. A dSize of 0 keeps the
        ' builder's current size.
        Dim sCharacter As String = CStr(IIf(fChecked, ChrW(254), ChrW(168)))
        DocumentWriteTextFormatted(oBuilder, oNode, sCharacter, "Wingdings", dSize)
    End Sub

    'oNode is an Aspose node (paragraph or merge field)
    Public Shared Sub DocumentWriteText(oBuilder As DocumentBuilder, oNode As Node, sText As String)
        If oNode IsNot Nothing Then DocumentBuilderMoveToParagraph(oBuilder, oNode)
        ' Lines are split on CRLF. Writeln
        ' ends a paragraph after each line, including the last. Text with a lone LF or CR is
        ' written as it is.
        If sText.IndexOf(vbCrLf) > -1 Then
            For Each sLine In sText.Split(New String() {vbCrLf}, StringSplitOptions.None)
                If Not Util.Empty(sLine) Then oBuilder.Writeln(sLine)
            Next
        Else
            oBuilder.Write(sText)
        End If
    End Sub

    'oNode is an Aspose node (paragraph or merge field)
    Public Shared Sub DocumentWriteTextFormatted(oBuilder As DocumentBuilder, oNode As Node, sText As String, Optional sFontName As String = "", Optional dFontSize As Single = 0, Optional fBold As Boolean = False)
        If oNode IsNot Nothing Then DocumentBuilderMoveToParagraph(oBuilder, oNode)
        If Not String.IsNullOrEmpty(sFontName) Then oBuilder.Font.Name = sFontName
        If dFontSize > 0 Then oBuilder.Font.Size = dFontSize
        ' Bold is always assigned, so the default False clears bold left on the builder. Font name
        ' and size stay set for later writes.
        oBuilder.Bold = fBold
        If sText.IndexOf(vbCrLf) > -1 Then
            For Each sLine In sText.Split(New String() {vbCrLf}, StringSplitOptions.None)
                If Not Util.Empty(sLine) Then oBuilder.Writeln(sLine)
            Next
        Else
            oBuilder.Write(sText)
        End If
    End Sub

    Public Shared Sub DocumentWriteLine(oBuilder As DocumentBuilder, oNode As Node, sText As String, Optional sFontName As String = "", Optional dFontSize As Single = 0, Optional fBold As Boolean = False)
        ' oNode must not be Nothing here, unlike the other write methods.
        DocumentBuilderMoveToParagraph(oBuilder, oNode)
        If Not String.IsNullOrEmpty(sFontName) Then oBuilder.Font.Name = sFontName
        If dFontSize > 0 Then oBuilder.Font.Size = dFontSize
        oBuilder.Bold = fBold
        oBuilder.Writeln(sText)
    End Sub

    'used when creating text documents as bookmark replacement that there isn't 1 or more
    '  runs with different styles
    'this should be called on a paragraph
    Public Shared Sub DocumentFixTextDocumentStyles(oNode As Node)
        Dim oParagraph As Paragraph = TryCast(oNode, Paragraph)
        If oParagraph IsNot Nothing Then
            Dim oStyle As Style = oParagraph.ParagraphFormat.Style

            For Each oRun As Run In oParagraph.Runs
                ' Only font name and size are reset; other run formatting stays.
                oRun.Font.Name = oStyle.Font.Name
                oRun.Font.Size = oStyle.Font.Size
            Next oRun
        End If

    End Sub

    Public Shared Function DocumentApplyStyle(oNode As Node, oStyle As Style) As Boolean
        'applies the style to the paragraph while preserving existing formatting

        If oNode.NodeType <> NodeType.Paragraph Then
            oNode = GetAncestorParagraph(oNode)
        End If
        'if no paragraph was found we can't apply the style
        If oNode Is Nothing Then Return False

        Dim oParagraph As Aspose.Words.Paragraph = CType(oNode, Aspose.Words.Paragraph)
        oParagraph.ParagraphFormat.Style = oStyle

        'find the base style - we set properties only if different from this
        Dim baseStyle = oNode.Document.Styles(oStyle.BaseStyleName)
        ' A style with no base style found only gets assigned; no properties are copied.
        If baseStyle Is Nothing Then Return True
        ' Only values where the style differs from its base style are written as direct
        ' formatting. For example, if the style is bold and its base is not, every run becomes
        ' bold, while a run colour matching the base is kept.
        ApplyChangedProperties(oParagraph.ParagraphFormat, oStyle.ParagraphFormat, baseStyle.ParagraphFormat)

        'now adjust any runs in this paragraph
        For Each oRun As Aspose.Words.Run In oParagraph.Runs
            ApplyChangedProperties(oRun.Font, oStyle.Font, baseStyle.Font)
        Next oRun
        Return True

    End Function


    'resets the paragraph and its runs to the supplied normal style
    Public Shared Sub DocumentResetStyle(oNode As Node, oNormalStyle As Style)
        If oNode.NodeType <> NodeType.Paragraph Then
            oNode = GetAncestorParagraph(oNode)
        End If
        If oNode IsNot Nothing Then
            Dim oParagraph As Aspose.Words.Paragraph = CType(oNode, Aspose.Words.Paragraph)
            oParagraph.ParagraphFormat.Style = oNormalStyle
            For Each oRun As Aspose.Words.Run In oParagraph.Runs
                oRun.Font.Name = oNormalStyle.Font.Name
                oRun.Font.Size = oNormalStyle.Font.Size
                oRun.Font.Color = oNormalStyle.Font.Color
            Next oRun
        End If
    End Sub

    Public Shared Sub ApplyChangedProperties(oDest As Object, oSrc As Object, oBase As Object)
        'assuming identical types, compare properties of src and base and copy to dest only properties that are different between src and base
        For Each oInfo In oDest.GetType().GetProperties(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
            Try
                If oInfo.CanWrite Then  ' IF IT'S READ ONLY, SKIP
                    Dim oSourceVal As Object = oInfo.GetValue(oSrc, Nothing)
                    Dim oBaseVal As Object = oInfo.GetValue(oBase, Nothing)
                    'don't call recursively on style objects
                    If Not TypeOf oSourceVal Is Style Then
                        ' Convert.GetTypeCode gives TypeCode.Object for any value that is not a
                        ' primitive, string, enum or null, and GetType(Object) is a Type object,
                        ' which also gives TypeCode.Object. So nested format objects are compared
                        ' property by property, while enums, numbers and strings are compared
                        ' directly.
                        If (Convert.GetTypeCode(oSourceVal) = Convert.GetTypeCode(GetType(Object))) Then
                            ApplyChangedProperties(oInfo.GetValue(oDest, Nothing), oSourceVal, oBaseVal)
                        Else
                            ' StyleIdentifier is never copied when it is User, so the style set by
                            ' object above stays in place.
                            If oInfo.Name = "StyleIdentifier" AndAlso oSourceVal.ToString() = "User" Then Continue For
                            ' With late binding, <> on two Objects throws for types it cannot
                            ' compare. The Catch below then skips that property silently, as it
                            ' does for any other failure.
                            If oSourceVal <> oBaseVal Then
                                oInfo.SetValue(oDest, oSourceVal, Nothing)
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception

            End Try
        Next

    End Sub

    'this is the old version of this method which was not working correctly
    'it has been retained just in case it may ever be wanted
    Public Shared Function DocumentApplyStyle(oNode As Node, sStyle As String) As Boolean

        'oNode may be a paragraph or any node within a paragraph
        'we can only apply a style to the paragraph it belongs to
        If oNode.NodeType <> NodeType.Paragraph Then
            oNode = GetAncestorParagraph(oNode)
        End If
        If oNode Is Nothing Then Return False

        'move to this node in the document - also set its style so the previous values are set properly
        Dim oBuilder As DocumentBuilder = New DocumentBuilder(CType(oNode.Document, Document))
        oBuilder.MoveTo(oNode)

        Dim oStyle As Style = oNode.Document.Styles(sStyle)
        If oStyle IsNot Nothing Then
            oBuilder.ParagraphFormat.Style = oStyle
            oBuilder.Font.Name = oStyle.Font.Name
            oBuilder.Font.Size = oStyle.Font.Size
            oBuilder.Font.Bold = oStyle.Font.Bold
            oBuilder.Font.Italic = oStyle.Font.Italic
            oBuilder.Font.Underline = oStyle.Font.Underline
            Return True
        End If

        Return False

    End Function


    'gets all the cells for 'NEW' merge tables (with multiple columns)
    'can pass row ranges only if a sub-button of view is selected
    Public Shared Function TableGetCells(oTable As Aspose.Words.Tables.Table, Optional iRowStart As Integer = -1, Optional iRowEnd As Integer = -1, Optional iColStart As Integer = -1, Optional iColEnd As Integer = -1) As IEnumerable(Of Aspose.Words.Tables.Cell)
        Dim cellAr As New List(Of Aspose.Words.Tables.Cell)
        If iRowStart = -1 Then iRowStart = 0
        If iColStart = -1 Then iColStart = 0
        If iRowEnd = -1 Then iRowEnd = oTable.Rows.Count - 1
        ' The column count comes from the first row, so a row with fewer cells throws. All bounds
        ' are inclusive and cells are listed row by row: a 2x2 table gives r0c0, r0c1, r1c0, r1c1.
        If iColEnd = -1 Then iColEnd = oTable.FirstRow.Cells.Count - 1
        For iRow As Integer = iRowStart To iRowEnd
            For iCol As Integer = iColStart To iColEnd
                cellAr.Add(oTable.Rows(iRow).Cells(iCol))
            Next iCol
        Next iRow
        Return cellAr
    End Function

    'set the alignment of the first paragraph in a table cell
    Public Shared Sub SetCellAlignment(oCell As Aspose.Words.Tables.Cell, oAlignment As ParagraphAlignment)
        ' This is a deep search, so it finds the first paragraph even if it sits in a nested
        ' table.
        CType(oCell.GetChild(NodeType.Paragraph, 0, True), Paragraph).ParagraphFormat.Alignment = oAlignment
    End Sub


    Public Shared Function DebugOutputDocument(oDoc As Document) As String
        Return DebugOutputNode("", oDoc.Document)
    End Function

    Public Shared Function DebugOutputNode(ByVal sIndent As String, oNode As CompositeNode) As String
        Dim sOutput As String = ""
        For Each oChild As Node In oNode.ChildNodes
            If oChild.NodeType = NodeType.Run Then
                ' Runs are shown as "$:text" and paragraphs with their style name in {{ }}, each
                ' level indented five spaces.
                sOutput &= sIndent & "$:" & oChild.Range.Text & vbCrLf
            Else
                Dim oCompositeChild As CompositeNode = TryCast(oChild, CompositeNode)
                If oCompositeChild IsNot Nothing Then
                    sOutput &= sIndent & oCompositeChild.NodeType.ToString
                    Dim oParagraph As Aspose.Words.Paragraph = TryCast(oChild, Aspose.Words.Paragraph)
                    If oParagraph IsNot Nothing Then
                        sOutput &= " {{" & oParagraph.ParagraphFormat.StyleName & "}}"
                    End If
                    sOutput &= vbCrLf
                    sOutput &= DebugOutputNode(sIndent & "     ", oCompositeChild)
                Else
                    sOutput &= sIndent & oChild.NodeType.ToString & vbCrLf
                End If
            End If

        Next
        Return sOutput
    End Function

    Public Shared Function ReflectionSetProperty(item As Object, propertyName As String, value As String) As Boolean
        Try
            For Each info In item.GetType().GetProperties(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                ' The first property whose name matches, ignoring case, is set; unsupported types
                ' return False without setting anything.
                If info.Name.ToLower() = propertyName.ToLower() Then
                    Dim val As Object = Nothing
                    If info.PropertyType Is GetType(Integer) Then
                        val = Convert.ToInt32(value)
                    ElseIf info.PropertyType Is GetType(Int16) Then
                        val = Convert.ToInt16(value)
                    ElseIf info.PropertyType Is GetType(Single) Then
                        val = Convert.ToSingle(value)
                    ElseIf info.PropertyType Is GetType(Double) Then
                        ' Only Double values pass through Util.InchesToPoints; integer and Single
                        ' values are set as given.
                        val = CDbl(Util.InchesToPoints(CSng(Convert.ToDouble(value))))
                    ElseIf info.PropertyType Is GetType(String) Then
                        val = value
                    ElseIf info.PropertyType Is GetType(Boolean) Then
                        val = Convert.ToBoolean(value)
                    ElseIf info.PropertyType.IsEnum Then
                        ' Enum.Parse is case-sensitive here. Any conversion error returns False.
                        val = [Enum].Parse(info.PropertyType, value)
                    Else
                        Return False
                    End If
                    info.SetValue(item, val, Nothing)
                    Return True
                End If
            Next
        Catch ex As Exception
            Return False
        End Try
        Return False
    End Function

    Public Shared Sub ReplaceHardReturns(oDocument As Document)
        Dim aspPara As New Aspose.Words.Paragraph(oDocument)
        ' Only top-level paragraphs of the first section are copied. Tables and the paragraphs'
        ' own formatting are lost when the body is cleared below, and other sections stay as they
        ' are.
        For Each oNode As Node In oDocument.FirstSection.Body.ChildNodes
            If oNode.NodeType = NodeType.Paragraph Then
                'clone this paragraphs runs over to the new para
                For Each runCloned As Node In CType(oNode, Paragraph).ChildNodes
                    aspPara.AppendChild(runCloned.Clone(True))
                Next
                'add a vertical tab character
                aspPara.AppendChild(New Aspose.Words.Run(oDocument, ChrW(11)))
            End If
        Next

        'trim off any extra vertical tab characters at the end
        Dim fHasText As Boolean = False
        ' Walk back from the end, stripping trailing line breaks, until a run still has text.
        ' Non-run children are stepped past.
        Dim oRunLast As Node = aspPara.LastChild
        While oRunLast IsNot Nothing AndAlso Not fHasText
            Dim oRun = TryCast(oRunLast, Aspose.Words.Run)
            If oRun IsNot Nothing Then
                oRun.Text = oRun.Text.TrimEnd(ChrW(11))
                If Not Util.Empty(oRun.Text) Then fHasText = True
            End If
            oRunLast = oRunLast.PreviousSibling
        End While

        'delete all existing paragraphs
        oDocument.FirstSection.Body.ChildNodes.Clear()

        'append our new replacement paragraph
        oDocument.FirstSection.Body.AppendChild(aspPara)
    End Sub

    Friend Shared Sub CombineRunWithNextSibling(run As Aspose.Words.Run)
        If run.NextSibling IsNot Nothing Then
            Dim nextRun = TryCast(run.NextSibling, Aspose.Words.Run)
            If nextRun IsNot Nothing Then
                ' The merged run keeps only the first run's formatting.
                run.Text &= nextRun.Text
                nextRun.Remove()
            End If
        End If
    End Sub

    'NOT USED - Mading doesn't seem to split on the actual token
    Friend Shared Sub SplitRunAtCharacter(run As Aspose.Words.Run, text As String, splitAfter As Boolean)
        Dim index As Integer = 0
        If splitAfter Then index = text.Length

        'temporary hack just to see if revamping MAD can get run splits ok
        Dim location As Integer = run.Text.IndexOf(text)
        ' A token at index 0 leaves the run unsplit. For run "ab{cd" and "{", the result is "ab" +
        ' "{cd", or with splitAfter "ab{" + "cd".
        If location > 0 Then
            Dim part1 = run.Text.Substring(0, location + index)
            Dim part2 = run.Text.Substring(location + index)
            If Util.NotNullOrEmpty(part2) Then
                Dim newRun As Aspose.Words.Run = CType(run.Clone(False), Aspose.Words.Run)
                newRun.Text = part2
                run.ParentNode.InsertAfter(newRun, run)
            End If
            run.Text = part1
        End If
    End Sub

    Friend Shared Function DebugPreviewRunSplits(node As Aspose.Words.CompositeNode) As String
        Return Util.StringJoin(node.ChildNodes.OfType(Of Aspose.Words.Run).Select(Function(r) r.Text), "|||")
    End Function

End Class
