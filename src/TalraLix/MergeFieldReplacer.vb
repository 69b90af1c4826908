Imports Aspose.Words
Imports Aspose.Words.Drawing
Imports M2Common
Imports System.Text.RegularExpressions

Partial Friend Class MergeFieldReplacer
    Implements IReplacingCallback

#Region "Member Variables"

    ''' <summary>
    ''' Sentinel replacements. A resolver returns one of these in place of text, and Replacing
    ''' compares args.Replacement against each one to choose a ReplaceAction or a structural removal
    ''' instead of inserting the string.
    ''' </summary>
    Private Const CReplacingStop As String = "{ReplacingStop}"
    Private Const CReplacingClearLine As String = "{ReplacingClearLine}"
    Private Const CReplacingClearPrevLine As String = "{ReplacingClearPrevLine}"
    Private Const CReplacingClearLineAndPrevLine As String = "{ReplacingClearLineAndPrevLine}"
    Private Const CReplacingSkip As String = "{ReplacingSkip}"
    Private Const CReplacingClearTableRow As String = "{CReplacingClearTableRow}"

    Private moStaticMergeFields As Dictionary(Of String, String)
    Private moStaticDateMergeFields As Dictionary(Of String, DateTime)
    Private moParams As GenerateParams
    ''' <summary>
    ''' Set True by Replacing for each match it handles; ProcessNode repeats whole passes while it
    ''' stays True, and saves and restores it so that a ProcessNode call made while another is
    ''' running leaves the outer value as it found it.
    ''' </summary>
    Private mfReplacedSomething As Boolean = False

    ''' <summary>
    ''' Source of the data cache, current repeater, debug flag, template helper and insertion
    ''' helpers that the resolvers below rely on.
    ''' </summary>
    Private moGenerator As Generator

    ''' <summary>
    ''' Rows staged for the MatchEvaluator callbacks, which receive only the Match; each FormatValue
    ''' overload sets its row just before calling Regex.Replace.
    ''' </summary>
    Private moFormatValueReplaceFieldSpeaker As DB_1_0.SpeakerSignupRow
    Private moFormatValueReplaceFieldUser As DB_1_0.UserAccountRow
    Private moFormatValueReplaceFieldAttendee As DB_1_0.AttendanceRow

#End Region

#Region "Constructor"

    Public Sub New(ByVal oGenerator As Generator,
                   ByVal oParams As GenerateParams)
        MyBase.New()

        moGenerator = oGenerator
        moParams = oParams
    End Sub

#End Region

#Region "Replacement Callback"

    ''' <summary>
    ''' The pattern matches an opening brace and everything up to the first closing brace, so
    ''' "{Chair:Full}" is one match while nested braces are not matched as a unit.
    ''' </summary>
    Public Sub ProcessNode(ByVal oNode As Node)
        Dim fInHeadFootFieldBlock As Boolean
        fInHeadFootFieldBlock = mfReplacedSomething

        Dim oRegex As Regex
        oRegex = New Regex("{[^}]+}", RegexOptions.IgnoreCase)

        'Execute the replacement
        Do
            ' Each pass starts with the flag cleared; Replacing sets it again, so the loop ends
            ' only after a pass in which no match left it True.
            mfReplacedSomething = False
            oNode.Range.Replace(oRegex, Me, True)
            ' A Document never has a parent, so this exits only when a resolver has detached the
            ' node being processed; replacing further in a detached node is pointless, and the
            ' image pass is not run.
            If oNode.NodeType <> NodeType.Document AndAlso oNode.ParentNode Is Nothing Then Exit Sub
        Loop While mfReplacedSomething

        ReplaceImages(oNode)

        ' Puts back the caller's flag so an outer ProcessNode loop is not ended or prolonged by
        ' this nested run.
        mfReplacedSomething = fInHeadFootFieldBlock
    End Sub

    ''' <summary>
    ''' Resolves merge fields in a plain string by writing it into a throwaway document, running the
    ''' same pass loop on it and reading back the trimmed body text.
    ''' </summary>
    Public Function ProcessText(ByVal sText As String) As String
        Dim oDoc As Document
        oDoc = New Document()

        Call New DocumentBuilder(oDoc).Write(sText)

        Call ProcessNode(oDoc)

        ' If the body text cannot be read after resolvers have restructured the document, the
        ' unresolved input is returned instead.
        Try
            Return oDoc.FirstSection.Body.Range.Text.Trim()
        Catch
            Return sText
        End Try
    End Function

    ''' <summary>
    ''' Depth-first walk that hands every Shape to the Shape overload below.
    ''' </summary>
    Private Sub ReplaceImages(ByVal oNode As Node)
        'Replace any images in the
        Dim oShape As Shape
        Dim oParent = TryCast(oNode, CompositeNode)

        If oNode.NodeType = NodeType.Shape Then
            ' Casting to Shape makes overload resolution pick ReplaceImages(Shape) instead of
            ' recursing back into this method.
            oShape = CType(oNode, Shape)
            ReplaceImages(oShape)
        ElseIf oParent IsNot Nothing Then
            ' ToArray snapshots the children because replacing an image removes the placeholder
            ' shape from this collection during the walk.
            For Each oChild As Node In oParent.ChildNodes.ToArray()
                ReplaceImages(oChild)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Called by Range.Replace for each regex match; the returned action and args.Replacement
    ''' decide what the document gets, and the flag tells ProcessNode whether another pass is
    ''' needed.
    ''' </summary>
    Public Function Replacing(ByVal args As ReplacingArgs) _
                              As ReplaceAction _
                              Implements IReplacingCallback.Replacing
        Dim fReplacedBefore As Boolean = mfReplacedSomething
        mfReplacedSomething = True
        ' Strips the outer braces, so "{Chair:Full}" yields "Chair:Full".
        Dim sField As String = args.Match.Value.Trim()
        sField = sField.Substring(1, sField.Length - 2)

        ' In debug mode the field is shown with brackets, e.g. "[Chair:Full]"; the brace regex no
        ' longer matches it, so the pass loop still ends.
        If moGenerator.DebugKeepMergeFields Then
            args.Replacement = args.Match.Value.Replace("{", "[").
                                                Replace("}", "]")
        Else
            args.Replacement = ReplaceMergeField(sField, args.MatchNode)
        End If

        ' An empty result on a node that is already detached has nowhere to go: the match is
        ' skipped and the flag cleared so it does not force another pass.
        If Util.Empty(args.Replacement) AndAlso args.MatchNode.ParentNode Is Nothing Then
            mfReplacedSomething = False
            Return ReplaceAction.Skip
        Else
            ' An empty result in a parent whose only text is this field removes the whole parent,
            ' so a paragraph holding just a field with no value leaves no blank line; Stop ends
            ' this pass and the still-set flag makes ProcessNode run another.
            If Util.Empty(args.Replacement) AndAlso Util.Empty(args.MatchNode.ParentNode.Range.Text.Replace(args.Match.Value, "").Trim()) Then
                Dim ParentNode As CompositeNode = args.MatchNode.ParentNode
                If ParentNode IsNot Nothing Then
                    ParentNode.RemoveAllChildren()
                    ParentNode.Remove()
                    Return ReplaceAction.Stop
                End If
            End If

            If args.Replacement = CReplacingSkip Then
                ' A Skip restores the flag to its value before this match so that a pass which
                ' only skips cannot make ProcessNode loop forever.
                mfReplacedSomething = fReplacedBefore

                Return ReplaceAction.Skip
            ElseIf args.Replacement = CReplacingClearLineAndPrevLine Then
                ' The previous paragraph is located from the match node's own paragraph, so it has
                ' to be removed before ClearLine detaches that paragraph and its sibling link.
                Call ClearPreviousLine(args.MatchNode)
                Call ClearLine(args.MatchNode)

                Return ReplaceAction.Stop
            ElseIf args.Replacement = CReplacingClearLine Then
                Call ClearLine(args.MatchNode)

                Return ReplaceAction.Stop
            ElseIf args.Replacement = CReplacingClearPrevLine Then
                ' Only the preceding paragraph goes; the current line stays and the field itself
                ' is replaced with empty text.
                Call ClearPreviousLine(args.MatchNode)

                args.Replacement = String.Empty
                Return ReplaceAction.Replace
            ElseIf args.Replacement = CReplacingClearTableRow Then
                Call ClearTableRow(args.MatchNode)

                Return ReplaceAction.Stop
            ElseIf args.Replacement = CReplacingStop Then
                ' Stop ends the current pass without inserting anything; since the flag is still
                ' True, ProcessNode starts a fresh pass over the changed tree.
                Return ReplaceAction.Stop
            Else
                Return ReplaceAction.Replace
            End If
        End If
    End Function

    ''' <summary>
    ''' Climbs from the match node to its enclosing Paragraph and removes it; if no ancestor is a
    ''' paragraph nothing is removed.
    ''' </summary>
    Private Sub ClearLine(ByVal oNode As Node)
        While oNode.NodeType <> NodeType.Paragraph
            oNode = oNode.ParentNode
            If oNode Is Nothing Then Exit Sub
        End While

        If oNode IsNot Nothing Then
            oNode.Remove()
        End If
    End Sub

    ''' <summary>
    ''' Same climb as ClearLine but up to the enclosing table Row, so the whole row with all its
    ''' cells is removed.
    ''' </summary>
    Private Sub ClearTableRow(ByVal oNode As Node)
        While oNode.NodeType <> NodeType.Row
            oNode = oNode.ParentNode
            If oNode Is Nothing Then Exit Sub
        End While

        If oNode IsNot Nothing Then
            oNode.Remove()
        End If
    End Sub


    ''' <summary>
    ''' Removes the sibling directly before the match's paragraph only when that sibling is itself a
    ''' paragraph; a preceding table or no sibling leaves the document unchanged.
    ''' </summary>
    Private Sub ClearPreviousLine(ByVal oNode As Node)
        Dim oParagraph As Paragraph
        oParagraph = AsposeHelper.GetAncestorParagraph(oNode)

        If oParagraph IsNot Nothing Then
            Dim oPreviousNode As Node
            oPreviousNode = oParagraph.PreviousSibling

            If oPreviousNode IsNot Nothing AndAlso oPreviousNode.NodeType = NodeType.Paragraph Then
                oPreviousNode.Remove()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is the main merge field replacing sub. When adding new merge fields,
    ''' this is the first place to look into: it reads the field, looks for a 
    ''' special function call to make, or passes the field onto FillStaticMergeField
    ''' and FillRefTextField (whichever one comes first...).
    ''' </summary>
    ''' <param name="sField"></param>
    ''' <param name="oNode"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ReplaceMergeField(ByVal sField As String,
                                       ByVal oNode As Node) _
                                       As String
        ' Modifiers are parsed before dispatch. "Chair:Full" gives field "Chair" with modifiers
        ' from "Full"; "Date(MM/dd)" gives field "Date" with modifiers ["MM/dd"].
        Dim oModifiers As New List(Of String)

        ' The first colon anywhere ends the field name, even one inside parentheses; a colon at
        ' index 0 is ignored.
        Dim iColon As Integer = sField.IndexOf(":")
        If iColon > 0 Then
            oModifiers = ExtractFormatModifiers(sField.Substring(iColon + 1))
            sField = sField.Substring(0, iColon)
        End If
        ' Text between the first "(" and the end becomes the first modifier, ahead of any colon
        ' modifiers; a trailing ")" is dropped if present.
        If sField.Contains("(") Then
            Dim sFirstModifier As String = sField.Substring(sField.IndexOf("(") + 1)
            If sFirstModifier.EndsWith(")") Then
                sFirstModifier = sFirstModifier.Remove(sFirstModifier.Length - 1)
            End If

            sField = sField.Substring(0, sField.IndexOf("("))
            oModifiers.Insert(0, sFirstModifier)
        End If

        ' The "var " prefix is matched case-insensitively and the variable name is lowercased
        ' before lookup.
        If sField.ToLower.StartsWith("var ") Then
            Return FillVariable(oNode, sField.ToLower.Replace("var ", ""), oModifiers)
        End If

        'If we are in a repeater and the repeater wants to resolve the merge field,
        'let him try.
        If (moGenerator.CurrentRepeater IsNot Nothing) AndAlso
            moGenerator.CurrentRepeater.ShouldResolveMergeField(sField, oModifiers) Then
            Return moGenerator.CurrentRepeater.ResolveMergeField(sField, oNode, oModifiers, Me)
        Else
            Try
                ' Scans the public methods of the runtime type for one carrying exactly one
                ' MergeFieldAttribute whose trimmed key equals the field name ignoring case; the
                ' parameter count then picks the call shape (none, node, or node plus modifiers).
                For Each oMethod As System.Reflection.MethodInfo In Me.GetType.GetMethods
                    Dim oFields() As MergeFieldAttribute

                    oFields = CType(oMethod.GetCustomAttributes(GetType(MergeFieldAttribute), False), MergeFieldAttribute())
                    ' Methods taking a single Shape are left for ReplaceImages; a key match whose
                    ' signature fits none of the branches falls through and the scan continues.
                    If oFields.Length() = 1 AndAlso
                        oFields(0).Key.Trim().ToLower() = sField.Trim().ToLower() Then

                        Dim oParameters As System.Reflection.ParameterInfo() = oMethod.GetParameters

                        If oParameters.Length() = 0 Then
                            'Call without parameters
                            Return CType(oMethod.Invoke(Me, {}), String)
                        ElseIf oParameters.Length() = 1 AndAlso
                            oParameters(0).ParameterType IsNot GetType(Shape) Then
                            'Call with the node parameter
                            Return CType(oMethod.Invoke(Me, {oNode}), String)
                        ElseIf oParameters.Length() = 2 Then
                            Return CType(oMethod.Invoke(Me, {oNode, oModifiers}), String)
                        End If
                    End If
                Next
            Catch ex As GeneratorException
                Throw ex
            Catch ex As Exception
                'Ignore the target invocation exception and report the real exception.
                If ex.InnerException IsNot Nothing AndAlso
                    TypeOf (ex.InnerException) Is GeneratorException Then
                    Throw ex.InnerException
                End If
                ' Any other failure is wrapped in a message naming the field, plus the current
                ' item title unless a printout is being generated.
                Dim sIsse As String = $"An error has occured while generating the document. The error occured while processing the merge field {{{sField}}}"
                If moGenerator.GeneratingPrintout Then
                    sIsse &= "."
                ElseIf moGenerator.GeneratingAgenda Then
                    sIsse &= $" on Agenda Item ""{moGenerator.CurrentItem.Title(False)}""."
                Else
                    sIsse &= $" on Minutes Item ""{moGenerator.CurrentItem.Title(False)}""."
                End If

                Throw New Exception(sIsse,
                                    ex)
            End Try

            ' Fallback when no attributed method matched: FillRefTextField is tried first, and a
            ' Nothing result hands the field to FillStaticMergeField.
            Try
                Dim sReturn As String = FillRefTextField(sField, oNode, oModifiers)
                If sReturn Is Nothing Then sReturn = FillStaticMergeField(sField, oModifiers)

                Return sReturn
            Catch ex As GeneratorException
                Throw ex
            Catch ex As Exception
                If ex.InnerException IsNot Nothing AndAlso
                TypeOf (ex.InnerException) Is GeneratorException Then
                    Throw ex.InnerException
                End If

                Dim sIsse As String = $"An error has occured while generating the document. The error occured while processing the merge field {{{sField}}}"
                If moGenerator.GeneratingPrintout Then
                    sIsse &= "."
                ElseIf moGenerator.GeneratingAgenda Then
                    sIsse &= $" on Agenda Item ""{moGenerator.CurrentItem.Title(False)}""."
                Else
                    sIsse &= $" on Minutes Item ""{moGenerator.CurrentItem.Title(False)}""."
                End If

                Throw New Exception(sIsse,
                                    ex)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Splits the text after the colon in three stages: known modifiers from
    ''' MergeFieldConstants.CAllFormatModifiers, then parenthesised parameters, then whatever
    ''' remains as the final entry. Because the remainder is added last, it is the entry the
    ''' FormatValue overloads read as their format string.
    ''' </summary>
    Private Function ExtractFormatModifiers(ByVal sFormat As String) As List(Of String)
        Dim oReturn As New List(Of String)

        Try
            For Each sModifier As String In MergeFieldConstants.CAllFormatModifiers
                ' Matching is by substring, and each known modifier found is cut out of sFormat so
                ' the later stages do not see it again.
                If sFormat.Contains(sModifier) Then
                    oReturn.Add(sModifier.Trim())
                    sFormat = sFormat.Replace(sModifier, "")
                End If
            Next

            'Look for parameters
            While True
                ' A ")" that comes before the first "(" stops the parameter scan, leaving that
                ' text in the remainder.
                Dim i1 As Integer = sFormat.IndexOf("(")
                Dim i2 As Integer = sFormat.IndexOf(")")
                If i1 >= 0 And i2 >= i1 Then
                    ' Moves i1 left from the "(" until Util.Empty reports the character empty or
                    ' the start is reached, so a parameter keeps the word written before its
                    ' parenthesis.
                    While i1 > 0 AndAlso Not Util.Empty(sFormat(i1))
                        i1 -= 1
                    End While

                    Dim sParam As String = sFormat.Substring(i1, i2 + 1 - i1)
                    oReturn.Add(sParam.Trim())
                    ' Replace removes every occurrence of the extracted parameter text, not only
                    ' the first.
                    sFormat = sFormat.Replace(sParam, "")
                Else
                    Exit While
                End If
            End While


            ' Leading and trailing commas of the remainder are trimmed off.
            If Not Util.Empty(sFormat) Then oReturn.Add(sFormat.Trim().Trim(","c))
        Catch ex As Exception
            ' Formats longer than 20 characters are left out of the error message.
            If sFormat.Length > 20 Then
                Throw New Exception("Invalid format modifier.")
            Else
                Throw New Exception("Invalid format modifier: " & sFormat)
            End If
        End Try
        Return oReturn
    End Function

    ''' <summary>
    ''' Looks only at the direct children of the variable's node and uses the first Shape that has
    ''' ImageData; its bytes are inserted with the placeholder's position, size and wrap before the
    ''' placeholder is removed. If none qualifies, the placeholder stays.
    ''' </summary>
    Private Sub FillVariableShape(ByVal oShape As Shape, ByVal sVariable As String)
        Dim oNode = moGenerator.EnhancedTemplateHelper.GetVariableReplacement(sVariable).Item1

        If oNode IsNot Nothing Then
            For Each child As Node In oNode.ChildNodes
                Dim oChildShape = TryCast(child, Shape)
                If oChildShape IsNot Nothing Then
                    Dim oChildImage = oChildShape.ImageData
                    If oChildImage IsNot Nothing Then
                        Dim oBuilder As New DocumentBuilder(oShape.Document)
                        oBuilder.MoveTo(oShape.ParentNode)
                        oBuilder.InsertImage(
                            oChildImage.ImageBytes,
                            oShape.RelativeHorizontalPosition,
                            oShape.Left,
                            oShape.RelativeVerticalPosition,
                            oShape.Top,
                            oShape.Width,
                            oShape.Height,
                            oShape.WrapType)
                        oShape.ParentNode.RemoveChild(oShape)
                        Return
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Replaces a "var" field with the content the template helper holds for that name; Item2 of
    ''' the tuple is passed on with the inserted nodes for inspector comments.
    ''' </summary>
    Private Function FillVariable(ByVal oNode As Node,
                                    ByVal sVariable As String,
                                    ByVal oModifiers As List(Of String)) _
                                    As String
        ' With no helper or no replacement, the empty string still goes through FormatValue so
        ' modifiers can supply text.
        If moGenerator.EnhancedTemplateHelper Is Nothing Then Return FormatValue(String.Empty, oModifiers)
        Dim oTuple = moGenerator.EnhancedTemplateHelper.GetVariableReplacement(sVariable)
        Dim oParameter = oTuple.Item1
        If oParameter Is Nothing Then Return FormatValue(String.Empty, oModifiers)

        ' A Body replacement is inserted next to the match run's parent and the field text is
        ' erased; the match node has to be a Run here.
        If oParameter.NodeType = NodeType.Body Then
            Dim oParentNode = oNode.ParentNode
            Dim oImportedNodes = moGenerator.InsertNode(oParameter, oParentNode)
            moGenerator.InsertInspectorComments(oImportedNodes.ToArray(), oTuple.Item2)
            EraseMergeField(DirectCast(oNode, Aspose.Words.Run), True)
        Else
            Dim oParagraph = DirectCast(oNode.ParentNode, Paragraph)
            ' The field text is erased and the run split so that content can be inserted at the
            ' split point returned here.
            oNode = EraseMergeFieldAndSplitRun(DirectCast(oNode, Aspose.Words.Run), True)
            Dim start As Paragraph = TryCast(oParameter, Aspose.Words.Paragraph)
            ' An empty replacement paragraph is not inserted; a non-blank formatted value is
            ' returned as text, otherwise Stop.
            If start IsNot Nothing AndAlso AsposeHelper.IsParagraphEmpty(start, False) Then
                'Don't insert an empty paragraph.
                Dim sBlankFormat As String = FormatValue(String.Empty, oModifiers)
                If Not Util.IsNullOrEmptyOrWhitespace(sBlankFormat) Then
                    Return sBlankFormat
                Else
                    Return CReplacingStop
                End If
            Else
                'Get all the paragraphs from the document
                If oParameter.NodeType = NodeType.Document Then
                    moGenerator.InsertDocumentWithSectionFormatting(oNode, DirectCast(oParameter, Aspose.Words.Document), True)
                Else
                    ' Other composites are copied child by child: each child is imported with
                    ' destination styles from the first child's document and inserted at the
                    ' erased field through the builder.
                    Dim oBuilder = New DocumentBuilder(oNode.Document)
                    oBuilder.MoveTo(oNode)

                    Dim oNodeList = New List(Of Node)()
                    For Each child As Node In oParameter.ChildNodes
                        oNodeList.Add(child)
                    Next child

                    'now add new paragraphs from the document at merge position
                    Dim oImportedList = New List(Of Node)()
                    For Each sourceNode As Node In oNodeList
                        Dim importedNode As Node = New NodeImporter(oNodeList(0).Document, oNode.Document, ImportFormatMode.UseDestinationStyles).ImportNode(sourceNode, True)
                        oBuilder.InsertNode(importedNode)
                        oImportedList.Add(importedNode)
                    Next sourceNode
                    moGenerator.InsertInspectorComments(oImportedList, oTuple.Item2)
                End If
            End If
        End If
        ' Content was inserted directly, so Stop ends this pass; the flag Replacing set keeps
        ' ProcessNode running another pass over the new content.
        Return CReplacingStop
    End Function

    ''' <summary>
    ''' The alternative text with outer braces trimmed names the image field, e.g. "{AgencyLogo}"
    ''' gives "AgencyLogo".
    ''' </summary>
    Public Sub ReplaceImages(ByVal oShape As Shape)
        Dim sAlt = oShape.AlternativeText

        sAlt = sAlt.TrimStart("{"c)
        sAlt = sAlt.TrimEnd("}"c)

        Try
            If sAlt.ToLower.StartsWith("var ") Then
                FillVariableShape(oShape, sAlt.ToLower.Replace("var ", ""))
                Return
            Else
                ' Unlike text fields, keys are matched as a case-sensitive prefix of the alt text,
                ' and every matching method taking one Shape is invoked, not only the first.
                For Each oMethod As System.Reflection.MethodInfo In Me.GetType.GetMethods
                    Dim oFields() As MergeFieldAttribute

                    oFields = CType(oMethod.GetCustomAttributes(GetType(MergeFieldAttribute), False), MergeFieldAttribute())
                    Dim oParameters = oMethod.GetParameters()

                    If oFields.Length() = 1 AndAlso
                        sAlt.StartsWith(oFields(0).Key) AndAlso
                        oParameters.Length() = 1 AndAlso
                        oParameters(0).ParameterType Is GetType(Shape) Then
                        Call oMethod.Invoke(Me, {oShape})
                    End If
                Next
            End If
        Catch e As Exception
            'Ignore
        End Try
    End Sub

    <MergeFieldReplacer.MergeFieldAttribute("AgencyLogo")>
    Public Sub FillAgencyLogo(ByVal oShape As Shape)
        ' Looks up a content file row by a fixed ID in the cached data and resolves its file path;
        ' a missing row raises an exception that ReplaceImages swallows.
        Dim agencyLogo = CType(moGenerator.DataCache, DB_1_0).ContentFile.FindByContentFileID(10)
        Dim agencyFilePath As String = moGenerator.FileRetriever.GetContentFilePath(agencyLogo.ContentFileID, agencyLogo.FileFormat)
        ReplaceImage(oShape, agencyFilePath)
    End Sub

    <MergeFieldReplacer.MergeFieldAttribute("BoardLogo")>
    Public Sub FillBoardLogo(ByVal oShape As Shape)
        ' Uses the same image as AgencyLogo.
        FillAgencyLogo(oShape)
    End Sub

    ''' <summary>
    ''' Inserts the file at the placeholder's position, size and wrap; the placeholder is removed
    ''' even when the path is empty, so an empty path just deletes it.
    ''' </summary>
    Public Sub ReplaceImage(ByVal oShape As Shape, ByVal sImagePath As String)
        If Not String.IsNullOrEmpty(sImagePath) Then
            Dim oBuilder As New DocumentBuilder(oShape.Document)
            oBuilder.MoveTo(oShape.ParentNode)
            oBuilder.InsertImage(
                sImagePath,
                oShape.RelativeHorizontalPosition,
                oShape.Left,
                oShape.RelativeVerticalPosition,
                oShape.Top,
                oShape.Width,
                oShape.Height,
                oShape.WrapType)
        End If

        oShape.ParentNode.RemoveChild(oShape)
    End Sub

#End Region

#Region "Value Formatting Functions"
    'Should something like this be on the web server for importing into the DB via the add/edit/import dialogs? Sure seems reasonable!!!
    Public Function FormatValue(ByVal dDate As DateTime,
                                ByVal sFormat As String) As String
        ' Wraps the single format string as the only modifier.
        Dim oModifiers As New List(Of String)
        oModifiers.Add(sFormat)

        Return FormatValue(dDate, oModifiers)
    End Function

    Public Function FormatValue(ByVal dDate As DateTime,
                               ByVal oModifiers As List(Of String)) _
                               As String
        ' The value is converted to agency time first, and the blank-date checks below apply to
        ' the converted value.
        dDate = Util.CAgencyTime(dDate, False)
        Dim sFormat As String = ""
        Dim sReturnDate As String

        ' Only the last modifier is used as the date format string; the full list is still passed
        ' on to the string overload.
        If oModifiers.Count > 0 Then sFormat = oModifiers(oModifiers.Count - 1)

        ' The default DateTime and the day after it are both treated as blank dates.
        If dDate = Nothing OrElse dDate = #1/2/0001# Then
            'If the date is blank, don't render anything (not even the label)
            sReturnDate = String.Empty
        ElseIf Util.Empty(sFormat) Then
            'No format string = default date formatting
            sReturnDate = dDate.ToShortDateString()
        Else
            'Custom date format
            sReturnDate = Util.FormatEx(dDate.ToString(sFormat))
        End If
        Return FormatValue(sReturnDate, oModifiers)
    End Function

    ''' <summary>
    ''' With no modifiers the department name comes from the data cache. Otherwise each modifier
    ''' naming a column appends that column's value, a name that is not a column throws and is
    ''' appended as literal text, and "OrgGroupType" returns the group type name at once,
    ''' unformatted.
    ''' </summary>
    Public Function FormatValue(ByVal oDepartment As DB_1_0.DepartmentRow,
                                ByVal oModifiers As List(Of String)) _
                                As String
        Dim sReturn As String

        If oModifiers.Count = 0 Then

            Return moGenerator.DataCacheUtil.GetDepartmentName(oDepartment.DepartmentID, "")

        Else
            sReturn = String.Empty

            For Each sModifier As String In oModifiers
                sModifier = Util.TrimPunctuation(sModifier)
                Try
                    If sModifier = "OrgGroupType" AndAlso oDepartment.OrgGroupTypeRow IsNot Nothing Then
                        Return oDepartment.OrgGroupTypeRow.OrgGroupTypeName
                    ElseIf Not oDepartment.IsNull(sModifier) Then
                        sReturn &= " " & oDepartment(Util.TrimPunctuation(sModifier))
                    End If
                Catch
                    'Append formatting text
                    sReturn &= " " & sModifier
                End Try
            Next

            ' The leading space is trimmed and runs of two spaces are halved in one pass, so three
            ' spaces still leave two.
            sReturn = sReturn.TrimStart(" "c).Replace("  ", " ")

            Return FormatValue(sReturn, oModifiers)
        End If
    End Function

    Public Function FormatValue(ByVal oSpeaker As DB_1_0.SpeakerSignupRow,
                                ByVal oModifiers As List(Of String)) _
                                As String
        Dim sFormat As String = ""

        ' The last modifier is a template of column names separated by non-word characters.
        If oModifiers.Count > 0 Then sFormat = oModifiers(oModifiers.Count - 1)
        If Util.Empty(sFormat) Then
            'No format string = default formatting
            Return FormatValue(String.Empty, oModifiers)
        Else
            'Custom format
            'Add a space to the format so the regex will work on the last field
            sFormat &= " "

            moFormatValueReplaceFieldSpeaker = oSpeaker
            ' The row is read by the evaluator through moFormatValueReplaceFieldSpeaker, so it
            ' must be set before Regex.Replace runs.
            sFormat = Regex.Replace(sFormat, "[\w]+[^\w]", New MatchEvaluator(AddressOf FormatValueReplaceSpeakerSignupField))

            'Remove starting and trailing spaces
            sFormat = sFormat.Trim()

            'Remove extra spaces (from empty variables)
            sFormat = Regex.Replace(sFormat, "[\s]+", " ")

            'Return the final string
            Return sFormat
        End If
    End Function

    'Value or string have the value been requested
    Public Function FormatValueReplaceSpeakerSignupField(ByVal oMatch As Match) As String
        ' Splits the match into the column name and its single trailing character; a null column
        ' keeps only that character, and a name that is not a column throws, keeping the match
        ' text unchanged.
        Dim oSpeaker As DB_1_0.SpeakerSignupRow = moFormatValueReplaceFieldSpeaker

        If Util.Empty(oMatch.Value) Then
            Return String.Empty
        Else
            Dim sText As String = oMatch.Value.Substring(0, oMatch.Value.Length() - 1)
            Dim sSpacing As String = oMatch.Value.Substring(oMatch.Value.Length() - 1)

            Try
                If Not oSpeaker.IsNull(sText) Then
                    Return oSpeaker(Util.TrimPunctuation(sText)) & sSpacing
                Else
                    Return sSpacing
                End If
            Catch
                Return oMatch.Value
            End Try
        End If
    End Function

    Public Function FormatValue(ByVal oUser As DB_1_0.UserAccountRow,
                                ByVal oModifiers As List(Of String)) _
                                As String
        Dim sFormat As String = ""

        'sFormat is fields with spaces between them
        Dim oRemainingModifiers As List(Of String) = RemoveStandardModifiers(oModifiers, {"Signature"})

        ' The last remaining modifier is the name template, defaulting to "First Middle Last".
        If oRemainingModifiers.Count > 0 Then sFormat = oRemainingModifiers(oRemainingModifiers.Count - 1)

        If Util.Empty(sFormat) Then sFormat = "First Middle Last"
        'Because Salutation contains "l" replace the full handle here
        sFormat = sFormat.Replace("Full", "FirstName MiddleName LastName")

        'Add a space to the format so the regex will work on the last field
        sFormat &= " "

        moFormatValueReplaceFieldUser = oUser
        sFormat = Regex.Replace(sFormat, "[\w]+[^\w]", New MatchEvaluator(AddressOf FormatValueReplaceUserField))

        'Remove starting and trailing spaces
        sFormat = sFormat.Trim()

        'Remove extra spaces (from empty variables)
        sFormat = Regex.Replace(sFormat, "[\s]+", " ")

        'Return the final string
        Return sFormat
    End Function

    'Value or string have the value been requested
    Public Function FormatValueReplaceUserField(ByVal oMatch As Match) As String
        ' Short keys are matched after punctuation is trimmed, so "Last," yields the LastName
        ' value followed by the comma.
        Dim oUser As DB_1_0.UserAccountRow = moFormatValueReplaceFieldUser

        If Util.Empty(oMatch.Value) Then
            Return String.Empty
        Else
            Dim sText As String = oMatch.Value.Substring(0, oMatch.Value.Length() - 1)
            Dim sSpacing As String = oMatch.Value.Substring(oMatch.Value.Length() - 1)

            Select Case Util.TrimPunctuation(sText)
                Case "First"
                    Return oUser.FirstName & sSpacing
                Case "Middle"
                    If Not oUser.IsMiddleNameNull Then
                        Return oUser.MiddleName & sSpacing
                    Else
                        Return sSpacing
                    End If
                Case "Last"
                    Return oUser.LastName & sSpacing
                Case "Sal"
                    Return If(oUser.IsSalutationNull(), "", oUser.Salutation) & sSpacing
                Case "Department"
                    Return moGenerator.DataCacheUtil.GetUserPrimaryDepartmentName(oUser.UserID, "") & sSpacing
                ' Returns a nested "{Signature(id)}" field with no trailing spacing; once
                ' inserted, a later ProcessNode pass can match it, giving field "Signature" with
                ' the user ID as its first modifier.
                Case "Signature"
                    Return "{Signature(" & oUser.UserID & ")}"
                Case Else
                    ' Other words are read as UserAccount columns; a name that is not a column
                    ' throws and the match text stays as written.
                    Try
                        If Not oUser.IsNull(sText) Then
                            Return oUser(Util.TrimPunctuation(sText)) & sSpacing
                        Else
                            Return sSpacing
                        End If
                    Catch
                        Return oMatch.Value
                    End Try

            End Select
        End If
    End Function

    Public Function FormatValue(ByVal oUser As DB_1_0.AttendanceRow,
                                ByVal oModifiers As List(Of String)) _
                                As String
        Dim sFormat As String = ""
        If oModifiers.Count > 0 Then sFormat = oModifiers(oModifiers.Count - 1)

        ' Defaults to "Full", which this overload does not expand; the word goes to the evaluator
        ' as it stands.
        If Util.Empty(sFormat) Then sFormat = "Full"

        'Add a space to the format so the regex will work on the last field
        sFormat &= " "

        ' Attendees without a user ID leave the staged user row as Nothing, while the attendance
        ' row is always staged; the evaluator passed to Regex.Replace below reads these fields.
        If oUser.IsUserIDNull Then
            moFormatValueReplaceFieldUser = Nothing
        Else
            moFormatValueReplaceFieldUser = oUser.UserAccountRow
        End If

        moFormatValueReplaceFieldAttendee = oUser

        sFormat = Regex.Replace(sFormat, "[\w]+[^\w]", New MatchEvaluator(AddressOf FormatValueReplaceAttendeeField))

        'Remove starting and trailing spaces
        sFormat = sFormat.Trim()

        'Remove extra spaces (from empty variables)
        sFormat = Regex.Replace(sFormat, "[\s]+", " ")

        'Return the final string
        Return sFormat
    End Function

#End Region


End Class
