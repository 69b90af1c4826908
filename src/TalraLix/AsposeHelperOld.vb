Option Strict On

Imports System.Text.RegularExpressions
Imports Aspose.Words

''' <summary>
''' Finds blocks written as &lt;tag attr="v"&gt; ... &lt;/tag&gt; in document text, reads their
''' attributes, copies their content and can remove them.
''' </summary>
Module AsposeHelperOld
  ''' <summary>
  ''' Extracts the attributes of the given XML block mark into a dictionary.
  ''' </summary>
  ''' <param name="sourceNode">The source Node from which to extract attributes</param>
  ''' <param name="nodePattern">The pattern in which to search</param>
  ''' <returns>
  ''' A Dictionary containing Key/Value pairs that represent the found attributes.
  ''' </returns>
  ''' <remarks></remarks>
  Private Function ExtractAttributes(ByVal sourceNode As Aspose.Words.Node, ByVal nodePattern As String) As Dictionary(Of String, String)
    ' Only called after the start tag was found. A missing match would throw on Nothing.
    Dim innerText As String = NodeFinder.FindNode(sourceNode, nodePattern, True).Match.Value.ToString
    innerText = M2Common.Util.ReplaceSpecialQuotes(innerText)
    ' Spaces inside parentheses become underscores so that the key pattern, which allows no space,
    ' matches keys like "Title(long name)". The key is converted back below. An underscore that
    ' really is inside parentheses also comes back as a space.
    innerText = M2Common.Util.ReplaceInsideParens(innerText, " ", "_")
    Dim list As New Dictionary(Of String, String)

    ' A value ends at the first double quote after it: Title="Agenda" gives key "Title" and value
    ' "Agenda".
    For Each oMatch As Match In Regex.Matches(innerText, "[\w|\d|_|\{|\}|:|\(|\)]+="".*?""", RegexOptions.IgnoreCase)
      Dim equalsPosition = oMatch.Value.IndexOf("=")
      Dim key As String = M2Common.Util.ReplaceInsideParens(oMatch.Value.Substring(0, equalsPosition), "_", " ")
      Dim value As String = oMatch.Value.Substring(equalsPosition + 1)
      value = value.Trim(""""c)

      ' A duplicate key keeps the last value.
      list(key) = value
    Next

    Return list
  End Function

  ''' <summary>
  ''' Returns the node holding the first match, or Nothing.
  ''' </summary>
  Private Function FindNodeWithTag(ByVal sourceNode As Aspose.Words.Node, ByVal searchPattern As String) As Aspose.Words.Node
    Dim findResults As Aspose.Words.ReplacingArgs = NodeFinder.FindNode(sourceNode, searchPattern, True)

    If findResults Is Nothing Then
      Return Nothing
    End If

    Return findResults.MatchNode
  End Function

  ''' <summary>
  ''' Copy the nodes from the source document between the start and end nodes.
  ''' </summary>
  ''' <param name="sourceNode">The source document (section) from which to extract the nodes</param>
  ''' <param name="startNode">The start node marking the beginning of the block to be extracted</param>
  ''' <param name="endNode">The node at which to stop the extraction</param>
  ''' <returns>A (Composite) Node containing the copied nodes</returns>
  ''' <remarks></remarks>
  Private Function CopyNodesBetweenTags_Body(ByVal sourceNode As Node, ByVal startNode As Node, ByVal endNode As Node) As CompositeNode
    ' Create a list of all the nodes between the start node and end node.
    Dim nodeList As New List(Of Node)
    ' Walks the siblings that follow the start tag's paragraph up to the end tag's paragraph. Both
    ' tag paragraphs are left out, and the source is not changed.
    Dim currentNode As Node = startNode.ParentNode
    Dim currentParentBody As Node = currentNode.ParentNode.ParentNode
    While currentNode IsNot Nothing AndAlso Not currentNode.Equals(endNode.ParentNode)
      If Not currentNode.Equals(startNode.ParentNode) AndAlso Not currentNode.Equals(endNode.ParentNode) Then
        nodeList.Add(currentNode.Clone(True))
      End If

      currentNode = currentNode.NextSibling
      ' When a section's body runs out, the walk moves to the next section. Two pre-order steps go
      ' from Section to Body to its first child. If there is no next section, the walk ends there.
      If currentNode Is Nothing AndAlso currentParentBody IsNot Nothing AndAlso currentParentBody.NextSibling IsNot Nothing AndAlso currentParentBody.NodeType = NodeType.Section Then
        currentNode = currentParentBody.NextSibling.NextPreOrder(sourceNode).NextPreOrder(sourceNode)
        currentParentBody = currentNode.ParentNode.ParentNode
      End If
    End While

    ' The result is a detached Body holding clones.
    Dim body As CompositeNode = New Body(sourceNode.Document)
    For Each xNode As Node In nodeList
      body.AppendChild(xNode)
    Next

    Return body
  End Function

  ''' <summary>
  ''' Copies into a new document, one destination section per source section, so each copied part
  ''' keeps its section's page setup.
  ''' </summary>
  Private Function CopyNodesBetweenTags_Section(ByVal sourceNode As Node, ByVal startNode As Node, ByVal endNode As Node) As CompositeNode
    ' get the section for the startNode, and also get the first node after the startnode
    Dim currentNode As Node = startNode.ParentNode
    Dim currentParentSection As Node = currentNode.ParentNode.ParentNode

    Dim doc As CompositeNode = New Document
    'just remove the default section
    doc.RemoveAllChildren()

    'we are going to start appending the nodes to this destination section
    Dim importer As New NodeImporter(sourceNode.Document, CType(doc, DocumentBase), ImportFormatMode.KeepSourceFormatting)
    Dim destinationSection As Section

    If currentParentSection IsNot Nothing AndAlso currentParentSection.NodeType = NodeType.Section Then
      ' Clone(False) copies the section's properties without content. EnsureMinimum adds a body
      ' and an empty paragraph, which is removed so the copied content is not preceded by a blank
      ' line.
      destinationSection = CType(importer.ImportNode(currentParentSection.Clone(False), False), Section)
      ' Remove the default paragraph from the new section.
      destinationSection.EnsureMinimum()
      destinationSection.Body.FirstParagraph.Remove()
    Else
      'still create a new section even we couldnt find the section that this startNode were part of
      destinationSection = New Section(CType(doc, DocumentBase))
      'Remove the default paragraph from the new section.
      destinationSection.EnsureMinimum()
      destinationSection.Body.FirstParagraph.Remove()
    End If
    'add this new Section to our new doc
    doc.AppendChild(destinationSection)


    While currentNode IsNot Nothing AndAlso Not currentNode.Equals(endNode.ParentNode)
      If Not currentNode.Equals(startNode.ParentNode) AndAlso Not currentNode.Equals(endNode.ParentNode) Then
        Dim importNode As Node = importer.ImportNode(currentNode.Clone(True), True)

        ' An imported section is added to the document, because a section cannot sit inside a
        ' body.
        If importNode.NodeType = NodeType.Section Then
          CType(destinationSection, Node).ParentNode.AppendChild(importNode)
        Else
          CType(destinationSection.Body, CompositeNode).AppendChild(importNode)
        End If
      End If

      currentNode = currentNode.NextSibling
      'if we have reached the end of the section then lets get the next section and add it to the new doc
      If currentNode Is Nothing AndAlso currentParentSection IsNot Nothing AndAlso currentParentSection.NodeType = NodeType.Section AndAlso currentParentSection.NextSibling IsNot Nothing Then

        ' At the end of a source section, the next destination section is opened and the walk goes
        ' down to that section's body.
        currentParentSection = currentParentSection.NextSibling
        destinationSection = CType(importer.ImportNode(currentParentSection.Clone(False), False), Section)

        destinationSection.EnsureMinimum()
        destinationSection.Body.FirstParagraph.Remove()

        'add the new section to our empty doc
        doc.AppendChild(destinationSection)

        'we need to start reading from the new current section now
        currentNode = currentParentSection
        While currentNode IsNot Nothing AndAlso currentNode.NodeType <> NodeType.Body
          'keep getting the next node until we get to the body of our current section
          currentNode = currentNode.NextPreOrder(sourceNode)
        End While
        'now lets move to the next node
        currentNode = currentNode.NextPreOrder(sourceNode)

      End If
    End While

    Return doc
  End Function

  ''' <summary>
  ''' Returns True when candidate is a parent, grandparent or higher ancestor of target.
  ''' </summary>
  Private Function IsAncestorOfNode(ByVal candidate As Node, ByVal target As Node) As Boolean
    Dim parent As Node = target.ParentNode
    While parent IsNot Nothing
      If parent.Equals(candidate) Then
        Return True
      End If
      parent = parent.ParentNode
    End While
    Return False
  End Function

  ''' <summary>
  ''' Remove all nodes between the given Nodes, inclusive.
  ''' </summary>
  ''' <param name="sourceNode">The source Node from which nodes are to be removed.</param>
  ''' <param name="startNode">The first node to be removed.</param>
  ''' <param name="endNode">The last node to be removed.</param>
  ''' <remarks></remarks>
  Private Sub RemoveNodesFromSource(ByVal sourceNode As Aspose.Words.Node, ByVal startNode As Aspose.Words.Node, ByVal endNode As Aspose.Words.Node)
    ' Removes everything from the start node through the end node. Sections lying wholly between
    ' them are removed at once. When the start and end lie in different sections, the end
    ' section's remaining content is then joined onto the start section.
    Dim startParentSection As Section = CType(startNode.GetAncestor(NodeType.Section), Section)
    Dim endParentSection As Section = CType(endNode.GetAncestor(NodeType.Section), Section)
    Dim sectionsToDelete As Boolean = (startParentSection IsNot Nothing AndAlso endParentSection IsNot Nothing)

    ' Create a list of all the nodes between the start node and end node.
    Dim nodeList As New List(Of Node)
    Dim currentNode As Node = startNode
    Dim currentSection As Section = CType(currentNode.GetAncestor(NodeType.Section), Section)
    While currentNode IsNot Nothing AndAlso Not currentNode.Equals(endNode)

      If sectionsToDelete AndAlso Not currentSection.Equals(startParentSection) AndAlso Not currentSection.Equals(endParentSection) Then
        Dim removeSection As Section = currentSection
        currentSection = CType(currentSection.NextSibling, Section)

        'we need to start reading from the new current section now
        currentNode = (currentSection).NextPreOrder(sourceNode)
        removeSection.Remove()
      Else
        ' Section and Body nodes themselves are not collected, nor are the nodes that hold the end
        ' node, since removing them would drop content after the end node.
        If currentNode.NodeType <> NodeType.Section AndAlso currentNode.NodeType <> NodeType.Body AndAlso Not IsAncestorOfNode(currentNode, endNode) Then
          nodeList.Add(currentNode)
        End If

        currentNode = currentNode.NextPreOrder(sourceNode)
        If currentNode IsNot Nothing AndAlso currentNode.NodeType = NodeType.Section Then
          currentSection = CType(currentNode, Section)
        End If
      End If

    End While

    ' Adding the end node makes the removal inclusive.
    If currentNode IsNot Nothing Then
      nodeList.Add(currentNode)
    End If

    ' Removal waits until the walk is done, because NextPreOrder needs the nodes still attached.
    For Each pNode As Node In nodeList
      pNode.Remove()
    Next

    If sectionsToDelete AndAlso Not startParentSection.Equals(endParentSection) Then
      startParentSection.AppendContent(endParentSection)
      endParentSection.Remove()
    End If
  End Sub

  ''' <summary>
  ''' Sets SuppressEndnotes to False on every section in the document.
  ''' </summary>
  Public Sub FixFoonoteSettings(doc As Document)
    Dim oSection = doc.FirstSection
    While oSection IsNot Nothing
      oSection.PageSetup.SuppressEndnotes = False
      oSection = CType(oSection.NextSibling, Section)
    End While

  End Sub
  ''' <summary>
  ''' Extract the contents of the given XML block mark from the given source, create a new node containing the extracted contents and return it to the caller.
  ''' </summary>
  ''' <param name="sourceNode">The source Node from which to extract the XML block</param>
  ''' <param name="xmlTag">The name of the XML block tag to be extracted</param>
  ''' <param name="removeFromSource">Boolean flag indicating whether to remove the nodes in the source document</param>
  ''' <returns>A (New) DocumentFragment node containing the extracted XML block</returns>
  ''' <remarks></remarks>
  Public Function AsposeExtractXMLBlock(ByVal sourceNode As Aspose.Words.Node, ByVal xmlTag As String, ByVal removeFromSource As Boolean) As TemplateXMLBlock

    ' The tag is escaped because it can hold regex characters. For example, "iqm$params" matches
    ' <iqm$params a="1">.
    Dim elementStart As String = Regex.Escape("<" & xmlTag) & "[^>]*" & ">"
    Dim elementEnd As String = Regex.Escape("</" & xmlTag) & "[^>]*" & ">"

    ' Get the start and end node for the XML block
    Dim startNode As Aspose.Words.Node = FindNodeWithTag(sourceNode, elementStart)
    ' Both tags must be found. Otherwise the result is Nothing and the document is left unchanged.
    If startNode Is Nothing Then
      Return Nothing
    End If

    Dim endNode As Aspose.Words.Node = FindNodeWithTag(sourceNode, elementEnd)
    If endNode Is Nothing Then
      Return Nothing
    End If

    ' Extract the Attributes from the start node.
    Dim attributes As Dictionary(Of String, String) = ExtractAttributes(sourceNode, elementStart)

    'before we copy any nodes lets reset the footnote/endnoten properites of all of the current sections
    'if we dont do this, and the iqm contains multiple sections and multiple columns, some notes will show up as 
    'floating at the end of the doc and thus not in the right column.....strange but evidently when we copy the section
    'Aspose decides that it should render a 'floating/collector' section at the end regardless of the columns
    FixFoonoteSettings(CType(sourceNode.Document, Document))

    ' Expand the range of nodes to remove.
    Dim removeNode As CompositeNode
    ' When both tags share a paragraph, that paragraph is cloned and the tag text is stripped,
    ' leaving the content between them.
    If startNode.ParentNode.Equals(endNode.ParentNode) Then
      'In Aspose 162.20, sometimes we will find the iqm$params node to be contained within a declaration node.
      ' (particularly in chapters that are part of, but not the first chapter, of a think.)  in this case, we need copy the declaration node as well 
      ' so that the sentence case formatting of the second (and subsequent) chapters is not the default
      Dim fnode = startNode.ParentNode.Clone(True)

      fnode.Range.Replace(New Regex(elementStart, RegexOptions.IgnoreCase), String.Empty)
      fnode.Range.Replace(New Regex(elementEnd, RegexOptions.IgnoreCase), String.Empty)

      removeNode = CType(fnode, CompositeNode)

    ElseIf xmlTag.ToLower.Contains("template") Then
      removeNode = CopyNodesBetweenTags_Section(sourceNode, startNode, endNode)
    Else
      removeNode = CopyNodesBetweenTags_Body(sourceNode, startNode, endNode)
    End If

    ' Build the return object
    Dim oBlock As New TemplateXMLBlock
    ' When removeFromSource is True this node is removed below, so OriginNode then refers to a
    ' detached node.
    oBlock.OriginNode = startNode
    oBlock.Attributes = attributes
    oBlock.TagName = xmlTag
    oBlock.ParentNode = removeNode

    If removeFromSource = True Then
      ' Removal comes after the copy, because the copy walks these same nodes.
      RemoveNodesFromSource(sourceNode, startNode, endNode)
    End If

    Return oBlock
  End Function

End Module
