' Turns agenda and minutes item rows into outline labels such as "II", "B" or "2.B.3", and sort
' positions, and also holds a few string and color conversions. GetOutlineNum combines two
' results: GetPosition supplies the number, and GetOutlineFormat supplies the style. The style
' comes from the owning agenda or minutes, the nearest numbered parent, the item type, or the
' depth from GetLevel. NumToOutlineFormat then renders the label with NumToRoman or NumToLetter.
' GetOutlineNumFull joins every numbered level from the root down, and the WithSeparator variants
' add the title separators that RemoveOutlineTitleSeparator strips again. Methods that query
' siblings reach them through the typed DataSet that owns the row, and each AgendaItem overload is
' mirrored by a MinutesItem overload, with DataRow overloads dispatching on the runtime type.
Imports M2Common
Imports System.Text

Public Module MTUtil

  ''' <summary>
  ''' Holds the same text as the default trailing Separator of GetOutlineNumFullWithSeparator, which
  ''' repeats the literal instead of referring to this constant.
  ''' </summary>
  Public Const COutlineTitleSep2 As String = " · "
  ''' <summary>
  ''' GetOutlineNumWithSeparator appends this after a single-level label, and
  ''' RemoveOutlineTitleSeparator searches for it, so changing it affects both sides.
  ''' </summary>
  Public Const COutlineTitleSep As String = ". "

  ''' <summary>
  ''' Removes the Outline Number from an Item title.
  ''' </summary>
  Public Function RemoveOutlineTitleSeparator(ByVal Title As String, ByVal fRemoveOutlineNumber As Boolean) As String
    Dim Index As Integer
    Dim NewTitle As String

    ' Cuts at the first occurrence only: with the flag True, "IV. Budget. Final" becomes "Budget.
    ' Final". A title without ". ", or a False flag, comes back unchanged and untrimmed.
    Index = Title.IndexOf(COutlineTitleSep)
    If Index >= 0 AndAlso fRemoveOutlineNumber = True Then
      NewTitle = Title.Substring(Index + COutlineTitleSep.Length).Trim
    Else
      NewTitle = Title
    End If

    Return NewTitle
  End Function

  ''' <summary>
  ''' Chooses a style by looking at the first numbered child under the parent's earlier siblings,
  ''' rather than at any stored OutlineFormatID.
  ''' </summary>
  Private Function GetOutlineFormatFromFirstItem(ByVal oItem As M2Common.DB_1_0.AgendaItemRow) As OutlineFormat
    Dim FirstItemFilter As String
    If oItem Is Nothing Then Return OutlineFormat.None
    ' Type 90 returns before any tree lookup, and after it every root row gets upper Roman
    ' numerals whatever its type.
    If oItem.MinutesItemTypeID = 90 Then Return OutlineFormat.LetterLower

    'always use Roman Numerals for Highest Level
    If oItem.IsParentItemIDNull Then Return OutlineFormat.RomanNumeralUpper

    Dim oParent As M2Common.DB_1_0.AgendaItemRow = oItem.AgendaItemRowParent
    If oParent Is Nothing Then Return OutlineFormat.None

    ' The filter selects rows that share the parent's own parent, that is the parent and its
    ' siblings. A root-level parent has no ParentItemID to compare, so the IS NULL form is used.
    If oParent.IsParentItemIDNull Then
      FirstItemFilter = "ParentItemID IS NULL"
    Else
      FirstItemFilter = "ParentItemID = " & oParent.ParentItemID
    End If
    ' With ItemNum <= the parent's and a descending sort, the list starts at the parent and moves
    ' toward earlier siblings.
    Dim FirstItems() As M2Common.DB_1_0.AgendaItemRow = DirectCast(GetDB(oItem), DB_1_0).AgendaItem.Select("AgendaID = " & oParent.AgendaID & " AND " & _
                                                                                  FirstItemFilter & " AND ItemNum <= " & oParent.ItemNum, _
                                                                                  "ItemNum DESC")
    Dim FirstItemChild As M2Common.DB_1_0.AgendaItemRow = Nothing
    Dim FirstItem As M2Common.DB_1_0.AgendaItemRow = Nothing
    ' Each sibling's first numbered child (lowest ItemNum) replaces FirstItem when one exists, and
    ' the walk stops at the first sibling that is itself numbered. Example: parent P is unnumbered
    ' with no numbered child, and the earlier sibling Q is numbered with numbered child C; P is
    ' passed over, C is taken, and the loop exits at Q.
    For Each Sibling As M2Common.DB_1_0.AgendaItemRow In FirstItems
      FirstItemChild = MTSCUtil.FindRow(Sibling.Table, _
                        "AgendaID = " & Sibling.AgendaID & _
                        " AND ParentItemID = " & Sibling.AgendaItemID & _
                        " AND DoNotNumber = False", "ItemNum", DataViewRowState.CurrentRows)
      If Not FirstItemChild Is Nothing Then
        FirstItem = FirstItemChild
      End If
      If Not Sibling.DoNotNumber Then
        Exit For
      End If
    Next
    ' If no numbered child was found, the item's own type decides.
    If FirstItem Is Nothing Then FirstItem = oItem

    ' A type-70 row gives the depth scheme GetOutlineFormat also uses: level 1 upper Roman, even
    ' levels upper letters, odd levels from 3 lower Roman. Any other type gives plain numbers.
    If FirstItem.MinutesItemTypeID = 70 Then
      Dim Level As Integer = MTUtil.GetLevel(oItem)

      If Level = 0 Then Return OutlineFormat.None
      If Level = 1 Then Return OutlineFormat.RomanNumeralUpper
      If Level Mod 2 = 0 Then
        Return OutlineFormat.LetterUpper
      Else
        Return OutlineFormat.RomanNumeralLower
      End If
    Else
      Return OutlineFormat.Number
    End If
  End Function
  ''' <summary>
  ''' Performs the same walk as the agenda overload above, over MinutesItem rows scoped by MinutesID
  ''' instead of AgendaID.
  ''' </summary>
  Private Function GetOutlineFormatFromFirstItem(ByVal oItem As M2Common.DB_1_0.MinutesItemRow) As OutlineFormat
    Dim FirstItemFilter As String
    If oItem Is Nothing Then Return OutlineFormat.None
    If oItem.MinutesItemTypeID = 90 Then Return OutlineFormat.LetterLower

    'always use Roman Numerals for Highest Level
    If oItem.IsParentItemIDNull Then Return OutlineFormat.RomanNumeralUpper

    Dim oParent As M2Common.DB_1_0.MinutesItemRow = oItem.MinutesItemRowParent
    If oParent Is Nothing Then Return OutlineFormat.None

    If oParent.IsParentItemIDNull Then
      FirstItemFilter = "ParentItemID IS NULL"
    Else
      FirstItemFilter = "ParentItemID = " & oParent.ParentItemID
    End If
    Dim FirstItems() As M2Common.DB_1_0.MinutesItemRow = DirectCast(GetDB(oItem), DB_1_0).MinutesItem.Select("MinutesID = " & oParent.MinutesID & " AND " & _
                                                                                  FirstItemFilter & " AND ItemNum <= " & oParent.ItemNum, _
                                                                                  "ItemNum DESC")
    Dim FirstItemChild As M2Common.DB_1_0.MinutesItemRow = Nothing
    Dim FirstItem As M2Common.DB_1_0.MinutesItemRow = Nothing
    For Each Sibling As M2Common.DB_1_0.MinutesItemRow In FirstItems
      FirstItemChild = MTSCUtil.FindRow(Sibling.Table, _
                        "MinutesID = " & Sibling.MinutesID & _
                        " AND ParentItemID = " & Sibling.MinutesItemID & _
                        " AND DoNotNumber = False", "ItemNum", DataViewRowState.CurrentRows)
      If Not FirstItemChild Is Nothing Then
        FirstItem = FirstItemChild
      End If
      If Not Sibling.DoNotNumber Then
        Exit For
      End If
    Next
    If FirstItem Is Nothing Then FirstItem = oItem

    If FirstItem.MinutesItemTypeID = 70 Then
      Dim Level As Integer = MTUtil.GetLevel(oItem)

      If Level = 0 Then Return OutlineFormat.None
      If Level = 1 Then Return OutlineFormat.RomanNumeralUpper
      If Level Mod 2 = 0 Then
        Return OutlineFormat.LetterUpper
      Else
        Return OutlineFormat.RomanNumeralLower
      End If
    Else
      Return OutlineFormat.Number
    End If
  End Function
  ''' <summary>
  ''' Resolves an item's style in this order: the agenda's format for root rows, then the nearest
  ''' numbered parent's explicit format, then item type, then sibling content and depth.
  ''' </summary>
  Public Function GetOutlineFormat(ByVal oItem As M2Common.DB_1_0.AgendaItemRow) As OutlineFormat
    If oItem Is Nothing Then Return OutlineFormat.None

    '********** If it is the first item, use the Agenda format.  Else, use the item above's format.
    Dim oParent As M2Common.DB_1_0.AgendaItemRow
    Dim ParentFilter As String
    Dim Level As Integer
    If oItem.IsParentItemIDNull Then
      Dim oAgenda As M2Common.DB_1_0.AgendaRow = oItem.AgendaRow
      ' A missing agenda row and OutlineFormatID 10 both fall back to upper Roman. Any other value
      ' is cast straight to OutlineFormat, so stored IDs must line up with the enum's values.
      If oAgenda Is Nothing OrElse oAgenda.OutlineFormatID = 10 Then
        Return OutlineFormat.RomanNumeralUpper
      Else
        Return CType(oAgenda.OutlineFormatID, OutlineFormat)
      End If
    Else
      oParent = oItem.AgendaItemRowParent
      If oParent Is Nothing Then Return OutlineFormat.None

      ' The filter selects the parent and its siblings, and both queries below reuse it.
      If oParent.IsParentItemIDNull Then
        ParentFilter = "ParentItemID IS NULL"
      Else
        ParentFilter = "ParentItemID = " & oParent.ParentItemID
      End If

      '****** If Parent is not to be numbered, look up the chain for parents to be numbered.
      If oParent.DoNotNumber Then
        ' The selection holds the parent's earlier siblings of type 70, newest first, including
        ' the parent when it is type 70. The loop leaves oParent on the first numbered one; if
        ' none is numbered, oParent keeps the last row visited, or stays the original parent when
        ' nothing matched.
        Dim Ancestors() As M2Common.DB_1_0.AgendaItemRow = DirectCast(GetDB(oItem), DB_1_0).AgendaItem.Select("AgendaID = " & oParent.AgendaID & " AND " & _
                    ParentFilter & " AND MinutesItemTypeID = " & 70 & " AND ItemNum <= " & oParent.ItemNum, _
                    "ItemNum DESC")
        For Each oParent In Ancestors
          If Not oParent.DoNotNumber Then Exit For
        Next
      End If
      ' Only an explicit format on that row settles the result here; a value of 10 drops through
      ' to the type-based rules below.
      If oParent.OutlineFormatID <> 10 Then
        Return CType(oParent.OutlineFormatID, OutlineFormat)
      End If
    End If
    '********** End

    '********** If no format specified, base on item type
    If oItem.MinutesItemTypeID = 90 Then Return OutlineFormat.LetterLower
    ' Rows of types other than 70 and 90 are numbered 1, 2, 3 whenever no explicit format applied.
    If oItem.MinutesItemTypeID <> 70 Then Return OutlineFormat.Number

    '********** Header items

    '********** If item comes before any children of this type, base on item's level
    Dim Younger() As M2Common.DB_1_0.AgendaItemRow = DirectCast(GetDB(oItem), DB_1_0).AgendaItem.Select("AgendaID = " & oParent.AgendaID & " AND " & _
                 ParentFilter & " AND MinutesItemTypeID = " & 70 & " AND ItemNum >= " & oParent.ItemNum, _
                 "ItemNum")
    For Each oYounger As M2Common.DB_1_0.AgendaItemRow In Younger
      ' The scan covers oParent and any unnumbered siblings right after it, and stops at the next
      ' numbered sibling. If any scanned row has a numbered child whose type is not 70, type-70
      ' items at this level use plain numbers.
      If oYounger.AgendaItemID <> oParent.AgendaItemID AndAlso Not oYounger.DoNotNumber Then Exit For

      If MTSCUtil.FindRow(oYounger.Table, "AgendaID = " & oYounger.AgendaID & " AND ParentItemID = " & oYounger.AgendaItemID & _
                          " AND MinutesItemTypeID <> " & 70 & " AND DoNotNumber = False", _
                          "ItemNum", DataViewRowState.CurrentRows) IsNot Nothing Then
        Return OutlineFormat.Number
      End If
    Next

    ' Example: an item three levels deep has Level 3, which is odd and above 1, so it gets lower
    ' Roman; items at depth 2 or 4 get upper letters. Level 0 arises only when GetLevel meets a
    ' deleted or detached row.
    Level = GetLevel(oItem)
    If Level = 0 Then Return OutlineFormat.None
    If Level = 1 Then Return OutlineFormat.RomanNumeralUpper

    If Level Mod 2 = 0 Then
      Return OutlineFormat.LetterUpper
    Else
      Return OutlineFormat.RomanNumeralLower
    End If

  End Function
  ''' <summary>
  ''' Mirrors the agenda overload, taking root formats from the MinutesRow and scoping sibling
  ''' queries by MinutesID.
  ''' </summary>
  Public Function GetOutlineFormat(ByVal oItem As M2Common.DB_1_0.MinutesItemRow) As OutlineFormat
    If oItem Is Nothing Then Return OutlineFormat.None

    '********** If it is the first item, use the Minutes format.  Else, use the item above's format.
    Dim oParent As M2Common.DB_1_0.MinutesItemRow
    Dim ParentFilter As String
    Dim Level As Integer
    If oItem.IsParentItemIDNull Then
      Dim oMinutes As M2Common.DB_1_0.MinutesRow = oItem.MinutesRow
      If oMinutes Is Nothing OrElse oMinutes.OutlineFormatID = 10 Then
        Return OutlineFormat.RomanNumeralUpper
      Else
        Return CType(oMinutes.OutlineFormatID, OutlineFormat)
      End If
    Else
      oParent = oItem.MinutesItemRowParent
      If oParent Is Nothing Then Return OutlineFormat.None

      If oParent.IsParentItemIDNull Then
        ParentFilter = "ParentItemID IS NULL"
      Else
        ParentFilter = "ParentItemID = " & oParent.ParentItemID
      End If

      '****** If Parent is not to be numbered, look up the chain for parents to be numbered.
      If oParent.DoNotNumber Then
        Dim Ancestors() As M2Common.DB_1_0.MinutesItemRow = DirectCast(GetDB(oItem), DB_1_0).MinutesItem.Select("MinutesID = " & oParent.MinutesID & " AND " & _
                    ParentFilter & " AND MinutesItemTypeID = " & 70 & " AND ItemNum <= " & oParent.ItemNum, _
                    "ItemNum DESC")
        For Each oParent In Ancestors
          If Not oParent.DoNotNumber Then Exit For
        Next
      End If
      If oParent.OutlineFormatID <> 10 Then
        Return CType(oParent.OutlineFormatID, OutlineFormat)
      End If
    End If
    '********** End

    '********** If no format specified, base on item type
    If oItem.MinutesItemTypeID = 90 Then Return OutlineFormat.LetterLower
    If oItem.MinutesItemTypeID <> 70 Then Return OutlineFormat.Number

    '********** Header items

    '********** If item comes before any children of this type, base on item's level
    Dim Younger() As M2Common.DB_1_0.MinutesItemRow = DirectCast(GetDB(oItem), DB_1_0).MinutesItem.Select("MinutesID = " & oParent.MinutesID & " AND " & _
                 ParentFilter & " AND MinutesItemTypeID = " & 70 & " AND ItemNum >= " & oParent.ItemNum, _
                 "ItemNum")
    For Each oYounger As M2Common.DB_1_0.MinutesItemRow In Younger
      If oYounger.MinutesItemID <> oParent.MinutesItemID AndAlso Not oYounger.DoNotNumber Then Exit For

      If MTSCUtil.FindRow(oYounger.Table, "MinutesID = " & oYounger.MinutesID & " AND ParentItemID = " & oYounger.MinutesItemID & _
                          " AND MinutesItemTypeID <> " & 70 & " AND DoNotNumber = False", _
                          "ItemNum", DataViewRowState.CurrentRows) IsNot Nothing Then
        Return OutlineFormat.Number
      End If
    Next

    Level = GetLevel(oItem)
    If Level = 0 Then Return OutlineFormat.None
    If Level = 1 Then Return OutlineFormat.RomanNumeralUpper

    If Level Mod 2 = 0 Then
      Return OutlineFormat.LetterUpper
    Else
      Return OutlineFormat.RomanNumeralLower
    End If

  End Function

  ''' <summary>
  ''' Any other row type, including Nothing, yields an empty string, since TypeOf is False for
  ''' Nothing.
  ''' </summary>
  Public Function GetOutlineNum(ByVal oItem As System.Data.DataRow) As String
    If TypeOf oItem Is M2Common.DB_1_0.AgendaItemRow Then
      Return GetOutlineNum(CType(oItem, M2Common.DB_1_0.AgendaItemRow))
    ElseIf TypeOf oItem Is M2Common.DB_1_0.MinutesItemRow Then
      Return GetOutlineNum(CType(oItem, M2Common.DB_1_0.MinutesItemRow))
    End If
    Return String.Empty
  End Function
  Public Function GetOutlineNum(ByVal oItem As M2Common.DB_1_0.AgendaItemRow) As String
    Dim iNumber As Integer
    Dim eOutlineType As OutlineFormat

    ' Position 0 means an unnumbered or Nothing row and gives no label. The format is resolved
    ' only after that check, so unnumbered items never run its sibling queries. Example: position
    ' 4 with LetterUpper renders as "D".
    iNumber = GetPosition(oItem)
    If iNumber = 0 Then Return String.Empty

    eOutlineType = GetOutlineFormat(oItem)
    If eOutlineType = OutlineFormat.None Then Return String.Empty

    Return NumToOutlineFormat(iNumber, eOutlineType)
  End Function
  Public Function GetOutlineNum(ByVal oItem As M2Common.DB_1_0.MinutesItemRow) As String
    Dim iNumber As Integer
    Dim eOutlineType As OutlineFormat

    iNumber = GetPosition(oItem)
    If iNumber = 0 Then Return String.Empty

    eOutlineType = GetOutlineFormat(oItem)
    If eOutlineType = OutlineFormat.None Then Return String.Empty

    Return NumToOutlineFormat(iNumber, eOutlineType)
  End Function

  Public Function GetOutlineNumWithSeparator(ByVal oItem As System.Data.DataRow) As String
    If TypeOf oItem Is M2Common.DB_1_0.AgendaItemRow Then
      Return GetOutlineNumWithSeparator(CType(oItem, M2Common.DB_1_0.AgendaItemRow))
    ElseIf TypeOf oItem Is M2Common.DB_1_0.MinutesItemRow Then
      Return GetOutlineNumWithSeparator(CType(oItem, M2Common.DB_1_0.MinutesItemRow))
    End If
    Return String.Empty
  End Function
  Public Function GetOutlineNumWithSeparator(ByVal oItem As M2Common.DB_1_0.AgendaItemRow) As String
    Dim strNum As String = GetOutlineNum(oItem)

    ' Example: the label "C" becomes "C. ", while an unnumbered item stays empty, so no stray
    ' separator is left in front of its title.
    If strNum.Length > 0 Then strNum &= COutlineTitleSep
    Return strNum
  End Function
  Public Function GetOutlineNumWithSeparator(ByVal oItem As M2Common.DB_1_0.MinutesItemRow) As String
    Dim strNum As String = GetOutlineNum(oItem)

    If strNum.Length > 0 Then strNum &= COutlineTitleSep
    Return strNum
  End Function

  ''' <summary>
  ''' Only Separator is passed through, so the typed overloads run with their Roman-replacement flag
  ''' at its default of True.
  ''' </summary>
  Public Function GetOutlineNumFull(ByVal oItem As System.Data.DataRow, Optional ByVal Separator As String = ".") As String
    If TypeOf oItem Is M2Common.DB_1_0.AgendaItemRow Then
      Return GetOutlineNumFull(CType(oItem, M2Common.DB_1_0.AgendaItemRow), Separator)
    ElseIf TypeOf oItem Is M2Common.DB_1_0.MinutesItemRow Then
      Return GetOutlineNumFull(CType(oItem, M2Common.DB_1_0.MinutesItemRow), Separator)
    End If
    Return String.Empty
  End Function
  ''' <summary>
  ''' Example: an upper-Roman root at position 2, an upper-letter child at 2 and a numbered
  ''' grandchild at 3 give "2.B.3". With ReplaceRomanNumerals False, the root prints as "II"
  ''' instead.
  ''' </summary>
  Public Function GetOutlineNumFull(ByVal oItem As M2Common.DB_1_0.AgendaItemRow, Optional ByVal Separator As String = ".", Optional ByVal ReplaceRomanNumerals As Boolean = True) As String
    Dim Parents As New Stack
    Dim FullNum As New StringBuilder

    ' DoNotNumber on the starting row blanks the whole path, while unnumbered ancestors are merely
    ' skipped in the loop below.
    If oItem Is Nothing OrElse oItem.DoNotNumber Then Return String.Empty

    ' Pushing while climbing and popping afterwards puts the root first in the output.
    Do Until oItem Is Nothing
      Parents.Push(oItem)
      oItem = oItem.AgendaItemRowParent
    Loop

    Do While Parents.Count > 0
      oItem = CType(Parents.Pop(), M2Common.DB_1_0.AgendaItemRow)
      If oItem.DoNotNumber Then Continue Do
      ' Length acts as a Boolean here, so every part except the first is preceded by Separator.
      If FullNum.Length Then FullNum.Append(Separator)
      If ReplaceRomanNumerals Then
        Select Case GetOutlineFormat(oItem)
          Case OutlineFormat.RomanNumeralLower, OutlineFormat.RomanNumeralUpper
            FullNum.Append(GetPosition(oItem))
          Case Else
            FullNum.Append(GetOutlineNum(oItem))
        End Select
      Else
        FullNum.Append(GetOutlineNum(oItem))
      End If
    Loop
    Return FullNum.ToString
  End Function
  ''' <summary>
  ''' Builds the same kind of path as the agenda overload, but prefixes every part with Separator
  ''' and trims one leading copy at the end.
  ''' </summary>
  Public Function GetOutlineNumFull(ByVal oItem As M2Common.DB_1_0.MinutesItemRow, Optional ByVal Separator As String = ".", Optional ByVal fUndoRomanNumerals As Boolean = True) As String
    Dim Parents As New Stack
    Dim FullNum As String = String.Empty

    If oItem Is Nothing OrElse oItem.DoNotNumber Then Return String.Empty

    Do Until oItem Is Nothing
      Parents.Push(oItem)
      oItem = oItem.MinutesItemRowParent
    Loop

    Do While Parents.Count > 0
      oItem = CType(Parents.Pop(), M2Common.DB_1_0.MinutesItemRow)
      If oItem.DoNotNumber Then Continue Do

      Select Case GetOutlineFormat(oItem)
        Case OutlineFormat.RomanNumeralLower, OutlineFormat.RomanNumeralUpper
          If fUndoRomanNumerals Then
            FullNum &= Separator & GetPosition(oItem)
          Else
            FullNum &= Separator & GetOutlineNum(oItem)
          End If
        Case Else
          FullNum &= Separator & GetOutlineNum(oItem)
      End Select
    Loop

    If FullNum.StartsWith(Separator) Then FullNum = FullNum.Substring(Separator.Length)

    Return FullNum
  End Function

  ''' <summary>
  ''' ReplaceRomanNumerals reaches the minutes overload's fUndoRomanNumerals parameter by position.
  ''' </summary>
  Public Function GetOutlineNumFullWithSeparator(ByVal oItem As System.Data.DataRow, Optional ByVal Separator As String = " · ", Optional ByVal ReplaceRomanNumerals As Boolean = True) As String
    If TypeOf oItem Is M2Common.DB_1_0.AgendaItemRow Then
      Return GetOutlineNumFullWithSeparator(CType(oItem, M2Common.DB_1_0.AgendaItemRow), Separator, ReplaceRomanNumerals)
    ElseIf TypeOf oItem Is M2Common.DB_1_0.MinutesItemRow Then
      Return GetOutlineNumFullWithSeparator(CType(oItem, M2Common.DB_1_0.MinutesItemRow), Separator, ReplaceRomanNumerals)
    End If
    Return String.Empty
  End Function
  Public Function GetOutlineNumFullWithSeparator(ByVal oItem As M2Common.DB_1_0.AgendaItemRow, Optional ByVal Separator As String = " · ", Optional ByVal ReplaceRomanNumerals As Boolean = True) As String
    ' Inner levels always use "."; Separator is only the trailing text after a non-empty path, as
    ' in "2.B.3 · ".
    Dim strNum As String = GetOutlineNumFull(oItem, ".", ReplaceRomanNumerals)

    If strNum.Length > 0 Then strNum &= Separator
    Return strNum
  End Function
  Public Function GetOutlineNumFullWithSeparator(ByVal oItem As M2Common.DB_1_0.MinutesItemRow, Optional ByVal Separator As String = " · ", Optional ByVal ReplaceRomanNumerals As Boolean = True) As String
    Dim strNum As String = GetOutlineNumFull(oItem, ".", ReplaceRomanNumerals)

    If strNum.Length > 0 Then strNum &= Separator
    Return strNum
  End Function

  ''' <summary>
  ''' Counts the row and each of its ancestors, so a root row is 1 and its child is 2. Nothing,
  ''' deleted or detached rows give 0, which GetOutlineFormat maps to OutlineFormat.None.
  ''' </summary>
  Public Function GetLevel(ByVal oItem As M2Common.DB_1_0.AgendaItemRow) As Integer
    Dim iLevel As Integer = 0

    ' This check rejects deleted and detached rows before the climb reads the parent relation,
    ' since ADO.NET throws when a deleted row's values are read.
    If oItem Is Nothing OrElse oItem.RowState = DataRowState.Deleted OrElse oItem.RowState = DataRowState.Detached Then Return 0

    Do Until oItem Is Nothing
      iLevel += 1
      oItem = oItem.AgendaItemRowParent
    Loop
    Return iLevel
  End Function
  Public Function GetLevel(ByVal oItem As M2Common.DB_1_0.MinutesItemRow) As Integer
    Dim iLevel As Integer = 0

    If oItem Is Nothing OrElse oItem.RowState = DataRowState.Deleted OrElse oItem.RowState = DataRowState.Detached Then Return 0

    Do Until oItem Is Nothing
      iLevel += 1
      oItem = oItem.MinutesItemRowParent
    Loop
    Return iLevel
  End Function

  ''' <summary>
  ''' Returns an item's displayed number. It starts from the base position that the DataSet's Util
  ''' computes, then adds the count carried over from an earlier cousin group when the parent does
  ''' not restart numbering.
  ''' </summary>
  Public Function GetPosition(ByVal oItem As M2Common.DB_1_0.MinutesItemRow) As Integer
    If oItem Is Nothing OrElse oItem.DoNotNumber Then Return 0

    Dim Position As Integer = GetDB(oItem).Util.MinutesItemComputePosition(oItem)

    ' Type-90 rows and root rows keep the base value unchanged.
    If oItem.MinutesItemTypeID = 90 Then Return Position
    If oItem.IsParentItemIDNull Then Return Position

    Dim oParent As M2Common.DB_1_0.MinutesItemRow = oItem.MinutesItemRowParent
    If oParent Is Nothing Then Return Position
    ' The Then branch is empty, so execution continues only when the parent is unnumbered or
    ' continues numbering. Any other parent restarts its children at the base value.
    If oParent.DoNotNumber OrElse oParent.ContinuousNumbering Then
    Else
      Return Position
    End If

    ' Walks the older uncles in the order Util returns them, stopping at the first uncle that has
    ' a cousin or that is numbered without continuous numbering. That cousin's full position,
    ' computed recursively, is then added. Example: a cousin at 3 and a base of 2 give 5.
    Dim OlderUncles() As DB_1_0.MinutesItemRow = GetDB(oItem).Util.MinutesItemGetOlderUncles(oItem)
    Dim Cousin As DB_1_0.MinutesItemRow = Nothing
    Dim Uncle As DB_1_0.MinutesItemRow = Nothing
    For Each Uncle In OlderUncles

      Cousin = GetDB(oItem).Util.MinutesItemGetCousin(Uncle)
      If Not Cousin Is Nothing OrElse _
      Not (Uncle.DoNotNumber OrElse Uncle.ContinuousNumbering) Then
        Exit For
      End If
    Next
    ' Cousin is Nothing here when the list was empty or when the walk stopped at a numbered,
    ' non-continuous uncle with no cousin.
    If Cousin Is Nothing Then Return Position
    Position = GetPosition(Cousin) + Position
    Return Position
  End Function

  ''' <summary>
  ''' Mirrors the minutes overload above, using the agenda helpers on Util.
  ''' </summary>
  Public Function GetPosition(ByVal oItem As M2Common.DB_1_0.AgendaItemRow) As Integer
    If oItem Is Nothing OrElse oItem.DoNotNumber Then Return 0

    Dim Position As Integer = GetDB(oItem).Util.AgendaItemComputePosition(oItem)

    If oItem.MinutesItemTypeID = 90 Then Return Position
    If oItem.IsParentItemIDNull Then Return Position

    Dim oParent As M2Common.DB_1_0.AgendaItemRow = oItem.AgendaItemRowParent
    If oParent Is Nothing Then Return Position
    If oParent.DoNotNumber OrElse oParent.ContinuousNumbering Then
    Else
      Return Position
    End If

    Dim OlderUncles() As DB_1_0.AgendaItemRow = GetDB(oItem).Util.AgendaItemGetOlderUncles(oItem)
    Dim Cousin As DB_1_0.AgendaItemRow = Nothing
    Dim Uncle As DB_1_0.AgendaItemRow = Nothing
    For Each Uncle In OlderUncles

      Cousin = GetDB(oItem).Util.AgendaItemGetCousin(Uncle)
      If Not Cousin Is Nothing OrElse _
      Not (Uncle.DoNotNumber OrElse Uncle.ContinuousNumbering) Then
        Exit For
      End If
    Next
    If Cousin Is Nothing Then Return Position
    Position = GetPosition(Cousin) + Position
    Return Position
  End Function

  ''' <summary>
  ''' None and any unlisted value fall back to plain digits; GetOutlineNum checks for None before
  ''' calling, so it never receives a label for None.
  ''' </summary>
  Public Function NumToOutlineFormat(ByVal Number As Integer, ByVal Format As OutlineFormat) As String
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
  ''' Builds the numeral by counting each symbol and each subtractive pair, writing pairs as digit
  ''' placeholders, and then expanding them. Example: 1994 yields M=1, CM=1, XC=1 and IV=1, which
  ''' becomes "MCMXCIV".
  ''' </summary>
  Public Function NumToRoman(ByVal Number As Integer, ByVal bUpperCase As Boolean) As String
    'M = 1000, D = 500, C = 100, L = 50, X = 10, V = 5, I = 1
    'Roman notation can handle numbers from 1 - 3,999.  Highest Roman is 3999 = "MMMCMXCIX"
    Dim Roman As String
    Dim M As Integer
    Dim CM As Integer
    Dim D As Integer
    Dim CD As Integer
    Dim C As Integer
    Dim XC As Integer
    Dim L As Integer
    Dim XL As Integer
    Dim X As Integer
    Dim IX As Integer
    Dim V As Integer
    Dim IV As Integer
    Dim I As Integer

    ' Values from 1 to 3998 pass through unchanged, and zero or negative inputs return an empty
    ' string.
    Number = (Number Mod 3999) + Int(Number / 3999)
    If Number < 1 Then Return String.Empty

    Roman = String.Empty
    'Thousands
    M = Int((Number Mod 5000) / (1000))

    'Hundreds.  900 is written as "CM", 400 as "CD"
    If Int((Number Mod 1000) / (900)) = 1 Then
      CM = 1 : D = 0
    Else
      D = Int((Number Mod 1000) / (500))
    End If
    ' Values 900–999 also leave a remainder of 400–499 mod 500, so an existing CM suppresses CD
    ' and C is forced to 0. Example: 994 mod 500 is 494, which would otherwise add "CD".
    If Int((Number Mod 500) / (400)) = 1 Then
      If CM = 0 Then CD = 1
      C = 0
    Else
      C = Int((Number Mod 500) / (100))
    End If

    'Tens.  90 is written as "XC", 40 as "XL"
    If Int((Number Mod 100) / (90)) = 1 Then
      ' Uses the same scheme as the hundreds: 90–99 sets XC and clears L.
      XC = 1 : L = 0
    Else
      L = Int((Number Mod 100) / (50))
    End If
    ' Any value in the 90s also leaves 40–49 mod 50, so XC suppresses XL and X is forced to 0.
    If Int((Number Mod 50) / (40)) = 1 Then
      If XC = 0 Then XL = 1
      X = 0
    Else
      X = Int((Number Mod 50) / (10))
    End If

    'Ones.  9 is written as "IX", 4 as "IV"
    If Int((Number Mod 10) / (9)) = 1 Then
      IX = 1 : V = 0
    Else
      V = Int((Number Mod 10) / (5))
    End If
    If Int((Number Mod 5) / (4)) = 1 Then
      If IX = 0 Then IV = 1
      I = 0
    Else
      I = Int((Number Mod 5) / (1))
    End If

    'Digits mark the subtractive pairs
    Roman = Roman.PadRight(Roman.Length + M, "M"c)
    Roman = Roman.PadRight(Roman.Length + CM, "6"c)
    Roman = Roman.PadRight(Roman.Length + D, "D"c)
    Roman = Roman.PadRight(Roman.Length + CD, "5"c)
    Roman = Roman.PadRight(Roman.Length + C, "C"c)
    Roman = Roman.PadRight(Roman.Length + XC, "4"c)
    Roman = Roman.PadRight(Roman.Length + L, "L"c)
    Roman = Roman.PadRight(Roman.Length + XL, "3"c)
    Roman = Roman.PadRight(Roman.Length + X, "X"c)
    Roman = Roman.PadRight(Roman.Length + IX, "2"c)
    Roman = Roman.PadRight(Roman.Length + V, "V"c)
    Roman = Roman.PadRight(Roman.Length + IV, "1"c)
    Roman = Roman.PadRight(Roman.Length + I, "I"c)
    'Replace the digits with the subtractive pairs
    Roman = Roman.Replace("1", "IV")
    Roman = Roman.Replace("2", "IX")
    Roman = Roman.Replace("3", "XL")
    Roman = Roman.Replace("4", "XC")
    Roman = Roman.Replace("5", "CD")
    Roman = Roman.Replace("6", "CM")

    ' Lowering happens last, after the uppercase pairs have been substituted.
    If Not bUpperCase Then Roman = Roman.ToLower

    Return Roman
  End Function

  ''' <summary>
  ''' Produces column-style labels of at most two letters: 1 gives A, 26 gives Z, 27 gives AA, and
  ''' 52 gives AZ.
  ''' </summary>
  Public Function NumToLetter(ByVal Number As Integer, ByVal bUpperCase As Boolean) As String
    ' Values from 1 to 674 pass through unchanged, and zero or negative inputs return an empty
    ' string.
    Number = (Number Mod 675) + Int(Number / 675)
    If Number < 1 Then Return String.Empty

    Dim AChar As Integer = Asc("A")
    Dim NumLetters As Integer = 26
    Dim OutNumber As String
    Dim ThirdNum As Integer  'Last Letter
    Dim SecondNum As Integer  'Letter before the last

    OutNumber = String.Empty

    ' SecondNum counts the whole 26s and ThirdNum holds the remainder. A zero remainder borrows
    ' one 26, so 52 becomes 1 and 26, giving "AZ" rather than a lone "B".
    SecondNum = Int((Number Mod (NumLetters ^ 2)) / (NumLetters ^ 1))
    ThirdNum = Int((Number Mod (NumLetters ^ 1)) / (1))
    If ThirdNum = 0 Then SecondNum -= 1 : ThirdNum = NumLetters

    ' A zero SecondNum leaves a single letter.
    If SecondNum > 0 Then
      OutNumber &= Chr(SecondNum + AChar - 1)
    End If
    If ThirdNum > 0 Then
      OutNumber &= Chr(ThirdNum + AChar - 1)
    End If

    If Not bUpperCase Then OutNumber = OutNumber.ToLower

    Return OutNumber
  End Function
  ''' <summary>
  ''' Acts as the inverse of NumToLetter for one or two letters: "AB" gives 26×1 + 2 = 28. Empty
  ''' text, Nothing, digits or any failure return Integer.MinValue instead of throwing, because the
  ''' catch below swallows every exception.
  ''' </summary>
  Public Function LetterToNum(ByVal Number As String) As Integer
    Try
      Dim Length, i As Integer
      Dim ThisLetter As Char

      Number = Number.ToUpper
      For Each ThisLetter In Number
        ' Char.IsLetter also accepts letters outside A–Z; the single-letter table rejects them,
        ' and that throw ends in the same catch.
        If Not Char.IsLetter(ThisLetter) Then Throw New Exception("Invalid Number Format")
      Next

      Length = Number.Length

      If Length = 1 Then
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
      ElseIf Length > 1 Then
        Dim Letter As String
        Dim Next1, Next2 As Integer
        Dim NumLetters As Integer
        NumLetters = 26
        Next1 = 1
        ' Each leading letter multiplies the running product by 26 times its own value, and the
        ' last letter is added after the loop.
        For i = 0 To Length - 2
          Letter = Number.Substring(i, 1)
          Next1 = Next1 * (NumLetters * LetterToNum(Letter))
        Next
        Letter = Number.Substring(Number.Length - 1, 1)
        Next2 = LetterToNum(Letter)
        Return Next1 + Next2
      Else
        Return Integer.MinValue
      End If
    Catch ex As Exception
      Return Integer.MinValue
    End Try

  End Function

  ''' <summary>
  ''' Any other row type gives 0.
  ''' </summary>
  Public Function GetSortNum(ByVal oItem As System.Data.DataRow, Optional ByVal SameTypeOnly As Boolean = False) As Integer
    If TypeOf oItem Is M2Common.DB_1_0.AgendaItemRow Then
      Return GetSortNum(CType(oItem, M2Common.DB_1_0.AgendaItemRow), SameTypeOnly)
    ElseIf TypeOf oItem Is M2Common.DB_1_0.MinutesItemRow Then
      Return GetSortNum(CType(oItem, M2Common.DB_1_0.MinutesItemRow), SameTypeOnly)
    End If
    Return 0
  End Function
  Public Function GetSortNum(ByVal oItem As M2Common.DB_1_0.AgendaItemRow, Optional ByVal SameTypeOnly As Boolean = False) As Integer
    Dim fFound As Boolean
    ' Starts the recursive search at the root level of the item's agenda, with fFound initially
    ' False.
    Return GetSortNum(GetDB(oItem), Nothing, oItem, fFound, SameTypeOnly)
  End Function
  ''' <summary>
  ''' Counts in depth-first pre-order, adding 1 for each visited row (or only rows of the target's
  ''' type when fSameTypeOnly), target included. Once fFound is set, every level stops. Example:
  ''' roots A (children A1, A2) and B; for B the count runs A=1, A1=2, A2=3, B=4. An unreached
  ''' target returns the total counted.
  ''' </summary>
  Private Function GetSortNum(ByVal ds As M2Common.DB, ByVal oItem As M2Common.DB_1_0.AgendaItemRow, ByVal oFindAgendaItem As M2Common.DB_1_0.AgendaItemRow, _
  ByRef fFound As Boolean, ByVal fSameTypeOnly As Boolean) As Integer
    Dim Num As Integer = 0
    Dim SiblingItems() As M2Common.DB_1_0.AgendaItemRow
    If oItem Is Nothing Then
      SiblingItems = DirectCast(ds, DB_1_0).AgendaItem.Select("AgendaID = " & oFindAgendaItem.AgendaID & " AND ParentItemID Is Null", "ItemNum")
    Else
      ' Children are selected by ParentItemID alone; the AgendaID scope applies only at the root
      ' level.
      SiblingItems = DirectCast(ds, DB_1_0).AgendaItem.Select("ParentItemID = " & oItem.AgendaItemID, "ItemNum")
    End If
    For Each oSiblingItem As M2Common.DB_1_0.AgendaItemRow In SiblingItems

      If Not fSameTypeOnly OrElse oSiblingItem.MinutesItemTypeID = oFindAgendaItem.MinutesItemTypeID Then Num += 1

      ' The search stops at the target, so the target's own descendants are never visited or
      ' counted.
      If oSiblingItem.AgendaItemID = oFindAgendaItem.AgendaItemID Then
        fFound = True
        Exit For
      Else
        Num += GetSortNum(ds, oSiblingItem, oFindAgendaItem, fFound, fSameTypeOnly)
        If fFound Then Exit For
      End If
    Next
    Return Num
  End Function

  Public Function GetSortNum(ByVal oItem As M2Common.DB_1_0.MinutesItemRow, Optional ByVal SameTypeOnly As Boolean = False) As Integer
    Dim fFound As Boolean
    Return GetSortNum(GetDB(oItem), Nothing, oItem, fFound, SameTypeOnly)
  End Function
  ''' <summary>
  ''' Mirrors the agenda version above, scoping the root level by MinutesID.
  ''' </summary>
  Private Function GetSortNum(ByVal ds As M2Common.DB, ByVal oItem As M2Common.DB_1_0.MinutesItemRow, ByVal oFindMinutesItem As M2Common.DB_1_0.MinutesItemRow, _
  ByRef fFound As Boolean, ByVal fSameTypeOnly As Boolean) As Integer
    Dim Num As Integer = 0
    Dim SiblingItems() As M2Common.DB_1_0.MinutesItemRow
    If oItem Is Nothing Then
      SiblingItems = DirectCast(ds, DB_1_0).MinutesItem.Select("MinutesID = " & oFindMinutesItem.MinutesID & " AND ParentItemID Is Null", "ItemNum")
    Else
      SiblingItems = DirectCast(ds, DB_1_0).MinutesItem.Select("ParentItemID = " & oItem.MinutesItemID, "ItemNum")
    End If
    For Each oSiblingItem As M2Common.DB_1_0.MinutesItemRow In SiblingItems

      If Not fSameTypeOnly OrElse oSiblingItem.MinutesItemTypeID = oFindMinutesItem.MinutesItemTypeID Then Num += 1

      If oSiblingItem.MinutesItemID = oFindMinutesItem.MinutesItemID Then
        fFound = True
        Exit For
      Else
        Num += GetSortNum(ds, oSiblingItem, oFindMinutesItem, fFound, fSameTypeOnly)
        If fFound Then Exit For
      End If
    Next
    Return Num
  End Function

  Private Function GetDB(ByVal oRow As System.Data.DataRow) As M2Common.DB
    ' The row's table must belong to a DataSet of type M2Common.DB, or DirectCast throws
    ' InvalidCastException.
    Return DirectCast(oRow.Table.DataSet, M2Common.DB)
  End Function

  ''' <summary>
  ''' Builds a column name such as "PageNumBoard" or "PageNumPublicAppendix": a Board, Public or Staff agenda,
  ''' its minutes and that version as the Minutes Maker opens it (Board, Public, Staff) share one name; the full
  ''' versions keep plain "PageNum" or "PageNumAppendix", and any other document type throws.
  ''' </summary>
  Public Function GetPageNumColName(ByVal iVersion As M2Common.TemplateSetDocType, Optional ByVal Appendix As Boolean = False) As String
    Dim strVersion As String = "PageNum"

    Select Case iVersion
      Case M2Common.TemplateSetDocType.BoardMeetingPacket, M2Common.TemplateSetDocType.CurrentBoardMeeting, M2Common.TemplateSetDocType.AgendaBoard, M2Common.TemplateSetDocType.MinutesBoard, M2Common.TemplateSetDocType.Board
        strVersion &= "Board"
      Case M2Common.TemplateSetDocType.PublicMeetingPacket, M2Common.TemplateSetDocType.CurrentPublicMeeting, M2Common.TemplateSetDocType.AgendaPublic, M2Common.TemplateSetDocType.MinutesPublic, M2Common.TemplateSetDocType.Public
        strVersion &= "Public"
      Case M2Common.TemplateSetDocType.StaffMeetingPacket, M2Common.TemplateSetDocType.CurrentStaffMeeting, M2Common.TemplateSetDocType.AgendaStaff, M2Common.TemplateSetDocType.MinutesStaff, M2Common.TemplateSetDocType.Staff
        strVersion &= "Staff"
      ' Listing these cases with an empty body keeps them out of Case Else, so they reach the
      ' Appendix step with the bare prefix.
      Case M2Common.TemplateSetDocType.BoardMinutes, M2Common.TemplateSetDocType.CurrentBoardMinutes, M2Common.TemplateSetDocType.AgendaFull, M2Common.TemplateSetDocType.MinutesFull, M2Common.TemplateSetDocType.Full
      Case Else
        Throw New Exception("Invalid document version to get Page # column name.")
    End Select

    ' The suffix is appended after the version, giving for example "PageNumStaffAppendix".
    If Appendix Then
      strVersion &= "Appendix"
    End If

    Return strVersion
  End Function

  ''' <summary>
  ''' Accepts "rgb(r,g,b)", "#RRGGBB", "#AARRGGBB" or a color name. Alpha stays 255 unless the
  ''' eight-digit form supplies it, and the hex forms match what ColorToHexString writes.
  ''' </summary>
  Public Function ColorFromString(ByVal str As String) As Drawing.Color
    Dim list() As String = str.Split(","c)
    Dim AByte As Byte = 255, RByte, GByte, BByte As Byte
    ' Any string with exactly two commas takes this branch. Parts are parsed as decimal and
    ' narrowed to Byte, so values over 255 or non-numeric parts throw.
    If list.Length = 3 Then
      ' rgb(255,255,0)
      list(0) = list(0).Replace("rgb(", "")
      list(2) = list(2).Replace(")", "")

      RByte = System.Convert.ToInt32(list(0))
      GByte = System.Convert.ToInt32(list(1))
      BByte = System.Convert.ToInt32(list(2))
    ElseIf str.StartsWith("#") AndAlso str.Length = 7 Then
      'html hex
      RByte = Byte.Parse(str.Substring(1, 2), System.Globalization.NumberStyles.HexNumber)
      GByte = Byte.Parse(str.Substring(3, 2), System.Globalization.NumberStyles.HexNumber)
      BByte = Byte.Parse(str.Substring(5, 2), System.Globalization.NumberStyles.HexNumber)
    ElseIf str.StartsWith("#") AndAlso str.Length = 9 Then
      'html hex
      AByte = Byte.Parse(str.Substring(1, 2), System.Globalization.NumberStyles.HexNumber)
      RByte = Byte.Parse(str.Substring(3, 2), System.Globalization.NumberStyles.HexNumber)
      GByte = Byte.Parse(str.Substring(5, 2), System.Globalization.NumberStyles.HexNumber)
      BByte = Byte.Parse(str.Substring(7, 2), System.Globalization.NumberStyles.HexNumber)
    Else
      Return System.Drawing.Color.FromName(str)
    End If
    Return System.Drawing.Color.FromArgb(AByte, RByte, GByte, BByte)
  End Function

  Public Function ColorToHexString(ByVal oColor As Drawing.Color) As String
    If oColor.IsEmpty Then
      Return ""
    ElseIf oColor.A < 255 Then
      ' ToString("X") drops leading zeros, so each byte is padded back to two digits (5 becomes
      ' "05"). Example: alpha 128 with red gives "#80FF0000", while opaque red gives "#FF0000".
      Return "#" & _
      oColor.A.ToString("X").PadLeft(2, "0"c) & _
      oColor.R.ToString("X").PadLeft(2, "0"c) & _
      oColor.G.ToString("X").PadLeft(2, "0"c) & _
      oColor.B.ToString("X").PadLeft(2, "0"c)
    Else
      Return "#" & _
      oColor.R.ToString("X").PadLeft(2, "0"c) & _
      oColor.G.ToString("X").PadLeft(2, "0"c) & _
      oColor.B.ToString("X").PadLeft(2, "0"c)
    End If
  End Function

End Module
