Imports M2Common
Imports System.Text.RegularExpressions
Imports System.Text
Imports Aspose.Words
Imports Aspose.Words.Tables

''' <summary>
''' Finds each block marked with TagName, fetches, filters and column-splits the data items, and
''' writes one copy of the block per item, either as paragraphs or inline within a paragraph.
''' </summary>
Friend MustInherit Class RepeaterBase(Of T As IRepeaterItem)
    Implements IMergeFieldRepeater

    Private mGenerator As Generator
    Private mMergeFieldReplacer As MergeFieldReplacer

    Private mHorizontal As Boolean
    Private mColumnNumber As Integer
    Private mColumnCount As Integer

    Private mStyle As RepeaterStyle
    Private mInlineDelimiter As String
    Private mLastInlineDelimiter As String

    Private mCurrentDataItem As T
    Public Property CurrentDataItem As T
        Get
            Return mCurrentDataItem
        End Get
        Private Set(value As T)
            mCurrentDataItem = value
        End Set
    End Property
    Private ReadOnly Property IMergeFieldRepeater_CurrentDataItem As IRepeaterItem Implements IMergeFieldRepeater.CurrentDataItem
        Get
            Return CurrentDataItem
        End Get
    End Property
    Protected MustOverride ReadOnly Property TagName As String
    Protected MustOverride Function GetDataItems(generator As Generator) As IEnumerable(Of T)
    Public MustOverride Function ShouldResolveMergeField(field As String, modifiers As List(Of String)) As Boolean Implements IMergeFieldRepeater.ShouldResolveMergeField
    Public MustOverride Function ResolveMergeField(field As String, node As Node, modifiers As List(Of String), replacer As MergeFieldReplacer) As String Implements IMergeFieldRepeater.ResolveMergeField

    Protected Sub New(generator As Generator, mergeFieldReplacer As MergeFieldReplacer)
        mGenerator = generator
        mMergeFieldReplacer = mergeFieldReplacer
    End Sub

    ''' <summary>
    ''' CurrentRepeater points at this repeater while its blocks are resolved, and it is cleared
    ''' even when resolution throws. Each pass must take the handled block's tags out of the
    ''' document, or the next pass would find the same block again.
    ''' </summary>
    Public Sub Resolve() Implements IMergeFieldRepeater.Resolve
        mGenerator.CurrentRepeater = Me
        Try
            While ResolveNextRepeaterBlock()
            End While
        Finally
            mGenerator.CurrentRepeater = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the items for one column. Both column fields must already be read from the block; a
    ''' zero column count or no items gives an empty list.
    ''' </summary>
    Private Function OrderDataItems(allItems As T()) As IEnumerable(Of T)

        If mColumnCount = 0 Then
            Return New List(Of T)
        End If

        ' This is the number of items per column, rounded up: 7 items in 3 columns gives 3. The
        ' division is floating point, so the ceiling is not lost.
        Dim minColumnCount As Integer = CType(Math.Ceiling(allItems.Length / mColumnCount), Integer)

        If minColumnCount = 0 Then
            Return New List(Of T)
        End If

        Dim extraColumnCount As Integer = minColumnCount Mod allItems.Length

        Dim firstItemIndex, indexIncrement As Integer
        ' Horizontal takes every Nth item, starting at the column's position: column 2 of 3 over 7
        ' items gets indexes 1 and 4. Vertical takes a consecutive run: column 2 gets indexes 3, 4
        ' and 5, and column 3 gets only index 6.
        If mHorizontal Then
            firstItemIndex = mColumnNumber - 1
            indexIncrement = mColumnCount
        Else
            firstItemIndex = minColumnCount * (mColumnNumber - 1)
            indexIncrement = 1
        End If

        Dim items As New List(Of T)

        Dim i As Integer = firstItemIndex
        While i < allItems.Length And items.Count < minColumnCount
            items.Add(allItems(i))
            i += indexIncrement
        End While

        ' The last and second-to-last flags are set per column, so inline separators end within
        ' each column rather than at the end of the whole list.
        For i = 0 To items.Count - 1
            items(i).IsLastItem = i = items.Count - 1
            items(i).IsSecondToLastItem = i = items.Count - 2
        Next

        Return items
    End Function
    ''' <summary>
    ''' ShouldBlockBeUsed takes no item, so each item is made current before it is tested. Filtering
    ''' runs before column splitting, so column sizes and last-item flags count only the items kept.
    ''' </summary>
    Private Function FilterDataItems(items As IEnumerable(Of T), block As TemplateXMLBlock) As IEnumerable(Of T)
        Dim okayItems As New List(Of T)
        For Each item As T In items
            CurrentDataItem = item
            'identify which item the repeater block should be filled with
            If ShouldBlockBeUsed(block) Then
                okayItems.Add(item)
            End If
        Next
        Return okayItems
    End Function

    Private Function ResolveNextRepeaterBlock() As Boolean
        Try
            Const extractNamedBlock As Boolean = False

            ' False finds the next block without removing its tags. The paragraph path removes
            ' them with True once its copies are written.
            Dim block As TemplateXMLBlock = AsposeHelperOld.AsposeExtractXMLBlock(mGenerator.Document, TagName, extractNamedBlock)

            If block Is Nothing OrElse block.ParentNode Is Nothing Then
                Return False
            End If

            ' The comparison is case-sensitive: any other value, including a missing attribute,
            ' means vertical.
            mHorizontal = block.GetAttribute("Direction") = "Horizontal"   ' Not horizontal means vertical	

            Dim colAttr As String = block.GetAttribute("Column")
            If Util.Empty(colAttr) Then
                mColumnCount = 1
                mColumnNumber = 1
            Else
                ' Column must read "N of M" with single spaces: "2 of 3" gives column 2 of 3
                ' columns.
                mColumnNumber = Convert.ToInt32(colAttr.Substring(0, colAttr.IndexOf(" of")))
                mColumnCount = Convert.ToInt32(colAttr.Substring(colAttr.IndexOf("of") + 3))
            End If
            mInlineDelimiter = block.GetAttribute("Separator")
            mLastInlineDelimiter = block.GetAttribute("LastSeparator")

            'If no separator is specified, then use a comma and space
            If IsNullOrEmpty(mInlineDelimiter) Then mInlineDelimiter = ", "
            'If no special last separator is specified, then use the same as all separators
            If IsNullOrEmpty(mLastInlineDelimiter) Then mLastInlineDelimiter = mInlineDelimiter

            'Determine repeater style
            If block.ParentNode.NodeType = Aspose.Words.NodeType.Body Then
                mStyle = RepeaterStyle.Paragraph
            Else
                mStyle = RepeaterStyle.Inline
            End If

            ' Subclass attributes are read here, after the shared ones and before GetDataItems, so
            ' any filters they set apply to this block.
            ReadAttributes(block)

            If mStyle = RepeaterStyle.Inline Then
                'The only supported cells use the inline style

                'Get ready for the inline repeater
                Dim insertNode As Node = PrepareInlineRepeaterBlock(block)

                Dim items As IEnumerable(Of T) = GetDataItems(mGenerator)
                items = FilterDataItems(items, block)
                items = OrderDataItems(items.ToArray())

                For Each item As T In items
                    GenerateRepeaterBlockItem(block, item, insertNode)
                Next

            Else
                'we have a block repeater
                Dim firstNode As Node = Nothing

                Dim items As IEnumerable(Of T) = GetDataItems(mGenerator)
                items = FilterDataItems(items, block)
                items = OrderDataItems(items.ToArray())

                For Each item As T In items
                    Dim insertNode As Node = GetInsertionNodeForBlockRepeater(block)
                    ' The first node may be a new empty paragraph from
                    ' GetInsertionNodeForBlockRepeater, which is why it is kept for the emptiness
                    ' check below.
                    If firstNode Is Nothing Then firstNode = insertNode
                    GenerateRepeaterBlockItem(block, item, insertNode)
                Next

                'if the first result block is empty, remove it
                'This mess is to avoid the helper's attempts to delete empty blocks
                'which causes hard crashes in some cases.
                'In particular, page break crashes were occuring in MIBEVEL-3137
                If firstNode IsNot Nothing AndAlso
                   firstNode.NodeType = Aspose.Words.NodeType.Paragraph AndAlso
                   AsposeHelper.IsParagraphEmpty(CType(firstNode, Aspose.Words.Paragraph), False) Then
                    firstNode.Remove()
                End If

                'Do the remove only after the first node deletion. 
                AsposeHelperOld.AsposeExtractXMLBlock(mGenerator.Document, TagName, True)
            End If

            Return True
        Catch ex As Exception
            ' The tag name is added to the message and the original exception is kept as the inner
            ' exception.
            Throw New Exception("Error resolving " & TagName & " repeater: " & Util.ChainedMessage(ex), ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns the paragraph or table just before the paragraph or cell that holds the block's
    ''' origin. When there is none, an empty paragraph is inserted before it instead.
    ''' </summary>
    Private Function GetInsertionNodeForBlockRepeater(block As TemplateXMLBlock) As Node
        'Go up the parent tree until we find a paragraph, a table cell, or we hit the document root
        Dim parentblock As Node = block.OriginNode
        While parentblock IsNot Nothing AndAlso NOT (parentblock.NodeType = NodeType.Paragraph OrElse
                                                     parentblock.NodeType = Aspose.Words.NodeType.Cell)
            parentblock = parentblock.ParentNode
        End While

        Dim insertionNode As Node = parentblock.PreviousSibling

        If insertionNode IsNot Nothing AndAlso
            (insertionNode.NodeType = NodeType.Paragraph Or
             insertionNode.NodeType = NodeType.Table) Then
            Return insertionNode
        End If

        insertionNode = parentblock.ParentNode.InsertBefore(New Paragraph(block.OriginNode.Document), parentblock)
        Return insertionNode
    End Function
    ''' <summary>
    ''' Moves the runs between the block's opening and closing tags into a detached paragraph that
    ''' becomes block.ParentNode, and drops the tag runs. It returns an empty run left where the
    ''' tags were, for the items to be written at. Only the first tag pair in the paragraph is
    ''' handled: once the closing tag is seen, no further runs are moved.
    ''' </summary>
    Private Function PrepareInlineRepeaterBlock(block As TemplateXMLBlock) As Node
        'temp store the parent paragraph so we can manipulate the run
        Dim tempBlock As CompositeNode = New Aspose.Words.Paragraph(block.OriginNode.Document)

        ' The block origin must be a Run, or the cast throws.
        Dim runClone As CompositeNode = SplitRepeaterBlockRuns(CType(block.OriginNode, Run))
        Dim cloneChild As Node = runClone.FirstChild
        Dim lastNodeBeforeTagBlock As Node = Nothing

        Dim insideTag As Boolean = False
        Dim isExiting As Boolean

		While cloneChild IsNot Nothing
			'Get the next sibling now because manipulating the parent composite node 
			'will corrupt the sibling relationships
			Dim sibling As Node = cloneChild.NextSibling

            ' Matching with StartsWith and EndsWith relies on SplitRepeaterBlockRuns having put
            ' each of this repeater's tags in a run of its own.
            If Not isExiting AndAlso Not insideTag AndAlso cloneChild.GetText().StartsWith("<" & TagName) Then
                insideTag = True
                runClone.RemoveChild(cloneChild)
            ElseIf Not isExiting AndAlso insideTag AndAlso cloneChild.GetText().EndsWith("</" & TagName & ">") Then
                'This clause must come before the regular inside tag clause to properly 
                'handle an end tag
                isExiting = True
                runClone.RemoveChild(cloneChild)
            ElseIf insideTag AndAlso Not isExiting Then
                'We're inside the tags, move all of the runs to the temp paragraph
                runClone.RemoveChild(cloneChild)
                tempBlock.AppendChild(cloneChild)
            End If

            'Noting the last node before the opening tag
            If Not insideTag Then
                lastNodeBeforeTagBlock = cloneChild
            End If

			cloneChild = sibling
		End While

		'point the block origin at the first child of the temp paragraph
		block.OriginNode = tempBlock.FirstChild
		block.ParentNode = tempBlock

        If lastNodeBeforeTagBlock Is Nothing Then
            'The tag is the first thing in the parent
            Return runClone.AppendChild(New Aspose.Words.Run(runClone.Document))
        Else
            Return lastNodeBeforeTagBlock.ParentNode.InsertAfter(New Aspose.Words.Run(lastNodeBeforeTagBlock.Document), lastNodeBeforeTagBlock)
        End If

    End Function

    ''' <summary>
    ''' Rebuilds the paragraph that holds the run so that each of this repeater's tags is a single
    ''' run. Nodes before the run are put back unchanged; only the run and what follows it are split
    ''' and recombined. Returns the same paragraph, refilled.
    ''' </summary>
    Private Function SplitRepeaterBlockRuns(run As Run) As CompositeNode

        Dim parentParagraph As CompositeNode = run.ParentNode

        'Create a temp clone of the parent paragraph so it stays intact
        Dim tempParagraph As Paragraph = TryCast(run.ParentNode.Clone(True), Paragraph)
        If tempParagraph Is Nothing Then Throw New Exception("Inline repeater blocks must be inside a paragraph")

        'Get the current runs position as a numerical counter            
        Dim runCounter As Integer
        For Each child As Node In run.ParentNode.ChildNodes
            If run.Equals(child) Then Exit For
            runCounter += 1
        Next

        'Break the original run, this allows us to add runs without having to worry about the order 
        'of operations being forced to be top to bottom

        run.ParentNode.ChildNodes.Clear()

        'Add nodes to the tempRun
        Dim removedNodes As New List(Of Node)
        For i As Integer = 0 To runCounter - 1
            parentParagraph.AppendChild(tempParagraph.ChildNodes(i).Clone(True))
            ' Removal waits for the next loop, because removing here would shift the ChildNodes
            ' indexes and skip nodes.
            removedNodes.Add(tempParagraph.ChildNodes(i))
        Next

        'Prevent duplicate inserts, remove from the temp paragraph
        For Each child As Node In removedNodes
            tempParagraph.RemoveChild(child)
        Next

        'Insert runs at each tag boundary.
        InsertRunsAtTagBoundries(tempParagraph)

        'Combine runs between start and end tag boundaries.
        CombineRunsWithinTags(tempParagraph)

        ' Clones are appended because these nodes belong to the temporary copy of the paragraph.
        For Each child As Node In tempParagraph.ChildNodes
            parentParagraph.AppendChild(child.Clone(True))
        Next

        Return parentParagraph

    End Function

    ''' <summary>
    ''' Pieces split off a run become following siblings, so the same loop visits them in turn.
    ''' </summary>
    Private Sub InsertRunsAtTagBoundries(parent As CompositeNode)
        Dim child As Node = parent.FirstChild
        While child IsNot Nothing
            If child.NodeType = NodeType.Run Then
                AsposeHelper.SplitRunAtCharacter(CType(child, Run), "<", False)
                AsposeHelper.SplitRunAtCharacter(CType(child, Run), ">", True)
            End If
            child = child.NextSibling
        End While
    End Sub

    ''' <summary>
    ''' Collects the text from a run containing "&lt;" up to one containing "&gt;". If that text
    ''' holds this repeater's opening or closing tag, ignoring case, the first run is merged with
    ''' its successors until it holds the "&gt;", so the whole tag becomes one run. Other tags are
    ''' left split.
    ''' </summary>
    Private Sub CombineRunsWithinTags(parent As CompositeNode)
        Dim child As Node = parent.FirstChild
        Dim insideTag As Boolean = False
        Dim firstRunInTag As Run = Nothing
        Dim tagTextBuilder As New StringBuilder
        While child IsNot Nothing
            Dim childRun As Run = TryCast(child, Run)

            If childRun Is Nothing Then
                child = child.NextSibling
                Continue While
            End If

            If childRun.Text.Contains("<") Then
                'The previous open tag was Not closed, this is a nested tag.
                If insideTag Then tagTextBuilder.Clear()
                insideTag = True
                firstRunInTag = childRun
            End If

            If insideTag Then
                tagTextBuilder.Append(childRun.Text)
                If childRun.Text.Contains(">") Then
                    Dim tagText As String = tagTextBuilder.ToString()
                    Dim endTagStat As Boolean = Util.ContainsIgnoreCase(tagText, "<" & TagName)
                    Dim beginTagStat As Boolean = Util.ContainsIgnoreCase(tagText, "</" & TagName)
                    If endTagStat OrElse beginTagStat Then
                        'this is either a beginning or an ending tag.
                        While Not firstRunInTag.Text.Contains(">")
                            AsposeHelper.CombineRunWithNextSibling(firstRunInTag)
                            child = firstRunInTag
                        End While
                    Else
                        'This is unrelated to the thing we're parsing.
                        tagTextBuilder.Clear()
                        insideTag = False
                    End If
                End If
            End If
            child = child.NextSibling
        End While
    End Sub

    ''' <summary>
    ''' A block is used for the current item only when its match score against the generator's
    ''' current item is above zero.
    ''' </summary>
    Private Function ShouldBlockBeUsed(block As TemplateXMLBlock) As Boolean
        Dim helper As EnhancedTemplateHelperNew = New EnhancedTemplateHelperNew(mGenerator)

        'create an item for the block
        Dim item As New EnhancedTemplateItem(helper, block)

        'establish a match score
        Dim matchScore As Integer = item.MatchScore(mGenerator.CurrentItem)

        Return (matchScore > 0)
    End Function

    ''' <summary>
    ''' Writes one copy of the block for dataItem at destination, and resolves its merge fields
    ''' while dataItem is current.
    ''' </summary>
    Private Sub GenerateRepeaterBlockItem(repeaterBlock As TemplateXMLBlock, dataItem As T, destination As Node)
        CurrentDataItem = dataItem

        If Not ShouldBlockBeUsed(repeaterBlock) Then
            Return
        End If

        Dim block As Node = repeaterBlock.ParentNode

        If mStyle = RepeaterStyle.Paragraph Then
            'This is a block repeater - resolve the data item and clone the block's contents into
            'the insert node
            For Each node As Node In mGenerator.InsertNode(block, destination)
                ' Each node is processed while dataItem is current, so its merge fields take this
                ' item's values.
                mMergeFieldReplacer.ProcessNode(node)
            Next

        ElseIf mStyle = RepeaterStyle.Inline Then
            'We are in an inline cell.  Resolve the data item, and copy the contents of the 
            'block into the column (along with any appropriate separators.

            Dim blockParent As Paragraph = TryCast(block, Paragraph)
            If blockParent Is Nothing Then Throw New Exception("Invalid format for inline repeater")

            'Track the last inserted node and take care of the separator text.
            Dim builder As New DocumentBuilder(CType(destination.Document, Document))
            builder.MoveTo(destination)

            Dim blockChildNodes As New List(Of Node)
            For Each child As Node In blockParent.ChildNodes
                blockChildNodes.Add(child)
            Next

            For Each node As Node In blockChildNodes
                Dim insertedNode As Node = New NodeImporter(blockChildNodes(0).Document, destination.Document, ImportFormatMode.UseDestinationStyles).ImportNode(node, True)
                builder.InsertNode(insertedNode)
            Next

            ' The second-to-last item is followed by LastSeparator, the last by nothing, and all
            ' others by Separator. With ", " and " and ", items A, B and C read "A, B and C".
            If dataItem.IsSecondToLastItem Then
                builder.Write(mLastInlineDelimiter)
            ElseIf Not dataItem.IsLastItem Then
                builder.Write(mInlineDelimiter)
            End If

            'The block param is not the block, it is the node in the block that triggered the call.
            'Passing that down again no longer works with the new connected document.  We have to resolve
            'the parent of the block instead.

            mMergeFieldReplacer.ProcessNode(destination.ParentNode)
        End If

    End Sub

    'Base class behavior - Note known repeater attributes.  Child classes should override this to handle specifics.
    Public Function IsRepeaterAttribute(attribute As String) As Boolean Implements IMergeFieldRepeater.IsRepeaterAttribute
        ' Matching ignores case. Subclasses add their own names through IsCustomRepeaterAttribute.
        Return EqualsIgnoreCase(attribute, "Column") OrElse
               EqualsIgnoreCase(attribute, "Direction") OrElse
               EqualsIgnoreCase(attribute, "Separator") OrElse
               EqualsIgnoreCase(attribute, "LastSeparator") OrElse
               IsCustomRepeaterAttribute(attribute)
    End Function
   
    Protected Overridable Sub ReadAttributes(block As TemplateXMLBlock)
        'Default behavior - do nothing.
    End Sub
    Protected Overridable Function IsCustomRepeaterAttribute(attribute As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Removes every remaining block tagged with TagName without generating any items.
    ''' </summary>
    Public Sub RemoveTagsFromDocument(doc As Document)
        Do While AsposeHelperOld.AsposeExtractXMLBlock(doc, TagName, True) IsNot Nothing
        Loop
    End Sub

End Class
