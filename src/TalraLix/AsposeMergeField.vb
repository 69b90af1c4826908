Imports Aspose.Words
Imports Aspose.Words.Drawing
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports M2BaseModel
Imports M2Common
Imports System.Text.RegularExpressions

''' <summary>
''' Aspose replaces fields by exploding the single template field text into multiple lines of 
''' plain run text. The helper contains the logic to handle this replacement behavior.
''' </summary>
Public Class AsposeMergeFieldInstance : Inherits MergeFieldInstance

  Private mMatchNode As Node
  Private mMainDocument As IWithTemplateBlocks

#Region "ctor"

  ''' <summary>
  ''' ctor
  ''' </summary>
  Public Sub New(args As ReplacingArgs, mainDocument As IWithTemplateBlocks)

    MyBase.New(args.Match)

    mMatchNode = args.MatchNode
    mMainDocument = mainDocument

  End Sub

#End Region

  ''' <summary>
  ''' Replace the text inline on the match node 
  ''' </summary>
  ''' <param name="replacement">the text to replace the merge field with</param>
  Protected Overrides Function ReplaceText(replacement As MergeFieldReplacement) As MergeFieldReplaceResult

    If Not replacement.HasChanges Then
      '' No changes, use empty result
      Return MergeFieldReplaceResult.NoAction
    End If

    ' Clearing a line is checked before list and text handling. It only applies to empty
    ' replacements carrying the ClearLine modifier.
    If HandleClearLine(replacement) Then
      Return MergeFieldReplaceResult.ChangedDocumentStructure
    End If

    If IsList Then
      '' add paragraphs or table rows based on the payload
      Return ReplaceList(replacement)
    End If

    ' The search widens to the parent's range, because the match may be split across several
    ' runs.
    Dim testNode As Aspose.Words.Node = mMatchNode

    '' If parentnode is a run, back it up to paragraph
    If mMatchNode.ParentNode IsNot Nothing Then
      testNode = mMatchNode.ParentNode
    End If

    If replacement.Text.Contains(Environment.NewLine) Then
      '' Handle multiline replacement by appending new paragraphs
      Return HandleMultiLineReplacement(replacement)
    Else
      '' Do replacement on node
      Dim replaceResult As Integer = testNode.Range.Replace(Me.Match.Value, replacement.Text, False, False)

      '' Test fall-back if we didn't find
      If replaceResult <= 0 Then

        ' and jump out to parent
        If testNode.ParentNode IsNot Nothing Then
          testNode = testNode.ParentNode
        End If

        ' A second try one level higher, for when the field text spans beyond the parent node.
        replaceResult = testNode.Range.Replace(Me.Match.Value, replacement.Text, False, False)

      End If

      ' Inline is reported only when at least one occurrence was actually replaced.
      If replaceResult > 0 Then
        Return MergeFieldReplaceResult.Replaced

      Else
        Return MergeFieldReplaceResult.NoAction

      End If

    End If

  End Function

  ''' <summary>
  ''' Handle a replacement with newlines.
  ''' </summary>
  ''' <param name="replacement">The text to replace the merge field with</param>
  ''' <returns>Returns whether the replacement was successful</returns>
  Private Function HandleMultiLineReplacement(replacement As MergeFieldReplacement) As MergeFieldReplaceResult

    '' Split by lines
    Dim lines As String() = replacement.Text.Split({Environment.NewLine}, StringSplitOptions.None)

    '' Get start node (paragraph containing merge field and everything else in same node)
    Dim startNode = mMatchNode

    '' Get a document builder to insert nodes
    Dim builder As Aspose.Words.DocumentBuilder = New Aspose.Words.DocumentBuilder(mMatchNode.Document)
    ' The lines are written while the match node still anchors the builder. Each Writeln ends a
    ' paragraph, so every line becomes its own paragraph.
    builder.MoveTo(startNode)

    '' Iterate list of text lines and add new paragraphs with each line
    For Each line In lines
      builder.Writeln(line)
    Next

    '' Erase merge field from start node
    AsposeHelper.EraseMergeField(mMatchNode, True)

    Return MergeFieldReplaceResult.ChangedDocumentStructure

  End Function

  Private Function ReplaceList(replacement As MergeFieldReplacement) As MergeFieldReplaceResult

    '' has the match node
    Dim node As Node = mMatchNode

    Dim objList As IEnumerable(Of Object) = ReflectionHelper.GetObjectAsEnumerable(replacement.Payload)

    '' Find the table or ordered list with the given name
    Dim listBlock As TemplateBlock
    ' The list is looked up by the first modifier first, then by the dotted field name. If
    ' neither is found, nothing is inserted and the field stays.
    listBlock = mMainDocument.GetLists.GetBest(Modifiers.FirstOrDefault)
    If listBlock Is Nothing Then
      listBlock = mMainDocument.GetLists.GetBest(StringJoin(Name, "."))
    End If

    If listBlock Is Nothing Then
      '' no list of this name exists in this template, can't do anything more
      Return MergeFieldReplaceResult.NoAction
    End If

    '' The target block exists
    Dim objCount = objList.Count - 1

    '' now insert one or more of these paragraphs / table rows after the merge field's node
    '' NOTE: Use reverse because you are inserting before it
    For Each obj In objList.Reverse

      '' for each arg in the block, replace the given field formatted as FIELD_NAME[OBJ_COUNT] with the
      '' given value.
      For Each block In listBlock.InsertInto(node)

        '' replace the proper field
        block.Range.Replace(New Regex("%7b[^}]+%7d|{[^}]+}"), New IndexQualifierReplacer(objCount, StringJoin(Name, ".")), True)

      Next

      objCount -= 1
    Next

    '' success-- erase the merge field
    AsposeHelper.EraseMergeField(mMatchNode, True)

    Return MergeFieldReplaceResult.ChangedDocumentStructure

  End Function

  Private Function HandleClearLine(replacement As MergeFieldReplacement) As Boolean

    If Not replacement.IsEmpty Then
      '' if the replacement is not empty, exit
      Return False
    End If

    '' if the replacement is empty get rid of everything on the line, 
    '' but only if ClearLine is specified
    '' NOTE: Looking for paragraph Or table Row to remove
    If Not Me.Modifiers.Contains("ClearLine") Then
      Return False
    End If

    ' Only an ancestor paragraph is removed. Without one this returns False, and the empty text
    ' is replaced inline instead.
    Dim p As Paragraph = AsposeHelper.GetAncestorParagraph(mMatchNode)

    If p IsNot Nothing Then
      p.Remove()
      Return True
    End If

    Return False

  End Function

  Private Class IndexQualifierReplacer : Implements IReplacingCallback

#Region "Members"

    Private mIndex As Integer
    Private mField As String

#End Region

#Region "ctor"

    Public Sub New(index As Integer, fieldName As String)

      mIndex = index
      mField = fieldName

    End Sub

#End Region

    Public Function Replacing(args As ReplacingArgs) As ReplaceAction Implements IReplacingCallback.Replacing

      ' The pattern matches fields with either literal braces or URL-encoded %7b/%7d braces, so
      ' both forms are turned back into literal braces first.
      Dim field = args.Match.Value.Replace("%7b", "{").Replace("%7d", "}")

      '' rebuild the qualified field
      Dim replWith As String = "{" & mField & "[" & mIndex & "]." & field.Substring(1)

      args.Replacement = replWith

      Return ReplaceAction.Replace

    End Function

  End Class

End Class

''' <summary>
''' Aspose replaces shapes
''' </summary>
Public Class AsposeShapeMergeFieldInstance : Inherits MergeFieldInstance

#Region "Members"

  Private mShape As Shape

#End Region

#Region "ctor"

  ''' <summary>
  ''' ctor
  ''' </summary>
  Public Sub New(shape As Shape)
    ' The field name comes from the shape's alternative text. If that text has no braced field,
    ' the match is unsuccessful.
    MyBase.New(
      Regex.Match(shape.AlternativeText, "{[^}]+}", RegexOptions.IgnoreCase)
      )
    mShape = shape
  End Sub

#End Region

  Protected Overrides Function ReplaceText(replacement As MergeFieldReplacement) As MergeFieldReplaceResult
    '' Replace a shape with an image

    Dim txt As String = replacement.Text

    If txt.IsNullOrEmptyOrWhitespace Then
      '' empty string, remove field image
      mShape.Remove()
      Return MergeFieldReplaceResult.ChangedDocumentStructure
    End If

    ' A missing file throws instead of leaving the placeholder shape in place.
    If System.IO.File.Exists(txt) = False Then
      Throw New Exception($"The file {txt} was not found.")
    End If

    '' insert the image
    Dim builder As Aspose.Words.DocumentBuilder = New Aspose.Words.DocumentBuilder(mShape.Document)

    builder.MoveTo(mShape.ParentNode)

    ' The image copies the shape's position, size and wrapping, so it takes the shape's place in
    ' the layout.
    builder.InsertImage(txt, mShape.RelativeHorizontalPosition,
                       mShape.Left,
                       mShape.RelativeVerticalPosition,
                       mShape.Top,
                       mShape.Width,
                       mShape.Height,
                       mShape.WrapType)

    ' The old shape is removed only after the image has been inserted.
    mShape.ParentNode.RemoveChild(mShape)

    Return MergeFieldReplaceResult.ChangedDocumentStructure
  End Function

End Class
