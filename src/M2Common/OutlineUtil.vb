' Derives the outline labels shown for agenda and minutes items held in typed DataSet rows, with
' parallel overloads for AgendaItemRow and MinutesItemRow and DataRow overloads that pick one by
' runtime type. GetPosition gives an item's ordinal among its siblings, GetOutlineFormat picks the
' numbering style from the item's depth, its parent and the agenda or minutes setting, and
' NumToOutlineFormat renders the pair through NumToRoman or NumToLetter. GetOutlineNum joins these
' for one level, and GetOutlineNumFull walks the parent chain to build a dotted label from every
' numbered ancestor. GetSortNum counts rows in a depth-first walk to give an item's overall order,
' while the remaining functions flatten OutlineItem trees and read their page numbers. Option
' Compare Text makes the = string tests in this module case-insensitive.
Option Compare Text

Imports M2Common.Model.Abstraction

Public Module OutlineUtil

    ''' <summary>
    ''' Strips out the letter/roman/etc. numbering applied to items on the agenda  set
    ''' </summary>
    ''' <param name="Title"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function RemoveOutlineTitleSeparator(Title As String, fRemoveOutlineNumber As Boolean) As String
        Dim iIndex As Integer
        ' Cuts at the first ". " only, so "IV. Budget. Draft" becomes "Budget. Draft", and any
        ' text before that first separator is dropped whether or not it is an outline number; ". "
        ' is the same suffix GetOutlineNumWithSeparator appends.
        iIndex = Title.IndexOf(". ")
        ' When fRemoveOutlineNumber is False, or the title has no ". ", the title comes back
        ' unchanged and untrimmed.
        If iIndex >= 0 AndAlso fRemoveOutlineNumber <> False Then
            Return (Title.Substring(iIndex + (". ".Length))).Trim
        Else
            Return Title
        End If
    End Function

    ''' <summary>
    ''' Chooses a format for an agenda item from the type of the first numbered child found under
    ''' its parent, or under the unnumbered siblings just before that parent, rather than from any
    ''' stored OutlineFormatID as GetOutlineFormat does.
    ''' </summary>
    Private Function GetOutlineFormatFromFirstItem(oItem As DB_1_0.AgendaItemRow) As OutlineFormat

        Dim oParent As DB_1_0.AgendaItemRow
        Dim strFilter As String
        Dim oFirstItem As DB_1_0.AgendaItemRow = Nothing
        Dim oChildItem As DB_1_0.AgendaItemRow
        Dim iLevel As Integer

        Dim oItemRows As DB_1_0.AgendaItemRow()

        If oItem Is Nothing Then Return OutlineFormat.None

        ' Appendix items are tested before the parent checks, so an appendix at the top level also
        ' gets lower-case letters.
        If oItem.MinutesItemTypeID = M2Common.MinutesItemTypeEnum.Appendix Then
            Return OutlineFormat.LetterLower
        End If

        If oItem.IsParentItemIDNull Then
            'Top-most parent has default outline format
            Return OutlineFormat.RomanNumeralUpper
        End If

        oParent = oItem.AgendaItemRowParent
        ' A parent ID that does not resolve to a row yields None, which GetOutlineNum turns into
        ' an empty label.
        If oParent Is Nothing Then Return OutlineFormat.None

        ' The filter picks the parent's own siblings: rows that share its ParentItemID, or other
        ' top-level rows when it has none.
        If oParent.IsParentItemIDNull Then
            strFilter = "ParentItemID IS NULL"
        Else
            strFilter = "ParentItemID = " & oParent.ParentItemID
        End If

        'Search backwards to find the first item of the parent's type with the same parent.
        oItemRows = CType(M2Common.Util.GetDB(oItem).AgendaItem.Select("AgendaID = " & oParent.AgendaID & " AND " & strFilter & " AND ItemNum <= " & oParent.ItemNum, "ItemNum DESC"), DB_1_0.AgendaItemRow())

        ' Rows arrive highest ItemNum first, starting with the parent itself since its ItemNum
        ' satisfies <=. Each row's first numbered child by ItemNum overwrites oFirstItem, so the
        ' child of the earliest visited sibling that has one wins; the walk stops after the first
        ' numbered sibling, whose child is still checked.
        For Each oCurrItem As DB_1_0.AgendaItemRow In oItemRows
            oChildItem = CType(M2Common.Util.FindRow(oCurrItem.Table, "AgendaID = " & oCurrItem.AgendaID & " AND ParentItemID = " & oCurrItem.AgendaItemID & " AND DoNotNumber = False", "ItemNum", DataViewRowState.CurrentRows), DB_1_0.AgendaItemRow)
            If oChildItem IsNot Nothing Then
                oFirstItem = oChildItem
            End If

            'Keep going back as long as the items are unnumbered
            If Not oCurrItem.DoNotNumber Then Exit For
        Next
        ' With no numbered child anywhere in that run, the item's own type decides.
        If oFirstItem Is Nothing Then oFirstItem = oItem

        ' Only Numbered-type items get the depth-based styles; any other type falls through to
        ' Arabic numbers.
        If oFirstItem.MinutesItemTypeID = MinutesItemTypeEnum.Numbered Then
            ' Depth alternates styles: level 1 upper Roman, even levels upper letters, odd levels
            ' from 3 on lower Roman, so depths 2, 3, 4 give A, i, A. Level 0 only comes from a
            ' deleted or detached row.
            iLevel = GetLevel(oItem)
            If iLevel = 0 Then
                Return OutlineFormat.None
            ElseIf iLevel = 1 Then
                Return OutlineFormat.RomanNumeralUpper
            ElseIf iLevel Mod 2 = 0 Then
                Return OutlineFormat.LetterUpper
            Else
                Return OutlineFormat.RomanNumeralLower
            End If
        Else
            Return OutlineFormat.Number
        End If
    End Function

    ''' <summary>
    ''' Minutes counterpart of the agenda function above, filtering on MinutesID and MinutesItemID
    ''' instead of AgendaID and AgendaItemID.
    ''' </summary>
    Private Function GetOutlineFormatFromFirstItem(oItem As DB_1_0.MinutesItemRow) As OutlineFormat

        Dim oParent As DB_1_0.MinutesItemRow
        Dim strFilter As String
        Dim oFirstItem As DB_1_0.MinutesItemRow = Nothing
        Dim oChildItem As DB_1_0.MinutesItemRow
        Dim iLevel As Integer

        Dim oItemRows As DB_1_0.MinutesItemRow()

        If oItem Is Nothing Then Return OutlineFormat.None

        If oItem.MinutesItemTypeID = M2Common.MinutesItemTypeEnum.Appendix Then
            Return OutlineFormat.LetterLower
        End If

        If oItem.IsParentItemIDNull Then
            'Top-most parent has default outline format
            Return OutlineFormat.RomanNumeralUpper
        End If

        oParent = oItem.MinutesItemRowParent
        If oParent Is Nothing Then Return OutlineFormat.None

        If oParent.IsParentItemIDNull Then
            strFilter = "ParentItemID IS NULL"
        Else
            strFilter = "ParentItemID = " & oParent.ParentItemID
        End If

        'Search backwards to find the first item of the parent's type with the same parent.
        oItemRows = CType(M2Common.Util.GetDB(oItem).MinutesItem.Select("MinutesID = " & oParent.MinutesID & " AND " & strFilter & " AND ItemNum <= " & oParent.ItemNum, "ItemNum DESC"), DB_1_0.MinutesItemRow())

        ' Same backward walk as the agenda version: the last child found before reaching the first
        ' numbered sibling decides.
        For Each oCurrItem As DB_1_0.MinutesItemRow In oItemRows
            oChildItem = CType(M2Common.Util.FindRow(oCurrItem.Table, "MinutesID = " & oCurrItem.MinutesID & " AND ParentItemID = " & oCurrItem.MinutesItemID & " AND DoNotNumber = False", "ItemNum", DataViewRowState.CurrentRows), DB_1_0.MinutesItemRow)
            If oChildItem IsNot Nothing Then
                oFirstItem = oChildItem
            End If

            'Keep going back as long as the items are unnumbered
            If Not oCurrItem.DoNotNumber Then Exit For
        Next
        If oFirstItem Is Nothing Then oFirstItem = oItem

        If oFirstItem.MinutesItemTypeID = MinutesItemTypeEnum.Numbered Then
            iLevel = GetLevel(oItem)
            If iLevel = 0 Then
                Return OutlineFormat.None
            ElseIf iLevel = 1 Then
                Return OutlineFormat.RomanNumeralUpper
            ElseIf iLevel Mod 2 = 0 Then
                Return OutlineFormat.LetterUpper
            Else
                Return OutlineFormat.RomanNumeralLower
            End If
        Else
            Return OutlineFormat.Number
        End If
    End Function

    ''' <summary>
    ''' Picks the numbering style for an agenda item: top-level items take the agenda's
    ''' OutlineFormatID; deeper ones take their effective parent's override, then a style from the
    ''' item's type, then a check of the parent's group, and finally the item's depth.
    ''' </summary>
    Public Function GetOutlineFormat(oItem As DB_1_0.AgendaItemRow) As OutlineFormat
        Dim oParent As DB_1_0.AgendaItemRow = Nothing
        Dim strFilter As String = Nothing
        Dim iLevel As Integer
        Dim oAgenda As DB_1_0.AgendaRow
        Dim oItemRows As DB_1_0.AgendaItemRow()

        If oItem Is Nothing Then Return OutlineFormat.None

        If oItem.IsParentItemIDNull Then
            'Top-most parent has default outline format
            oAgenda = oItem.AgendaRow
            ' Normal means no override, so the top level falls back to upper Roman, as it does
            ' when the agenda row is missing. Any other value is cast straight across, so
            ' OutlineFormatEnum values must line up numerically with OutlineFormat.
            If oAgenda Is Nothing OrElse oAgenda.OutlineFormatID = OutlineFormatEnum.Normal Then
                Return OutlineFormat.RomanNumeralUpper
            Else
                Return CType(oAgenda.OutlineFormatID, OutlineFormat)
            End If
        End If

        oParent = oItem.AgendaItemRowParent
        ' A parent ID that does not resolve gives None, so no label is shown.
        If oParent Is Nothing Then Return OutlineFormat.None

        If oParent.IsParentItemIDNull Then
            strFilter = "ParentItemID IS NULL"
        Else
            strFilter = "ParentItemID = " & oParent.ParentItemID
        End If

        ' An unnumbered parent cannot carry the style, so the search moves back through the
        ' parent's Numbered-type siblings with ItemNum not above its own, highest first. The For
        ' Each reuses oParent, leaving it on the first numbered row, on the last row scanned when
        ' none is numbered, or unchanged when the query returns nothing.
        If oParent.DoNotNumber Then
            oItemRows = CType(M2Common.Util.GetDB(oItem).AgendaItem.Select("AgendaID = " & oParent.AgendaID & " AND " & strFilter & " AND MinutesItemTypeID = " & MinutesItemTypeEnum.Numbered & " AND ItemNum <= " & oParent.ItemNum, "ItemNum DESC"), DB_1_0.AgendaItemRow())

            For Each oParent In oItemRows
                If Not oParent.DoNotNumber Then Exit For
            Next
        End If

        ' An explicit OutlineFormatID on the effective parent applies to its children and outranks
        ' the item's own type and depth.
        If oParent.OutlineFormatID <> OutlineFormatEnum.Normal Then
            Return CType(oParent.OutlineFormatID, OutlineFormat)
        ElseIf oItem.MinutesItemTypeID = MinutesItemTypeEnum.Appendix Then
            Return OutlineFormat.LetterLower
        ElseIf oItem.MinutesItemTypeID <> MinutesItemTypeEnum.Numbered Then
            Return OutlineFormat.Number
        Else

            'Display as a normal, numbered item if there are any numbered items with a sibling item type
            oItemRows = CType(M2Common.Util.GetDB(oItem).AgendaItem.Select("AgendaID = " & oParent.AgendaID & " AND " & strFilter & " AND MinutesItemTypeID = " & MinutesItemTypeEnum.Numbered & " AND ItemNum >= " & oParent.ItemNum, "ItemNum"), DB_1_0.AgendaItemRow())
            ' Walks the effective parent and the unnumbered Numbered-type siblings after it,
            ' stopping at the next numbered one, which is not itself checked. If any of them has a
            ' numbered child of another type, this item also uses Arabic numbers so the group
            ' matches, e.g. 1, 2, 3 instead of A, B, C.
            For Each oCurr In oItemRows
                If oCurr.AgendaItemID <> oParent.AgendaItemID AndAlso Not oCurr.DoNotNumber Then Exit For
                If CType(M2Common.Util.FindRow(oCurr.Table, "AgendaID = " & oCurr.AgendaID & " AND ParentItemID = " & oCurr.AgendaItemID & " AND MinutesItemTypeID <> " & MinutesItemTypeEnum.Numbered & " AND DoNotNumber = False", "ItemNum", DataViewRowState.CurrentRows), DB_1_0.AgendaItemRow) IsNot Nothing Then
                    Return OutlineFormat.Number
                End If
            Next

            ' Otherwise the depth rule applies; GetLevel counts the item itself, so a child of a
            ' top-level item is level 2 and gets upper-case letters.
            iLevel = GetLevel(oItem)
            If iLevel = 0 Then
                Return OutlineFormat.None
            ElseIf iLevel = 1 Then
                Return OutlineFormat.RomanNumeralUpper
            ElseIf iLevel Mod 2 = 0 Then
                Return OutlineFormat.LetterUpper
            Else
                Return OutlineFormat.RomanNumeralLower
            End If
        End If
    End Function

    ''' <summary>
    ''' Minutes counterpart of the agenda GetOutlineFormat, reading the top-level format from the
    ''' MinutesRow and querying the MinutesItem table.
    ''' </summary>
    Public Function GetOutlineFormat(oItem As DB_1_0.MinutesItemRow) As OutlineFormat
        Dim oParent As DB_1_0.MinutesItemRow = Nothing
        Dim strFilter As String = Nothing
        Dim iLevel As Integer
        Dim oMinutes As DB_1_0.MinutesRow
        Dim oItemRows As DB_1_0.MinutesItemRow()

        If oItem Is Nothing Then Return OutlineFormat.None

        If oItem.IsParentItemIDNull Then
            'Top-most parent has default outline format
            oMinutes = oItem.MinutesRow
            If oMinutes Is Nothing OrElse oMinutes.OutlineFormatID = OutlineFormatEnum.Normal Then
                Return OutlineFormat.RomanNumeralUpper
            Else
                Return CType(oMinutes.OutlineFormatID, OutlineFormat)
            End If
        End If

        oParent = oItem.MinutesItemRowParent
        If oParent Is Nothing Then Return OutlineFormat.None

        If oParent.IsParentItemIDNull Then
            strFilter = "ParentItemID IS NULL"
        Else
            strFilter = "ParentItemID = " & oParent.ParentItemID
        End If

        ' As in the agenda version, an unnumbered parent is replaced by the nearest preceding
        ' numbered Numbered-type sibling, with oParent left on the last row scanned if none is
        ' numbered.
        If oParent.DoNotNumber Then
            oItemRows = CType(M2Common.Util.GetDB(oItem).MinutesItem.Select("MinutesID = " & oParent.MinutesID & " AND " & strFilter & " AND MinutesItemTypeID = " & MinutesItemTypeEnum.Numbered & " AND ItemNum <= " & oParent.ItemNum, "ItemNum DESC"), DB_1_0.MinutesItemRow())

            For Each oParent In oItemRows
                If Not oParent.DoNotNumber Then Exit For
            Next
        End If

        If oParent.OutlineFormatID <> OutlineFormatEnum.Normal Then
            Return CType(oParent.OutlineFormatID, OutlineFormat)
        ElseIf oItem.MinutesItemTypeID = MinutesItemTypeEnum.Appendix Then
            Return OutlineFormat.LetterLower
        ElseIf oItem.MinutesItemTypeID <> MinutesItemTypeEnum.Numbered Then
            Return OutlineFormat.Number
        Else

            'Display as a normal, numbered item if there are any numbered items with a sibling item type
            oItemRows = CType(M2Common.Util.GetDB(oItem).MinutesItem.Select("MinutesID = " & oParent.MinutesID & " AND " & strFilter & " AND MinutesItemTypeID = " & MinutesItemTypeEnum.Numbered & " AND ItemNum >= " & oParent.ItemNum, "ItemNum"), DB_1_0.MinutesItemRow())
            ' Same group check as the agenda version: any numbered child of a non-Numbered type
            ' under this run of siblings switches the item to Arabic numbers.
            For Each oCurr In oItemRows
                If oCurr.MinutesItemID <> oParent.MinutesItemID AndAlso Not oCurr.DoNotNumber Then Exit For
                If CType(M2Common.Util.FindRow(oCurr.Table, "MinutesID = " & oCurr.MinutesID & " AND ParentItemID = " & oCurr.MinutesItemID & " AND MinutesItemTypeID <> " & MinutesItemTypeEnum.Numbered & " AND DoNotNumber = False", "ItemNum", DataViewRowState.CurrentRows), DB_1_0.MinutesItemRow) IsNot Nothing Then
                    Return OutlineFormat.Number
                End If
            Next

            iLevel = GetLevel(oItem)
            If iLevel = 0 Then
                Return OutlineFormat.None
            ElseIf iLevel = 1 Then
                Return OutlineFormat.RomanNumeralUpper
            ElseIf iLevel Mod 2 = 0 Then
                Return OutlineFormat.LetterUpper
            Else
                Return OutlineFormat.RomanNumeralLower
            End If
        End If
    End Function

    ''' <summary>
    ''' Dispatches on the runtime row type; Nothing or any other DataRow type gives an empty string.
    ''' </summary>
    Public Function GetOutlineNum(ByVal oItem As DataRow) As String
        If TypeOf oItem Is DB_1_0.AgendaItemRow Then
            Return GetOutlineNum(CType(oItem, DB_1_0.AgendaItemRow))
        ElseIf TypeOf oItem Is DB_1_0.MinutesItemRow Then
            Return GetOutlineNum(CType(oItem, DB_1_0.MinutesItemRow))
        Else
            Return String.Empty
        End If
    End Function

    Public Function GetOutlineNum(oItem As DB_1_0.AgendaItemRow) As String

        Dim iNum As Integer
        Dim oFormat As OutlineFormat

        ' Position is computed first; 0 means the item is Nothing or unnumbered, and the format
        ' lookup is then skipped.
        iNum = GetPosition(oItem)
        If iNum = 0 Then Return String.Empty

        oFormat = GetOutlineFormat(oItem)
        If oFormat = OutlineFormat.None Then Return String.Empty

        ' E.g. position 3 with LetterUpper gives "C", and with RomanNumeralLower gives "iii".
        Return NumToOutlineFormat(iNum, oFormat)
    End Function

    Public Function GetOutlineNum(oItem As DB_1_0.MinutesItemRow) As String

        Dim iNum As Integer
        Dim oFormat As OutlineFormat

        iNum = GetPosition(oItem)
        If iNum = 0 Then Return String.Empty

        oFormat = GetOutlineFormat(oItem)
        If oFormat = OutlineFormat.None Then Return String.Empty

        Return NumToOutlineFormat(iNum, oFormat)
    End Function

    ''' <summary>
    ''' Same runtime type dispatch as GetOutlineNum; other rows give an empty string.
    ''' </summary>
    Public Function GetOutlineNumWithSeparator(ByVal oItem As DataRow) As String
        If TypeOf oItem Is DB_1_0.AgendaItemRow Then
            Return GetOutlineNumWithSeparator(CType(oItem, DB_1_0.AgendaItemRow))
        ElseIf TypeOf oItem Is DB_1_0.MinutesItemRow Then
            Return GetOutlineNumWithSeparator(CType(oItem, DB_1_0.MinutesItemRow))
        Else
            Return String.Empty
        End If
    End Function

    Public Function GetOutlineNumWithSeparator(oItem As DB_1_0.AgendaItemRow) As String
        Dim strNum As String
        strNum = GetOutlineNum(oItem)
        ' The ". " is only added to a non-empty label, so unnumbered items get an empty prefix
        ' rather than a stray separator.
        If strNum.Length > 0 Then strNum = strNum & ". "
        Return strNum
    End Function

    Public Function GetOutlineNumWithSeparator(oItem As DB_1_0.MinutesItemRow) As String
        Dim strNum As String
        strNum = GetOutlineNum(oItem)
        If strNum.Length > 0 Then strNum = strNum & ". "
        Return strNum
    End Function

    ''' <summary>
    ''' The DataRow form always asks for Roman levels to be shown as their Arabic positions.
    ''' </summary>
    Public Function GetOutlineNumFull(ByVal oItem As DataRow, Optional ByVal Separator As String = ".") As String
        If TypeOf oItem Is DB_1_0.AgendaItemRow Then
            Return GetOutlineNumFull(CType(oItem, DB_1_0.AgendaItemRow), Separator, True)
        ElseIf TypeOf oItem Is DB_1_0.MinutesItemRow Then
            Return GetOutlineNumFull(CType(oItem, DB_1_0.MinutesItemRow), Separator, True)
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Calculates the full outline number of an item. Example: 2.4.2
    ''' </summary>
    ''' <param name="oItem">The item to calculate the number of</param>
    ''' <param name="Separator">The separator to put between numbers</param>
    ''' <returns>The result of the calculation</returns>
    ''' <remarks></remarks>
    Public Function GetOutlineNumFull(oItem As DB_1_0.AgendaItemRow, Optional Separator As String = ".", Optional ReplaceRomanNumerals As Boolean = True) As String
        ' Builds the label from the root down: a root at position 2, a child at position 4 with
        ' LetterUpper and a grandchild at position 2 with RomanNumeralLower give "2.D.2" when
        ' Roman levels are replaced, or "II.D.ii" when not.
        Dim oStack As New Stack
        Dim strNum As String

        ' An unnumbered item gets no label at all, even if its ancestors are numbered.
        If (oItem Is Nothing OrElse oItem.DoNotNumber) Then Return String.Empty

        'Push the numbered items in the outline onto the stack
        While oItem IsNot Nothing
            ' The chain is pushed child first so the root is popped first; the loop ends at the
            ' row whose parent lookup returns Nothing.
            oStack.Push(oItem)
            oItem = oItem.AgendaItemRowParent
        End While

        'Pop the stack and compute the full number
        strNum = String.Empty
        While oStack.Count > 0
            oItem = CType(oStack.Pop, DB_1_0.AgendaItemRow)

            ' Unnumbered ancestors contribute nothing, so they are skipped without leaving an
            ' extra separator.
            If Not oItem.DoNotNumber Then
                Dim oFormat As OutlineFormat
                oFormat = GetOutlineFormat(oItem)
                If (ReplaceRomanNumerals = True) Then
                    ' Roman levels are written as the plain position number, so "II" becomes "2";
                    ' letter levels keep their letters.
                    If ((oFormat = OutlineFormat.RomanNumeralLower) OrElse (oFormat = OutlineFormat.RomanNumeralUpper)) Then
                        strNum = strNum & Separator & OutlineUtil.GetPosition(oItem)
                    Else
                        strNum = strNum & Separator & OutlineUtil.GetOutlineNum(oItem)
                    End If
                Else
                    strNum = strNum & Separator & OutlineUtil.GetOutlineNum(oItem)
                End If
            End If
        End While

        ' Every segment is prefixed with Separator, so the one leading copy is removed at the end.
        If strNum.StartsWith(Separator) Then strNum = strNum.Substring(Separator.Length)
        Return strNum

    End Function

    ''' <summary>
    ''' Minutes version; fUndoRomanNumerals plays the same role as ReplaceRomanNumerals in the
    ''' agenda overload.
    ''' </summary>
    Public Function GetOutlineNumFull(oItem As DB_1_0.MinutesItemRow, Optional ByVal Separator As String = ".", Optional fUndoRomanNumerals As Boolean = True) As String
        Dim oStack As New Stack
        Dim strNum As String

        If (oItem Is Nothing OrElse oItem.DoNotNumber) Then Return String.Empty

        'Push the numbered items in the outline onto the stack
        While oItem IsNot Nothing
            oStack.Push(oItem)
            oItem = oItem.MinutesItemRowParent
        End While

        'Pop the stack and compute the full number
        strNum = String.Empty
        While oStack.Count > 0
            oItem = CType(oStack.Pop, DB_1_0.MinutesItemRow)

            If Not oItem.DoNotNumber Then
                Dim oFormat As OutlineFormat
                oFormat = GetOutlineFormat(oItem)
                If (fUndoRomanNumerals) And ((oFormat = OutlineFormat.RomanNumeralLower) OrElse (oFormat = OutlineFormat.RomanNumeralUpper)) Then
                    strNum = strNum & Separator & OutlineUtil.GetPosition(oItem)
                Else
                    strNum = strNum & Separator & OutlineUtil.GetOutlineNum(oItem)
                End If
            End If
        End While

        If strNum.StartsWith(Separator) Then strNum = strNum.Substring(Separator.Length)
        Return strNum
    End Function

    ''' <summary>
    ''' Separator here is the text appended after the full label, not the joiner between levels,
    ''' which is always ".".
    ''' </summary>
    Public Function GetOutlineNumFullWithSeparator(ByVal oItem As DataRow, Optional ByVal Separator As String = " · ", Optional ByVal ReplaceRomanNumerals As Boolean = True) As String
        If TypeOf oItem Is DB_1_0.AgendaItemRow Then
            Return GetOutlineNumFullWithSeparator(CType(oItem, DB_1_0.AgendaItemRow), Separator, ReplaceRomanNumerals)
        ElseIf TypeOf oItem Is DB_1_0.MinutesItemRow Then
            Return GetOutlineNumFullWithSeparator(CType(oItem, DB_1_0.MinutesItemRow), Separator, ReplaceRomanNumerals)
        Else
            Return String.Empty
        End If
    End Function

    Public Function GetOutlineNumFullWithSeparator(oItem As DB_1_0.AgendaItemRow, Optional ByVal Separator As String = " · ", Optional ByVal ReplaceRomanNumerals As Boolean = True) As String
        Dim strNum As String
        ' E.g. "2.D.2" becomes "2.D.2 · " with the default suffix; an empty label stays empty.
        strNum = GetOutlineNumFull(oItem, ".", ReplaceRomanNumerals:=ReplaceRomanNumerals)
        If strNum.Length > 0 Then strNum = strNum & Separator
        Return strNum
    End Function

    Public Function GetOutlineNumFullWithSeparator(oItem As DB_1_0.MinutesItemRow, Optional ByVal Separator As String = " · ", Optional ByVal ReplaceRomanNumerals As Boolean = True) As String
        Dim strNum As String
        ' The flag is passed positionally into fUndoRomanNumerals.
        strNum = GetOutlineNumFull(oItem, ".", ReplaceRomanNumerals)
        If strNum.Length > 0 Then strNum = strNum & Separator
        Return strNum
    End Function

    ''' <summary>
    ''' Counts the item and each ancestor, so a top-level item is level 1 and its children level 2.
    ''' </summary>
    Public Function GetLevel(oItem As DB_1_0.AgendaItemRow) As Integer
        Dim iLevel As Integer = 0
        ' Deleted or detached rows give 0 up front, since reading a deleted row's values throws;
        ' the format functions turn level 0 into None.
        If oItem Is Nothing OrElse oItem.RowState = DataRowState.Deleted OrElse oItem.RowState = DataRowState.Detached Then Return 0
        While oItem IsNot Nothing
            iLevel += 1
            oItem = oItem.AgendaItemRowParent
        End While
        Return iLevel
    End Function

    Public Function GetLevel(oItem As DB_1_0.MinutesItemRow) As Integer
        Dim iLevel As Integer = 0
        If oItem Is Nothing OrElse oItem.RowState = DataRowState.Deleted OrElse oItem.RowState = DataRowState.Detached Then Return 0
        While oItem IsNot Nothing
            iLevel += 1
            oItem = oItem.MinutesItemRowParent
        End While
        Return iLevel
    End Function

    ''' <summary>
    ''' Returns the number an agenda item shows at its own level: 0 when unnumbered, otherwise the
    ''' position from AgendaItemComputePosition, carried on across sections when its parent is
    ''' unnumbered or set to ContinuousNumbering.
    ''' </summary>
    Public Function GetPosition(oItem As DB_1_0.AgendaItemRow) As Integer
        Dim strIDFilter As String
        Dim iPosition As Integer
        Dim aOldUncles As DB_1_0.AgendaItemRow()
        Dim oCurrItem As DB_1_0.AgendaItemRow
        Dim oCousin As DB_1_0.AgendaItemRow = Nothing
        Dim oParent As DB_1_0.AgendaItemRow

        ' Unnumbered items and Nothing give 0, which GetOutlineNum turns into an empty label.
        If oItem Is Nothing OrElse oItem.DoNotNumber Then Return 0
        If oItem.IsParentItemIDNull Then
            strIDFilter = "ParentItemID Is Null"
        Else
            strIDFilter = "ParentItemID = " & oItem.ParentItemID
        End If
        iPosition = M2Common.Util.GetDB(oItem).Util.AgendaItemComputePosition(oItem)
        'Ignore ParentItemID for appendix items
        If oItem.MinutesItemTypeID = MinutesItemTypeEnum.Appendix Then Return iPosition
        ' Appendix and top-level items always use the local position.
        If oItem.IsParentItemIDNull Then Return iPosition

        oParent = oItem.AgendaItemRowParent
        'The first item in a section is always 1
        If oParent Is Nothing Then Return iPosition
        ' Under a numbered parent without ContinuousNumbering, numbering restarts in each section,
        ' so the local position stands.
        If Not (oParent.DoNotNumber OrElse oParent.ContinuousNumbering) Then Return iPosition

        If oParent.IsParentItemIDNull Then
            strIDFilter = Nothing
        Else
            strIDFilter = "ParentItemID = " & oParent.ParentItemID
        End If

        ' From here the parent is unnumbered or continuous. The older uncles come from
        ' AgendaItemGetOlderUncles, and for each one AgendaItemGetCousin supplies a row to count
        ' on from.
        aOldUncles = M2Common.Util.GetDB(oItem).Util.AgendaItemGetOlderUncles(oItem)

        For Each oCurrItem In aOldUncles
            'Skip invisible ancestors
            oCousin = M2Common.Util.GetDB(oItem).Util.AgendaItemGetCousin(oCurrItem)
            ' The scan stops at the first uncle with a cousin, or at the first uncle that is
            ' numbered and not continuous because that uncle starts its own numbering; in that
            ' second case, and when the list runs out, oCousin is Nothing.
            If oCousin IsNot Nothing OrElse Not (oCurrItem.DoNotNumber OrElse oCurrItem.ContinuousNumbering) Then Exit For
        Next
        If oCousin Is Nothing Then Return iPosition

        ' Numbering carries on from the cousin: if GetPosition gives 3 for the cousin and the
        ' item's local position is 2, the result is 5. The recursion lets a cousin in another
        ' continuous section reach further back.
        iPosition = GetPosition(oCousin) + iPosition
        Return iPosition
    End Function

    ''' <summary>
    ''' Minutes counterpart of the agenda GetPosition, using MinutesItemComputePosition,
    ''' MinutesItemGetOlderUncles and MinutesItemGetCousin.
    ''' </summary>
    Public Function GetPosition(oItem As DB_1_0.MinutesItemRow) As Integer
        Dim strIDFilter As String
        Dim iPosition As Integer
        Dim aOldUncles As DB_1_0.MinutesItemRow()
        Dim oCurrItem As DB_1_0.MinutesItemRow
        Dim oCousin As DB_1_0.MinutesItemRow = Nothing
        Dim oParent As DB_1_0.MinutesItemRow

        If oItem Is Nothing OrElse oItem.DoNotNumber Then Return 0
        If oItem.IsParentItemIDNull Then
            strIDFilter = "ParentItemID Is Null"
        Else
            strIDFilter = "ParentItemID = " & oItem.ParentItemID
        End If
        iPosition = M2Common.Util.GetDB(oItem).Util.MinutesItemComputePosition(oItem)
        'Ignore ParentItemID for appendix items
        If oItem.MinutesItemTypeID = MinutesItemTypeEnum.Appendix Then Return iPosition
        If oItem.IsParentItemIDNull Then Return iPosition

        oParent = oItem.MinutesItemRowParent
        'The first item in a section is always 1
        If oParent Is Nothing Then Return iPosition
        If Not (oParent.DoNotNumber OrElse oParent.ContinuousNumbering) Then Return iPosition

        If oParent.IsParentItemIDNull Then
            strIDFilter = Nothing
        Else
            strIDFilter = "ParentItemID = " & oParent.ParentItemID
        End If

        aOldUncles = M2Common.Util.GetDB(oItem).Util.MinutesItemGetOlderUncles(oItem)

        For Each oCurrItem In aOldUncles
            'Skip invisible ancestors
            oCousin = M2Common.Util.GetDB(oItem).Util.MinutesItemGetCousin(oCurrItem)
            If oCousin IsNot Nothing OrElse Not (oCurrItem.DoNotNumber OrElse oCurrItem.ContinuousNumbering) Then Exit For
        Next
        If oCousin Is Nothing Then Return iPosition

        iPosition = GetPosition(oCousin) + iPosition
        Return iPosition
    End Function

    ''' <summary>
    ''' Renders a position in the chosen style; None and any unlisted format fall back to Arabic
    ''' digits, though GetOutlineNum never passes None.
    ''' </summary>
    Public Function NumToOutlineFormat(Number As Integer, Format As OutlineFormat) As String
        Select Case Format
            Case OutlineFormat.LetterLower
                Return NumToLetter(Number, False)
            Case OutlineFormat.LetterUpper
                Return NumToLetter(Number, True)
            Case OutlineFormat.Number
                Return CStr(Number)
            Case OutlineFormat.RomanNumeralLower
                Return NumToRoman(Number, False)
            Case OutlineFormat.RomanNumeralUpper
                Return NumToRoman(Number, True)
            Case Else
                Return CStr(Number)
        End Select
    End Function

    ''' <summary>
    ''' Builds a Roman numeral one place at a time: each place is split into counts for its 9, 5, 4
    ''' and 1 forms, single placeholder characters are padded on, then the placeholders are expanded
    ''' to two-letter subtractive forms.
    ''' </summary>
    Public Function NumToRoman(Number As Integer, bUpperCase As Boolean) As String
        Dim strRomanNumeral As String

        Dim iThousands As Integer
        Dim iHundreds9 As Integer
        Dim iHundreds5 As Integer
        Dim iHundreds4 As Integer
        Dim iHundreds1 As Integer
        Dim iTens9 As Integer
        Dim iTens5 As Integer
        Dim iTens4 As Integer
        Dim iTens1 As Integer
        Dim iOnes9 As Integer
        Dim iOnes5 As Integer
        Dim iOnes4 As Integer
        Dim iOnes1 As Integer

        'first off, wrap numbers above 3999
        Number = CInt((Number Mod 3999) + Int(Number / 3999))

        ' Values of 3999 or more were folded above as remainder plus quotient, so 4000 gives 1 + 1
        ' = 2, "II", and 3999 gives 1; zero and negative inputs give an empty string.
        If Number < 1 Then Return String.Empty   ' zero length string

        strRomanNumeral = String.Empty    ' initialize return value

        ' After the fold the value is below 3999, so this is 0 to 3.
        iThousands = CInt(Int((Number Mod 5000) / 1000))

        ' A 9 in the hundreds takes the CM form and forces the D count to 0, since 900 Mod 1000 /
        ' 500 would otherwise add a D.
        If Int((Number Mod 1000) / 900) = 1 Then
            iHundreds9 = 1
            iHundreds5 = 0
        Else
            iHundreds5 = CInt(Int((Number Mod 1000) / 500))
        End If

        ' The 4 test also fires for a 9, because 900 Mod 500 is 400, so CD is set only when CM was
        ' not; locals start at 0 on each call, which this check relies on.
        If Int((Number Mod 500) / 400) = 1 Then
            If iHundreds9 = 0 Then
                iHundreds4 = 1
            End If
            iHundreds1 = 0
        Else
            iHundreds1 = CInt(Int((Number Mod 500) / 100))
        End If

        ' Tens follow the same scheme: XC for a 9, L for 50 to 80.
        If Int((Number Mod 100) / 90) = 1 Then
            iTens9 = 1
            iTens5 = 0
        Else
            iTens5 = CInt(Int((Number Mod 100) / 50))
        End If

        ' XL only when XC was not set, for the same reason as CD above.
        If Int((Number Mod 50) / 40) = 1 Then
            If iTens9 = 0 Then
                iTens4 = 1
            End If
            iTens1 = 0
        Else
            iTens1 = CInt(Int((Number Mod 50) / 10))
        End If

        ' Ones follow the same scheme: IX for a 9, V for 5 to 8.
        If Int((Number Mod 10) / 9) = 1 Then
            iOnes9 = 1
            iOnes5 = 0
        Else
            iOnes5 = CInt(Int((Number Mod 10) / 5))
        End If

        ' IV only when IX was not set, since 9 Mod 5 is 4.
        If Int((Number Mod 5) / 4) = 1 Then
            If iOnes9 = 0 Then
                iOnes4 = 1
            End If
            iOnes1 = 0
        Else
            iOnes1 = CInt(Int((Number Mod 5) / 1))
        End If

        ' Pad order gives the final left-to-right order M, CM, D, CD, C, XC, L, XL, X, IX, V, IV,
        ' I, with the digits 1 to 6 as one-character placeholders. For 1994 padding yields "M641",
        ' which the replacements turn into "MCMXCIV".
        strRomanNumeral = strRomanNumeral.PadRight(strRomanNumeral.Length + iThousands, "M"c)
        strRomanNumeral = strRomanNumeral.PadRight(strRomanNumeral.Length + iHundreds9, "6"c)
        strRomanNumeral = strRomanNumeral.PadRight(strRomanNumeral.Length + iHundreds5, "D"c)
        strRomanNumeral = strRomanNumeral.PadRight(strRomanNumeral.Length + iHundreds4, "5"c)
        strRomanNumeral = strRomanNumeral.PadRight(strRomanNumeral.Length + iHundreds1, "C"c)
        strRomanNumeral = strRomanNumeral.PadRight(strRomanNumeral.Length + iTens9, "4"c)
        strRomanNumeral = strRomanNumeral.PadRight(strRomanNumeral.Length + iTens5, "L"c)
        strRomanNumeral = strRomanNumeral.PadRight(strRomanNumeral.Length + iTens4, "3"c)
        strRomanNumeral = strRomanNumeral.PadRight(strRomanNumeral.Length + iTens1, "X"c)
        strRomanNumeral = strRomanNumeral.PadRight(strRomanNumeral.Length + iOnes9, "2"c)
        strRomanNumeral = strRomanNumeral.PadRight(strRomanNumeral.Length + iOnes5, "V"c)
        strRomanNumeral = strRomanNumeral.PadRight(strRomanNumeral.Length + iOnes4, "1"c)
        strRomanNumeral = strRomanNumeral.PadRight(strRomanNumeral.Length + iOnes1, "I"c)

        'now replace the temporary character strings with the permanent ones
        strRomanNumeral = strRomanNumeral.Replace(CStr(1), "IV")
        ' The replacement texts hold no digits, so no later replacement can rewrite an earlier
        ' one.
        strRomanNumeral = strRomanNumeral.Replace(CStr(2), "IX")
        strRomanNumeral = strRomanNumeral.Replace(CStr(3), "XL")
        strRomanNumeral = strRomanNumeral.Replace(CStr(4), "XC")
        strRomanNumeral = strRomanNumeral.Replace(CStr(5), "CD")
        strRomanNumeral = strRomanNumeral.Replace(CStr(6), "CM")

        ' Lower case is made by lower-casing the finished upper-case string.
        If Not bUpperCase Then
            strRomanNumeral = strRomanNumeral.ToLower
        End If

        Return strRomanNumeral
    End Function

    ''' <summary>
    ''' Renders 1 to 26 as A to Z and larger values as two letters: 27 gives "AA", 52 gives "AZ", 53
    ''' gives "BA".
    ''' </summary>
    Public Function NumToLetter(Number As Integer, bUpperCase As Boolean) As String
        Dim iStartLetter As Integer
        Dim iMaxLetter As Integer
        Dim iFirstLetter As Integer
        Dim iSecondLetter As Integer
        Dim strLetter As String

        Number = CInt((Number Mod 675) + Int(Number / 675))

        ' Values of 675 or more were folded above as remainder plus quotient, so 675 gives 1 and
        ' the result stays within two letters; zero and negatives give an empty string.
        If Number < 1 Then Return String.Empty ' zero length string

        iStartLetter = 65 'Asc("A")
        iMaxLetter = 26
        strLetter = String.Empty

        ' The first letter is the count of whole 26s and the second the remainder; ^ returns
        ' Double, so Mod and division here are floating-point before Int.
        iFirstLetter = CInt(Int((Number Mod (iMaxLetter ^ 2)) / (iMaxLetter ^ 1)))
        iSecondLetter = CInt(Int((Number Mod (iMaxLetter ^ 1)) / 1))

        ' A remainder of 0 means the last letter is Z, so one 26 is borrowed: 26 gives 1 and 0,
        ' becoming 0 and 26, hence "Z"; 52 becomes "AZ".
        If iSecondLetter = 0 Then
            iFirstLetter = iFirstLetter - 1
            iSecondLetter = 26
        End If

        ' A first letter of 0 is omitted, giving one letter for 1 to 26; letters come from
        ' character code 64 plus the value.
        If iFirstLetter > 0 Then
            strLetter &= Chr(iFirstLetter + iStartLetter - 1)
        End If
        If iSecondLetter > 0 Then
            strLetter &= Chr(iSecondLetter + iStartLetter - 1)
        End If
        If Not bUpperCase Then strLetter = strLetter.ToLower

        Return strLetter
    End Function

    ''' <summary>
    ''' Converts a letter-style number (A, B, C...) to the corresponding integer
    ''' </summary>
    ''' <param name="Number">A letter or string of letters to be converted to an integer equivelant</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function LetterToNum(Number As String) As Integer
        Dim iNumberOfDigits As Integer
        Dim iTotal As Integer
        Dim iLoop As Integer
        Dim strDigit As String

        ' Any failure, including a non-letter character, Nothing or an empty string, ends in
        ' Integer.MinValue instead of an exception.
        Try
            'Make sure the results are the same for upper/lower case
            Number = Number.ToUpper

            'Make sure all the characters are letters A through Z
            For Each chDigit As Char In Number
                ' Char.IsLetter accepts letters beyond A to Z; a single such letter falls through
                ' the A to Z tests and throws, ending in Integer.MinValue.
                If Not Char.IsLetter(chDigit) Then Throw New Exception("Invalid Number Format")
            Next

            iNumberOfDigits = Number.Length
            If iNumberOfDigits = 1 Then
                'Values 1-26 are easy to return
                If Number = "A" Then Return 1
                If Number = "B" Then Return 2
                If Number = "C" Then Return 3
                If Number = "D" Then Return 4
                If Number = "E" Then Return 5
                If Number = "F" Then Return 6
                If Number = "G" Then Return 7
                If Number = "H" Then Return 8
                If Number = "I" Then Return 9
                If Number = "J" Then Return 10
                If Number = "K" Then Return 11
                If Number = "L" Then Return 12
                If Number = "M" Then Return 13
                If Number = "N" Then Return 14
                If Number = "O" Then Return 15
                If Number = "P" Then Return 16
                If Number = "Q" Then Return 17
                If Number = "R" Then Return 18
                If Number = "S" Then Return 19
                If Number = "T" Then Return 20
                If Number = "U" Then Return 21
                If Number = "V" Then Return 22
                If Number = "W" Then Return 23
                If Number = "X" Then Return 24
                If Number = "Y" Then Return 25
                If Number = "Z" Then Return 26
                Throw New Exception("Invalid Number Format")
            ElseIf iNumberOfDigits > 1 Then
                ' For two letters this reverses NumToLetter: "AA" gives 26 * 1 + 1 = 27 and "BA"
                ' gives 26 * 2 + 1 = 53. Each letter before the last multiplies the running total
                ' by 26 times its value, then the last letter's value is added.
                iTotal = 1
                For iLoop = 0 To iNumberOfDigits - 2
                    strDigit = Number.Substring(iLoop, 1)
                    iTotal *= (26 * LetterToNum(strDigit))
                Next
                strDigit = Number.Substring(Number.Length - 1, 1)
                iTotal += LetterToNum(strDigit)
                Return iTotal
            Else
                Return Integer.MinValue
            End If
        Catch ex As Exception
            Return Integer.MinValue
        End Try
    End Function

    ''' <summary>
    ''' Accepts an agenda or minutes item DataRow object and returns the SortNum
    ''' </summary>
    ''' <param name="oItem">Agenda or Minutes Item DataRow</param>
    ''' <param name="SameTypeOnly"></param>
    ''' <returns>0 indicates the row is not an agenda or minutes item. Otherwise the item's position within the outline</returns>
    ''' <remarks></remarks>
    Public Function GetSortNum(ByVal oItem As DataRow, Optional SameTypeOnly As Boolean = False) As Integer
        ' Other row types, and Nothing, give 0.
        If TypeOf oItem Is DB_1_0.AgendaItemRow Then
            Return GetSortNum(CType(oItem, DB_1_0.AgendaItemRow), SameTypeOnly)
        ElseIf TypeOf oItem Is DB_1_0.MinutesItemRow Then
            Return GetSortNum(CType(oItem, DB_1_0.MinutesItemRow), SameTypeOnly)
        Else
            Return 0
        End If

    End Function

    Public Function GetSortNum(oItem As DB_1_0.AgendaItemRow, Optional SameTypeOnly As Boolean = False) As Integer
        ' Starts the walk at the top level with a Nothing parent and the found flag cleared; the
        ' literal False is passed ByRef as a temporary.
        Return GetSortNum(Util.GetDB(oItem), CType(Nothing, DB_1_0.AgendaItemRow), oItem, False, SameTypeOnly)
    End Function

    ''' <summary>
    ''' Counts, in ItemNum order, each row visited up to and including the target in a depth-first
    ''' walk that lists a parent before its children, giving the target's 1-based place in the whole
    ''' outline. E.g. top items A (children A1, A2) then B: finding B counts A, A1, A2, B and
    ''' returns 4.
    ''' </summary>
    Private Function GetSortNum(ds As DB, oItem As DB_1_0.AgendaItemRow, oFindAgendaItem As DB_1_0.AgendaItemRow, ByRef fFound As Boolean, ByVal fSameTypeOnly As Boolean) As Integer
        Dim oItems As DB_1_0.AgendaItemRow()
        Dim iSortNum As Integer = 0

        ' At the top, rows come from the target's own agenda with no parent; below that, only
        ' ParentItemID filters the rows.
        If oItem Is Nothing Then
            oItems = CType(ds.AgendaItem.Select("AgendaID = " & oFindAgendaItem.AgendaID & " AND ParentItemID Is Null", "ItemNum"), DB_1_0.AgendaItemRow())
        Else
            oItems = CType(ds.AgendaItem.Select("ParentItemID = " & oItem.AgendaItemID, "ItemNum"), DB_1_0.AgendaItemRow())
        End If

        For Each oAgendaItem In oItems
            ' With fSameTypeOnly, only rows of the target's MinutesItemTypeID are counted, though
            ' every row is still walked.
            If (Not fSameTypeOnly) OrElse (oAgendaItem.MinutesItemTypeID = oFindAgendaItem.MinutesItemTypeID) Then iSortNum += 1

            If oAgendaItem.AgendaItemID = oFindAgendaItem.AgendaItemID Then
                fFound = True
                Exit For
            End If

            ' fFound is ByRef, so a hit deep in the recursion is seen by every caller, which then
            ' leaves its loop; if the target is never found, the count of all counted rows is
            ' returned.
            iSortNum += GetSortNum(ds, oAgendaItem, oFindAgendaItem, fFound, fSameTypeOnly)

            If fFound Then Exit For
        Next

        Return iSortNum
    End Function

    ''' <summary>
    ''' Minutes counterpart, starting the same walk from the target's top-level minutes items.
    ''' </summary>
    Public Function GetSortNum(oItem As DB_1_0.MinutesItemRow, Optional SameTypeOnly As Boolean = False) As Integer
        Return GetSortNum(Util.GetDB(oItem), CType(Nothing, DB_1_0.MinutesItemRow), oItem, False, SameTypeOnly)
    End Function

    Private Function GetSortNum(ds As DB, oItem As DB_1_0.MinutesItemRow, oFindMinutesItem As DB_1_0.MinutesItemRow, ByRef fFound As Boolean, ByVal fSameTypeOnly As Boolean) As Integer
        Dim oItems As DB_1_0.MinutesItemRow()
        Dim iSortNum As Integer = 0

        If oItem Is Nothing Then
            oItems = CType(ds.MinutesItem.Select("MinutesID = " & oFindMinutesItem.MinutesID & " AND ParentItemID Is Null", "ItemNum"), DB_1_0.MinutesItemRow())
        Else
            oItems = CType(ds.MinutesItem.Select("ParentItemID = " & oItem.MinutesItemID, "ItemNum"), DB_1_0.MinutesItemRow())
        End If

        For Each oMinutesItem In oItems
            If (Not fSameTypeOnly) OrElse (oMinutesItem.MinutesItemTypeID = oFindMinutesItem.MinutesItemTypeID) Then iSortNum += 1

            If oMinutesItem.MinutesItemID = oFindMinutesItem.MinutesItemID Then
                fFound = True
                Exit For
            End If

            iSortNum += GetSortNum(ds, oMinutesItem, oFindMinutesItem, fFound, fSameTypeOnly)

            If fFound Then Exit For
        Next

        Return iSortNum
    End Function

    ''' <summary>
    ''' Flattens an OutlineItem tree into a list with each parent followed by its descendants, in
    ''' the order of each ChildItems sequence.
    ''' </summary>
    Public Function GetAll(oOutline As IEnumerable(Of OutlineItem)) As IEnumerable(Of OutlineItem)
        Dim oAll As List(Of OutlineItem) = New List(Of OutlineItem)
        GetAllOutlineItems(oOutline, oAll)
        Return oAll
    End Function

    Private Sub GetAllOutlineItems(oParents As IEnumerable(Of OutlineItem), oAll As List(Of OutlineItem))
        ' A Nothing ChildItems marks a leaf, and a Nothing root outline gives an empty list.
        If oParents Is Nothing Then Return
        For Each oItem As OutlineItem In oParents
            oAll.Add(oItem)
            GetAllOutlineItems(oItem.ChildItems, oAll)
        Next
    End Sub

    Public Function GetOutlinePageNumber(ByVal oItem As M2Common.Model.Abstraction.OutlineItem, ByVal iVersion As AgendaMinutesType) As Integer
        ' Takes the first Body entry for the requested version and returns 0 when there is none;
        ' PageNumbers must not be Nothing.
        Dim oPageNumber As M2Common.Model.Abstraction.PageNumber = oItem.PageNumbers.FirstOrDefault(Function(p) p.DocumentPart = DocumentPart.Body AndAlso p.Version = iVersion)
        If oPageNumber Is Nothing Then
            Return 0
        Else
            Return oPageNumber.PageNum
        End If
    End Function

    Public Function GetAppendixPageNumber(oItem As M2Common.Model.Abstraction.OutlineItem, iVersion As AgendaMinutesType) As Integer
        ' Same lookup restricted to the Appendix part.
        Dim oPageNumber As M2Common.Model.Abstraction.PageNumber = oItem.PageNumbers.FirstOrDefault(Function(p) p.DocumentPart = DocumentPart.Appendix AndAlso p.Version = iVersion)
        If oPageNumber Is Nothing Then
            Return 0
        Else
            Return oPageNumber.PageNum
        End If
    End Function
End Module
