Option Compare Text

Imports MinuteTraq.EnhancedTemplateHelper
Imports Microsoft.Office.Interop.Word

Partial Module WordUtil

    Private CurrentEnhancedTemplateHelper As EnhancedTemplateHelper
    Public TemplateSettings As M2Common.TemplateSetSettings

    Public GeneratingAgendaOrMinutes As Boolean = False

    Public Sub Word_ReplaceText(ByVal oRange As Range, ByVal Text As String, ByVal Replacement As String)
        If Replacement Is Nothing Then Replacement = String.Empty

        Dim oFindRange As Range = oRange.Duplicate
        While oFindRange.Find.Execute(Text, False, True, , , , True, , , , False)
            If Replacement.Length = 0 Then
                ' An empty replacement also removes its paragraph when the placeholder is alone on
                ' it, so no blank line is left.
                Word_ExtendRangeToEmptyParagraph(oFindRange)
                oFindRange.Delete()
            Else
                oFindRange.Text = Replacement
                oFindRange.Collapse(WdCollapseDirection.wdCollapseEnd)
            End If
            ' Widen the range back to the caller's end so the next Execute searches the rest of
            ' the text.
            oFindRange.End = oRange.End
        End While
    End Sub

    ''' <summary>
    ''' Find the specified field. If SelectEmptyParagraph is true then if the found
    ''' field is the only item in the current paragraph the range will be selected.
    ''' This makes it easy to delete fields that are on their own line while not
    ''' deleting place holders that are within the middle of text.
    ''' </summary>
    ''' <param name="oRange"></param>
    ''' <param name="Field"></param>
    ''' <param name="SelectEmptyParagraph"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Word_FindField(ByRef oRange As Range, ByVal Field As String, Optional ByVal SelectEmptyParagraph As Boolean = False) As Boolean
        ' This is a literal search without wildcards. Because oRange is ByRef, the caller gets the
        ' range moved onto the match.
        Dim bFound As Boolean = oRange.Find.Execute(FindText:="{" & Field & "}", _
                                                    MatchCase:=False, _
                                                    MatchWholeWord:=True, _
                                                    Forward:=True, _
                                                    Replace:=False)

        If bFound Then
            If SelectEmptyParagraph Then
                Word_ExtendRangeToEmptyParagraph(oRange)
            End If
        End If

        Return bFound
    End Function

    Public Function Word_FindField(ByVal oRange As Range, ByVal Field As String, ByRef sFormat As String) As Boolean
        Return Word_FindField(oRange, Field, Nothing, sFormat, False)
    End Function

    Public Function Word_FindField(ByVal oRange As Range, ByVal Field As String, ByRef sFormat As String, ByVal SelectEmptyParagraph As Boolean) As Boolean
        Return Word_FindField(oRange, Field, Nothing, sFormat, SelectEmptyParagraph)
    End Function

    Public Function Word_FindField(ByVal oRange As Range, ByVal Field As String, ByRef Params() As String, ByRef sFormat As String) As Boolean
        Return Word_FindField(oRange, Field, Params, sFormat, False)
    End Function

    ''' <summary>
    ''' Only three spellings are tried: Field as given, all upper case and all lower case. A mixed
    ''' spelling such as {gAther} is never found.
    ''' </summary>
    Private Function Word_FindFieldExecute(ByRef oRange As Range, ByVal Field As String) As Boolean
        Dim nStartPos As Integer = oRange.Start
        Dim nEndPos As Integer = oRange.End

        oRange.Find.Text = "\{" & Field & "*\}"
        If oRange.Find.Execute Then Return True

        ' Restore the bounds before each retry so every spelling searches the same span.
        oRange.Start = nStartPos
        oRange.End = nEndPos

        oRange.Find.Text = "\{" & Field.ToUpper & "*\}"
        If oRange.Find.Execute Then Return True

        oRange.Start = nStartPos
        oRange.End = nEndPos

        oRange.Find.Text = "\{" & Field.ToLower & "*\}"
        Return oRange.Find.Execute()
    End Function

    ''' <summary>
    ''' oRange is ByVal, but Find relocates the same Range object, so the caller's range ends up on
    ''' the found placeholder. Word_ReplaceFieldEx depends on this.
    ''' </summary>
    Public Function Word_FindField(ByVal oRange As Range, ByVal Field As String, ByRef Params() As String, ByRef sFormat As String, ByVal SelectEmptyParagraph As Boolean) As Boolean
        Dim bFound As Boolean = False

        ' Params is always an empty array rather than Nothing, so callers can read Params.Length
        ' without a check.
        ReDim Params(-1)
        sFormat = String.Empty

        oRange.Find.Forward = True
        oRange.Find.MatchCase = False
        oRange.Find.MatchWildcards = True
        While Word_FindFieldExecute(oRange, Field)
            Dim sText As String = oRange.Text
            If sText.StartsWith("{" & Field, StringComparison.OrdinalIgnoreCase) Then
                sText = sText.Substring(Field.Length + 1).TrimEnd("}")
            End If

            ' The text after the name must be empty or start with "(" or ":". This keeps a search
            ' for Gather from accepting {GatherNote} or {GatherList}.
            bFound = sText.StartsWith("(") OrElse sText.StartsWith(":") OrElse sText.Length = 0
            If bFound Then
                ' Handle parameters
                If sText.StartsWith("(") AndAlso sText.Contains(")") Then
                    ' Parameters are split on "," and are not trimmed: "(a, b)" gives "a" and "
                    ' b". Empty parentheses leave Params empty.
                    Dim sParams As String = sText.Substring(1, sText.IndexOf(")") - 1).Trim()
                    If sParams.Length > 0 Then Params = sParams.Split(",")
                    sText = sText.Substring(sText.IndexOf(")") + 1)
                End If

                If sText.Contains(":") Then
                    ' Get the format string
                    sFormat = sText.Substring(sText.IndexOf(":") + 1)
                    Exit While
                End If

                Exit While
            Else
                ' Find the next place holder if the ones found can't be found
                ' ie: Gather vs GatherNote vs GatherList 
            End If
        End While

        ' Finish up
        If bFound Then
            If SelectEmptyParagraph Then
                Word_ExtendRangeToEmptyParagraph(oRange)
            End If
        End If

        Return bFound
    End Function

    Public Sub Word_FindHTMLRangesWithAttributes(ByVal oRange As Range, ByVal Field As String, ByRef oOutputRanges As List(Of Range), ByRef oOutputAttributes As List(Of Dictionary(Of String, String)))
        oRange = oRange.Duplicate()

        While True
            Dim oAttributes As New Dictionary(Of String, String)
            ' Each search uses a fresh copy because Word_FindHTML narrows the range it is given.
            Dim oFindRange As Range = oRange.Duplicate
            If Not Word_FindHTMLWithAttributes(oFindRange, Field, oAttributes) Then Exit While

            oOutputRanges.Add(oFindRange.Duplicate)
            oOutputAttributes.Add(oAttributes)

            ' Resume after the whole block, through the end tag, so its inner content is not
            ' searched again.
            oRange.Start = oFindRange.End
        End While
    End Sub

    ''' <summary>
    ''' Attempts to find the specified HTML range. If the range is found it removes
    ''' all of the HTML and any attributes are added to an attributes dictionary.
    ''' </summary>
    ''' <param name="oRange"></param>
    ''' <param name="Field"></param>
    ''' <param name="oAttributes"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Word_FindHTMLWithAttributes(ByVal oRange As Range, ByVal Field As String, Optional ByRef oAttributes As Dictionary(Of String, String) = Nothing) As Boolean
        Dim sAttributes As String = ""

        ' Just return the whole range that contains this value
        If Not Word_FindHTML(oRange, Field, sAttributes) Then Return False

        ' Some systems will use characters of 148 instead of " for value delimiter
        sAttributes = sAttributes.Replace(Chr(148), """")

        If oAttributes Is Nothing Then oAttributes = New Dictionary(Of String, String)

        ' Only key="value" pairs are read, and a value ends at its next quote. Example:
        ' name="Agenda" style="Bold" gives name=Agenda and style=Bold. Unquoted attributes are
        ' ignored.
        For Each oValue As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(sAttributes, "[\w|\d]+="".*?""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            Dim nPos = oValue.Value.IndexOf("=")
            Dim sKey As String = oValue.Value.Substring(0, nPos)
            Dim sValue As String = oValue.Value.Substring(nPos + 1)
            sValue = sValue.Trim(""""c)
            ' A repeated key keeps its last value. Keys are case-sensitive as typed.
            oAttributes(sKey) = sValue
        Next

        Return True
    End Function

    ''' <summary>
    ''' NOTE: Duplicate the range before calling this! That is to say change it so this
    ''' won't change the passed in range.
    ''' 
    ''' Attempts to find the specified HTML range (One of the following forms &lt;Field att1="value"&gt;) and returns only the attributes.
    ''' It also removes itself and the attributes from the specified range and the end
    ''' tag (if any), but not the inner content.
    ''' </summary>
    ''' <param name="oRange"></param>
    ''' <param name="Field"></param>
    ''' <param name="sAttributes"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Word_FindHTML(ByVal oRange As Range, ByVal Field As String, ByRef sAttributes As String) As Boolean
        Dim oFindRange As Range = oRange.Duplicate
        ' The unescaped > after Field is Word's end-of-word marker, so a tag whose name only
        ' starts with Field (<FieldX ...>) is not matched; \< and \> are the literal angle
        ' brackets.
        oFindRange.Find.Text = "\<" & Field & ">*\>"
        oFindRange.Find.Forward = True
        oFindRange.Find.MatchCase = False
        oFindRange.Find.MatchWildcards = True
        If oFindRange.Find.Execute Then
            ' This skips "<" and the name. <Item a="1"/> yields a="1".
            sAttributes = oFindRange.Text.Substring(Field.Length + 1).TrimEnd(">").TrimEnd("/").Trim()

#Region " Handle closing the tag if any "

            ' A self-closing tag has no end tag to look for.
            If Not oFindRange.Text.EndsWith("/>") Then
                Dim nRangeStartPos As Integer = oFindRange.Start
                Dim nRangeEndPos As Integer = oFindRange.End

                ' Look for the end tag between the opening tag and the end of the caller's range.
                oFindRange.End = oRange.End
                oFindRange.Find.Text = "\<\/" & Field & "\>"
                If oFindRange.Find.Execute Then
                    oFindRange.Start = nRangeStartPos
                Else
                    ' With no end tag, the block is the opening tag alone.
                    oFindRange.SetRange(nRangeStartPos, nRangeEndPos)
                End If
            End If
#End Region

            Word_ExtendRangeToEmptyParagraph(oFindRange)

            ' This writes the result into the caller's Range object, since Range is a reference.
            oRange.SetRange(oFindRange.Start, oFindRange.End)

            Return True
        End If

        sAttributes = String.Empty
        Return False
    End Function

    ''' <summary>
    ''' Copies the text between the opening tag and the end tag and pastes it just before the block.
    ''' It goes through the system clipboard, replacing whatever it held.
    ''' </summary>
    Public Function Word_DuplicateHTMLContent(ByVal oRange As Range) As Range
        Dim oRangeTemp As Range = oRange.Duplicate

        oRangeTemp.MoveStartUntil(">", WdConstants.wdForward)
        oRangeTemp.MoveStart(WdUnits.wdCharacter, 1)
        ' Skip spaces and line breaks that follow the opening tag.
        oRangeTemp.MoveStartWhile(" " & Chr(13) & Chr(10), WdConstants.wdForward)

        oRangeTemp.MoveEndUntil("<", WdConstants.wdBackward)
        oRangeTemp.MoveEnd(WdUnits.wdCharacter, -1)

        oRangeTemp.Copy()
        oRangeTemp = oRange.Duplicate
        oRangeTemp.Collapse(WdCollapseDirection.wdCollapseStart)
        oRangeTemp.Paste()
        ' oRange still covers the original block, now after the pasted copy.
        oRange.Start = oRangeTemp.End

        Return oRangeTemp
    End Function

    Public Sub Word_ReplaceFieldEx(ByVal oRange As Range, ByVal Field As String, ByVal Value As Object, Optional ByVal IncludeShapes As Boolean = False)
        Dim sFormat As String = Nothing
        Dim Params() As String = Nothing

        ' Nothing becomes an empty string, which removes the fields.
        If Value Is Nothing Then Value = String.Empty

        Dim oFindRange As Range = oRange.Duplicate

        ' Replace any text fields
        While Word_FindField(oFindRange, Field, Params, sFormat)
            Word_ReplaceValueEx(oFindRange, Value, Params, sFormat)
            ' The replacement leaves oFindRange on the inserted text, so it is widened again
            ' before the next search.
            oFindRange.End = oRange.End
        End While

        ' Replace any text fields on any shapes
        If IncludeShapes Then
            ' Errors from shapes are ignored so that text replacement still counts as done.
            Try
                For Each oShape As Shape In oRange.ShapeRange
                    Word_ReplaceValueEx(oShape, Field, Value)
                Next
                ' We don't allow this to cause errors (mostly to ignore table cells for now)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Public Sub Word_ReplaceValueEx(ByVal oShape As Shape, ByVal Field As String, ByVal Value As Object)
        If oShape.Type = Office.MsoShapeType.msoTextEffect Then
            Dim sTextEffect As String = oShape.TextEffect.Text
            ' Text effects only get a plain "{Field}" replacement, with no parameters or format.
            sTextEffect = sTextEffect.Replace("{" & Field & "}", Value)
            ' A text effect left blank is deleted.
            If M2Common.Util.Empty(sTextEffect) Then oShape.Delete() : Exit Sub
            If oShape.TextEffect.Text <> sTextEffect Then oShape.TextEffect.Text = sTextEffect
        Else
            Dim oTextFrame As TextFrame = oShape.TextFrame
            If oTextFrame.HasText Then WordUtil.Word_ReplaceFieldEx(oTextFrame.TextRange, Field, Value)
        End If
    End Sub

    Public Sub Word_ReplaceValueEx(ByVal oFindRange As Range, ByVal Value As Object, ByVal Params() As String, ByVal Format As String)
        ' 6/30/2010: Clear the entire previous line the field is located on if no text found, Old "ClearLine" option just clears the current line but leaves a blank line in its place.
        Dim bClearPrevLine As Boolean = Format.IndexOf("ClearPrevLine") >= 0
        Dim bClearLine As Boolean = bClearPrevLine OrElse Format.IndexOf("ClearLine") >= 0
        ' 5/2/2011: This now handles CSV lists that need to be put on one line.
        Dim bCSVList As Boolean = Format.IndexOf("CSV") >= 0
        ' 5/21/2013: Added Lists which parses out multiple items seperated a comma and a space and puts each one on a new line, 8/8/2013: Variable defined and Replace should only occur once for CSV and List.
        Dim bLineList As Boolean = Format.IndexOf("List") >= 0

        ' 11/10/2014: This will stop the tag replacement from using/removing/replacing in line style. Currently just used for IQM2 to use its static content which spans multiple quill style bullets per line.
        Dim bUseStyle As Object = Format.IndexOf("NoStyle") < 0

        ' Flags are matched case-sensitively anywhere in Format, including inside Translate(...)
        ' text. The flags are removed before Format is used as a date or RefText pattern.
        Format = Format.Replace("ClearPrevLine", String.Empty).Replace("ClearLine", String.Empty).Replace("CSV", String.Empty).Replace("NoStyle", String.Empty).Replace("List", String.Empty).Trim()

        ' A list needs a parameter to choose an entry. Without one, the list itself goes on to
        ' formatting.
        If TypeOf Value Is MergeLookupList AndAlso Params.Length > 0 Then Value = DirectCast(Value, MergeLookupList).GetValue(Params(0))

        If Value Is Nothing Then Value = String.Empty

        ' Format the value
        Dim sFormatValue As String = String.Empty
        Dim sType As String = Value.GetType.FullName
        If sType = "System.DateTime" OrElse sType = "System.Date" Then
            If M2Common.Util.Empty(Format) Then
                sFormatValue = CDate(Value).ToShortDateString()
            Else
                sFormatValue = M2Common.Util.FormatEx(CDate(Value).ToString(Format))
            End If
        ElseIf sType = "System.Byte" OrElse sType = "System.Int16" OrElse sType = "System.Int32" OrElse sType = "System.Int64" Then
            sFormatValue = CStr(Value)
        ElseIf sType = "System.Decimal" Then
            sFormatValue = CStr(Value)
        ElseIf sType = "System.String" Then
            sFormatValue = CStr(Value)
        ElseIf sType = "System.Boolean" Then
            sFormatValue = CStr(Value)

        ElseIf sType = GetType(M2Common.DB_1_0.UserAccountRow).FullName Then
            sFormatValue = M2Common.Util.FormatMergeValues(Format, M2Common.Util.GetMergeValues(DirectCast(Value, M2Common.DB_1_0.UserAccountRow)))

        ElseIf sType = GetType(MergeFileData).FullName Then
            Dim oMergeFileData As MergeFileData = DirectCast(Value, MergeFileData)
            ' An empty MergeFileData falls through with an empty value, so the field is removed
            ' like any blank value.
            If Not oMergeFileData.IsEmpty Then
                If oMergeFileData.IsPath Then
                    Word_CleanAndInsertDocument(oFindRange, oMergeFileData.FilePath, oMergeFileData.FileFormat, CBool(bUseStyle), oMergeFileData.Style)
                Else
                    Word_CleanAndInsertDocument(oFindRange, oMergeFileData.FileData, oMergeFileData.FileFormat, CBool(bUseStyle), oMergeFileData.Style)
                End If

                ' Don't process it any further
                Exit Sub
            End If
        ElseIf sType = GetType(CustomFieldsHelper).FullName Then
            Dim oCustomFieldsHelper As CustomFieldsHelper = DirectCast(Value, CustomFieldsHelper)
            If Format.StartsWith("RefText") Then
                ' Format must be RefText followed only by an integer. RefText3 reads field 3; any
                ' other suffix makes Convert.ToInt32 throw.
                Dim oFieldIndex As Object = Convert.ToInt32(Format.Replace("RefText", ""))
                sFormatValue = oCustomFieldsHelper.GetFieldValue(Of String)(CType(oFieldIndex, Int32), "")
            Else
                sFormatValue = oCustomFieldsHelper.DefaultValue
            End If
        Else
            sFormatValue = CStr(Value)
        End If

        ' Translation only runs on a non-empty value.
        If Not M2Common.Util.Empty(sFormatValue) AndAlso Format.Contains("Translate(") Then
            Dim translationMapping As String() = M2Common.Util.ParseParamArray(Format, "Translate")
            If Not M2Common.Util.Empty(translationMapping) Then sFormatValue = M2Common.Util.Translate(sFormatValue, translationMapping)
        End If

        ' Handle inserting the file text
        If String.IsNullOrEmpty(sFormatValue) Then
            ' If no text is found then remove any empty lines
            If bClearLine Then Word_ExtendRangeToParagraph(oFindRange) Else Word_ExtendRangeToEmptyParagraph(oFindRange)

            ' 6/30/2010: Added the ability to clear the entire previous line as well as the blank line replacement.
            If bClearPrevLine Then
                Word_ExtendRangeToPrevParagraph(oFindRange)
            End If

            oFindRange.Delete()
            Exit Sub
        End If

        If bCSVList Then
            ' Example: "A" CR LF "B" becomes "A, B".
            sFormatValue = sFormatValue.Replace(vbCr, ", ").Replace(vbLf, String.Empty).Replace(vbTab, String.Empty)
        End If

        If bLineList Then
            ' With both CSV and List, line breaks pass through ", " and come back as one line per
            ' item.
            sFormatValue = sFormatValue.Replace(", ", vbNewLine)
        End If

        ' Insert the format value into the document
        oFindRange.Text = sFormatValue
    End Sub

    Public Sub Word_ReplaceField(ByVal oRange As Range, ByVal Field As String, ByVal Value As Long)
        Word_ReplaceField(oRange, Field, CStr(Value))
    End Sub

End Module
