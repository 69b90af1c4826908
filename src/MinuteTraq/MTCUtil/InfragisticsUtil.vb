' Stateless helpers for Infragistics WinForms controls: they look up and toggle toolbar tools,
' fill value lists, combos and CSV boxes from data, find, refresh, size and print-configure grid
' rows, and search trees. The TableToValueList overloads funnel into the one taking a
' ValueListItemsCollection, which expands brace templates into display text; the combo and CSV box
' versions wrap the reload in BeginUpdate/EndUpdate and restore the prior Value. Save helpers
' return indices or keys that the matching restore helper takes back. Option Compare Text makes =
' and <> string comparisons here case-insensitive, while StartsWith and Contains keep their own
' case-sensitive rules.
Option Compare Text
Imports MinuteTraq.GarnoDor
Imports System.Drawing.Printing
Imports MinuteTraq.Drawing
Imports System.IO
Imports System.Text.RegularExpressions
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Shared
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinListView
Imports MinuteTraq.Win.Cache
Imports M2Common
Imports M2Common.Model.Abstraction
Namespace MTCUtil
Public Module InfragisticsUtil
    ''' <summary>
    ''' Written as an extension so it can be called on a Nothing collection: the call binds
    ''' statically, and a Nothing reference short-circuits the test before Count is read.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function IsNullOrEmpty([collectionObject] As Infragistics.Shared.SubObjectsCollectionBase) As Boolean
        Return collectionObject Is Nothing OrElse collectionObject.Count = 0
    End Function
    ''' <summary>
    ''' Measures how much room sText takes in the label's own font, using the label's text when
    ''' Util.Empty reports sText empty. With singleLine the layout width is 100000 pixels, so
    ''' MeasureString effectively never wraps. Otherwise the text wraps at the label's current
    ''' Width, and the returned height grows with the line count.
    ''' </summary>
    Public Function MeasureText(  _
       ByVal oLabel As Label, _
       Optional ByVal sText As String = "", _
       Optional ByVal singleLine As Boolean = False _
       ) As SizeF
        Dim sizF As SizeF
        Dim grfLabel As Graphics
        Dim fntLabel As Font
        If Util.Empty(sText) Then sText = oLabel.Text
        grfLabel = oLabel.CreateGraphics
        fntLabel = oLabel.Font
        sizF = grfLabel.MeasureString(sText, fntLabel, IIf(singleLine, 100000, oLabel.Width))
        ' Only the Graphics is disposed here; the font belongs to the label and must stay alive.
        grfLabel.Dispose()
        Return sizF
    End Function
    ''' <summary>
    ''' UltraLabel variant: the font comes from the Appearance FontData when that sets a size, and
    ''' from the control otherwise. A measureWidth of 0 means wrap at the label width when WrapText
    ''' is on and measure as one line (Integer.MaxValue) when it is off. Any other value is used as
    ''' given, so a caller can measure for a width the label does not have yet.
    ''' </summary>
    Public Function MeasureText(ByVal oLabel As UltraLabel, Optional ByVal sText As String = "", Optional ByVal measureWidth As Integer = 0) As SizeF
        Dim sizF As SizeF
        Dim grfLabel As Graphics
        Dim fntLabel As Font
        If Util.Empty(sText) Then sText = oLabel.Text
        grfLabel = oLabel.CreateGraphics
        ' A FontData size of 0 means the appearance sets no size, and the Font constructor rejects
        ' a size of 0, so the control's font is used instead.
        If oLabel.Appearance.FontData.SizeInPoints = 0 Then
            fntLabel = oLabel.Font
        Else
            ' The control's font name is the fallback for a FontData that sets a size but no name.
            fntLabel = InfragisticsUtil.ToSystemFont(oLabel.Appearance.FontData, oLabel.Font.Name)
        End If
        If measureWidth = 0 Then measureWidth = IIf(oLabel.WrapText, oLabel.Width, Integer.MaxValue)
        sizF = grfLabel.MeasureString(sText, fntLabel, measureWidth)
        grfLabel.Dispose()
        ' The font built by ToSystemFont is owned here and disposed. The control's own font, used
        ' when the size is 0, is left alone. This test repeats the earlier one so the two branches
        ' stay paired.
        If oLabel.Appearance.FontData.SizeInPoints <> 0 Then fntLabel.Dispose()
        Return sizF
    End Function
    Public Function ToSystemFont(ByVal oFontData As FontData) As Font
        ' The name and size carry over, along with bold, italic and underline from FontData.
        Return ToSystemFont(oFontData, oFontData.Name)
    End Function
    ''' <summary>
    ''' Each FontData flag that is explicitly DefaultableBoolean.True sets the matching FontStyle
    ''' bit, and False and Default both leave it off. For example, Bold=True and Underline=True give
    ''' FontStyle.Bold Or FontStyle.Underline.
    ''' </summary>
    Private Function ToSystemFont(ByVal oFontData As FontData, ByVal sDefaultName As String) As Font
        Dim style As FontStyle = FontStyle.Regular
        If oFontData.Bold = DefaultableBoolean.True Then style = style Or FontStyle.Bold
        If oFontData.Italic = DefaultableBoolean.True Then style = style Or FontStyle.Italic
        If oFontData.Underline = DefaultableBoolean.True Then style = style Or FontStyle.Underline
        Return New Font(If(String.IsNullOrEmpty(oFontData.Name), sDefaultName, oFontData.Name), oFontData.SizeInPoints, style)
    End Function
    ''' <summary>
    ''' Only a StateButtonTool carries a checked state, so any other tool, including a plain
    ''' ButtonTool, reports False.
    ''' </summary>
    Public Function IsChecked(tool As ToolBase) As Boolean
        If TypeOf tool Is StateButtonTool Then Return CType(tool, StateButtonTool).Checked Else Return False
    End Function
    ''' <summary>
    ''' The tool is looked up by key with no existence check, so a missing key behaves as the Tools
    ''' indexer does.
    ''' </summary>
    Public Function IsChecked(ByVal tb As UltraToolbarsManager, ByVal Key As String) As Boolean
        Return IsChecked(tb.Tools.Item(Key))
    End Function
    ''' <summary>
    ''' With Silent, a missing key returns Nothing instead of reaching the indexer. The indexer
    ''' result is converted implicitly to the declared return type, so a key naming a different kind
    ''' of tool fails at that conversion. The other Get...Tool functions below follow the same
    ''' pattern.
    ''' </summary>
    Public Function GetButtonTool(ByVal tb As UltraToolbarsManager, ByVal Key As String, Optional ByVal Silent As Boolean = False) As ButtonTool
        If Silent AndAlso (tb.Tools.IndexOf(Key) < 0) Then
            Return Nothing
        Else
            Return tb.Tools.Item(Key)
        End If
    End Function
    ''' <summary>
    ''' Unlike the other getters, a key that exists but names something other than a StateButtonTool
    ''' returns Nothing rather than failing a conversion. This lets SetCheckTool treat a missing
    ''' tool and a tool of the wrong kind alike.
    ''' </summary>
    Public Function GetCheckTool(ByVal tb As UltraToolbarsManager, ByVal Key As String, Optional ByVal Silent As Boolean = False) As StateButtonTool
        If Silent AndAlso (tb.Tools.IndexOf(Key) < 0) Then
            Return Nothing
        Else
            Dim tool As ToolBase
            tool = tb.Tools.Item(Key)
            If TypeOf tool Is StateButtonTool Then
                Return CType(tool, StateButtonTool)
            Else
                Return Nothing
            End If
        End If
    End Function
    ''' <summary>
    ''' Sets a state button's checked state by key. A missing key or a non-state tool is ignored,
    ''' and On Error Resume Next carries on past any error raised while reading or setting the
    ''' state.
    ''' </summary>
    Public Sub SetCheckTool(ByVal tb As UltraToolbarsManager, ByVal Key As String, ByVal Checked As Boolean)
        On Error Resume Next
        Dim oTool As StateButtonTool = GetCheckTool(tb, Key, True)
        If oTool Is Nothing Then Exit Sub
        ' InitializeChecked is called only when the state actually differs, so repeating a call
        ' with the same value does nothing.
        If oTool.Checked <> Checked Then
            oTool.InitializeChecked(Checked)
        End If
    End Sub
    Public Function GetPopupTool(ByVal tb As UltraToolbarsManager, ByVal Key As String, Optional ByVal Silent As Boolean = False) As PopupMenuTool
        If Silent AndAlso (tb.Tools.IndexOf(Key) < 0) Then
            Return Nothing
        Else
            Return tb.Tools.Item(Key)
        End If
    End Function
    Public Function GetFontListTool(ByVal tb As UltraToolbarsManager, ByVal Key As String, Optional ByVal Silent As Boolean = False) As FontListTool
        If Silent AndAlso (tb.Tools.IndexOf(Key) < 0) Then
            Return Nothing
        Else
            Return tb.Tools.Item(Key)
        End If
    End Function
    Public Function GetColorPickerTool(ByVal tb As UltraToolbarsManager, ByVal Key As String, Optional ByVal Silent As Boolean = False) As PopupColorPickerTool
        If Silent AndAlso (tb.Tools.IndexOf(Key) < 0) Then
            Return Nothing
        Else
            Return tb.Tools.Item(Key)
        End If
    End Function
    Public Function GetComboTool(ByVal tb As UltraToolbarsManager, ByVal Key As String, Optional ByVal Silent As Boolean = False) As ComboBoxTool
        If Silent AndAlso (tb.Tools.IndexOf(Key) < 0) Then
            Return Nothing
        Else
            Return tb.Tools.Item(Key)
        End If
    End Function
    Public Function GetListTool(ByVal tb As UltraToolbarsManager, ByVal Key As String, Optional ByVal Silent As Boolean = False) As ListTool
        If Silent AndAlso (tb.Tools.IndexOf(Key) < 0) Then
            Return Nothing
        Else
            Return tb.Tools.Item(Key)
        End If
    End Function
    Public Function GetTextBoxTool(ByVal tb As UltraToolbarsManager, ByVal Key As String, Optional ByVal Silent As Boolean = False) As TextBoxTool
        If Silent AndAlso (tb.Tools.IndexOf(Key) < 0) Then
            Return Nothing
        Else
            Return tb.Tools.Item(Key)
        End If
    End Function
    Public Function GetLabelTool(ByVal tb As UltraToolbarsManager, ByVal Key As String, Optional ByVal Silent As Boolean = False) As LabelTool
        If Silent AndAlso (tb.Tools.IndexOf(Key) < 0) Then
            Return Nothing
        Else
            Return tb.Tools.Item(Key)
        End If
    End Function
    ''' <summary>
    ''' Enables the popup as soon as one child tool is both visible and enabled after resolution,
    ''' and disables it otherwise. A popup with no tools, or with only hidden or disabled ones, ends
    ''' up disabled.
    ''' </summary>
    Public Sub DisableIfNoUsableTools(ByVal oPopup As PopupMenuTool)
        Dim enumTools As ToolEnumerator
        Dim oTool As ToolBase
        enumTools = oPopup.Tools.GetEnumerator
        While enumTools.MoveNext
            oTool = enumTools.Current
            If oTool.VisibleResolved AndAlso oTool.EnabledResolved Then
                oPopup.SharedProps.Enabled = True
                Exit Sub
            End If
        End While
        oPopup.SharedProps.Enabled = False
    End Sub
    ''' <summary>
    ''' Adds the item unless an existing item already shows the same display text. The check is on
    ''' text, not value, so of two values with the same text only the first is kept. Under Option
    ''' Compare Text the match ignores case, so "Open" blocks "OPEN".
    ''' </summary>
    Public Sub AddDistinct(ByVal oList As ValueList, ByVal sText As String, ByVal oValue As Object)
        Dim lp As Integer
        For lp = 0 To oList.ValueListItems.Count - 1
            If oList.ValueListItems.Item(lp).DisplayText = sText Then Exit Sub
        Next
        oList.ValueListItems.Add(oValue, sText)
    End Sub
    ''' <summary>
    ''' Returns the key of the tool selected in the named option set. It returns Nothing when the
    ''' set does not exist or nothing is selected in it.
    ''' </summary>
    Public Function SelectedTool(ByVal tb As UltraToolbarsManager, ByVal OptionSet As String) As String
        With tb.OptionSets
            If .Exists(OptionSet) Then
                With tb.OptionSets.Item(OptionSet)
                    If .SelectedTool Is Nothing Then
                        Return Nothing
                    Else
                        Return .SelectedTool.Key
                    End If
                End With
            Else
                Return Nothing
            End If
        End With
    End Function
    ''' <summary>
    ''' Enables or disables the tools named in a comma-separated list, with each entry trimmed. An
    ''' entry beginning with "SET:" names an option set, and every tool in that set is updated
    ''' through ToolbarUpdateSet. For example, "Save, SET: Align ,Print" updates the tools Save and
    ''' Print and the option set Align. The prefix test uses String.StartsWith, which is
    ''' case-sensitive, so "set:Align" is looked up as a tool name. Names not found among the tools
    ''' are skipped without error.
    ''' </summary>
    Public Sub ToolbarUpdate(ByVal tb As UltraToolbarsManager, ByVal ToolNamesCSV As String, ByVal Enabled As Boolean)
        Dim sNames() As String
        Dim sName As String
        Dim oTool As ToolBase
        sNames = ToolNamesCSV.Split(","c)
        For Each sName In sNames
            sName = sName.Trim
            If sName.StartsWith("SET:") Then
                ToolbarUpdateSet(tb, sName.Substring(4).Trim, Enabled)
            ElseIf tb.Tools.Exists(sName) Then
                oTool = tb.Tools.Item(sName)
                ' Enabled is written only when it changes, so an unchanged tool does not have its
                ' shared properties set again.
                If oTool.SharedProps.Enabled <> Enabled Then
                    oTool.SharedProps.Enabled = Enabled
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sets Enabled on every tool of the option set, writing only where the value differs. Unlike
    ''' the names in ToolbarUpdate, SetName is not checked with Exists first, so an unknown set is
    ''' left to the OptionSets indexer.
    ''' </summary>
    Public Sub ToolbarUpdateSet(ByVal tb As UltraToolbarsManager, ByVal SetName As String, ByVal Enabled As Boolean)
        Dim enumTools As ToolEnumerator
        Dim oTool As ToolBase
        enumTools = tb.OptionSets.Item(SetName).Tools.GetEnumerator
        While enumTools.MoveNext
            oTool = enumTools.Current
            If oTool.SharedProps.Enabled <> Enabled Then
                oTool.SharedProps.Enabled = Enabled
            End If
        End While
    End Sub
    ''' <summary>
    ''' Hit-tests the mouse position against the grid's UI elements. A click with any button on an
    ''' element with no selectable item clears the active row and the row selection. With the right
    ''' button, or any button when AnyButton is set, the row or cell under the pointer becomes
    ''' active. The selection is replaced by that row only when the row is not already selected, so
    ''' right-clicking inside a multi-row selection keeps the selection intact.
    ''' </summary>
    Public Sub Grid_MouseDown(ByVal grid As UltraGrid, ByVal e As MouseEventArgs, Optional ByVal AnyButton As Boolean = False)
        Dim pntMouse As System.Drawing.Point
        Dim uiMouse As UIElement
        pntMouse = New System.Drawing.Point(e.X, e.Y)
        uiMouse = grid.DisplayLayout.UIElement.ElementFromPoint(pntMouse)
        If uiMouse.SelectableItem Is Nothing Then
            grid.ActiveRow = Nothing
            grid.Selected.Rows.Clear()
        ElseIf AnyButton OrElse (e.Button = Windows.Forms.MouseButtons.Right) Then
            If uiMouse.SelectableItem Is Nothing Then
                grid.ActiveRow = Nothing
                grid.Selected.Rows.Clear()
            ElseIf TypeOf uiMouse.SelectableItem Is UltraGridRow Then
                grid.ActiveRow = uiMouse.SelectableItem
                If grid.ActiveRow IsNot Nothing AndAlso Not grid.ActiveRow.Selected Then
                    grid.Selected.Rows.Clear()
                    grid.ActiveRow.Selected = True
                End If
            ElseIf TypeOf uiMouse.SelectableItem Is UltraGridCell Then
                ' For a cell, its row is activated first and then the cell itself, so ActiveRow
                ' and ActiveCell agree.
                grid.ActiveRow = CType(uiMouse.SelectableItem, UltraGridCell).Row
                grid.ActiveCell = uiMouse.SelectableItem
                If grid.ActiveRow IsNot Nothing AndAlso Not grid.ActiveRow.Selected Then
                    grid.Selected.Rows.Clear()
                    grid.ActiveRow.Selected = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the wider of the combo's own Width and its widest item text, measured with
    ''' TextRenderer in the combo's font; no padding is added. For a combo 120 pixels wide whose
    ''' item texts measure 80 and 150, the result is 150. With no items, the result is the combo's
    ''' width.
    ''' </summary>
    Public Function DropDownWidth(ByVal myCombo As Controls.ComboTextBox) As Integer
        ' These are declared as Object, so the comparison below between the Integer Width and the
        ' measured widths is late-bound.
        Dim decMaxWidth As Object
        Dim decTemp As Object
        Dim ctlCombo As Controls.ComboTextBox
        Dim myItm As ValueListItem

        decMaxWidth = myCombo.Width
        decTemp = 0

        ctlCombo = myCombo
        For Each myItm In ctlCombo.Items
            decTemp = TextRenderer.MeasureText(myItm.DisplayText, ctlCombo.Font).Width

            If decTemp > decMaxWidth Then
                decMaxWidth = decTemp
            End If
        Next
        Return decMaxWidth
    End Function
    ''' <summary>
    ''' Keeps the active row inside the selection: when rows are selected but the active row is not
    ''' one of them, the first selected row becomes active. With no selection, or no active row,
    ''' nothing changes.
    ''' </summary>
    Public Sub Grid_AfterSelectChange(ByVal grid As UltraGrid, ByVal e As AfterSelectChangeEventArgs)
        If grid.Selected.Rows.Count = 0 Then
        ElseIf grid.ActiveRow IsNot Nothing AndAlso Not grid.ActiveRow.Selected Then
            grid.ActiveRow = grid.Selected.Rows(0)
        End If
    End Sub
    ''' <summary>
    ''' Captures the index of the first row shown in the active scroll region and the index of the
    ''' active row, using 0 for either when it is absent. The indices refer to the grid's top-level
    ''' Rows collection and are what Grid_RestoreGridScroll takes after a reload.
    ''' </summary>
    Public Sub Grid_SaveGridScroll(ByVal grid As UltraGrid, ByRef iScroll As Integer, ByRef iActive As Integer)
        If grid.ActiveRowScrollRegion.FirstRow IsNot Nothing Then
            iScroll = grid.ActiveRowScrollRegion.FirstRow.Index
        Else
            iScroll = 0
        End If
        If grid.ActiveRow IsNot Nothing Then
            iActive = grid.ActiveRow.Index
        Else
            iActive = 0
        End If
    End Sub
    Public Sub Grid_RestoreGridScroll(ByVal grid As UltraGrid, ByVal iScroll As Integer, ByVal iActive As Integer)
        ' Restores only when rows exist. Each saved index is capped at Rows.Count and then moved
        ' forward to the first row that is not hidden. For example, with 20 rows and row 5 hidden,
        ' a saved 5 restores to row 6. A saved 25 is capped to 20; no row exists at index 20 or
        ' above, so GetNextVisibleRow yields 0 and the grid returns to its first row.
        If grid.Rows.Count > 0 Then
            If iScroll > grid.Rows.Count Then iScroll = grid.Rows.Count
            If iActive > grid.Rows.Count Then iActive = grid.Rows.Count
            iScroll = GetNextVisibleRow(grid, iScroll)
            grid.ActiveRowScrollRegion.FirstRow = grid.Rows(iScroll)
            iActive = GetNextVisibleRow(grid, iActive)
            grid.ActiveRow = grid.Rows(iActive)
            ' The restored active row is also marked selected, so Grid_SelectedRow returns it.
            grid.ActiveRow.Selected = True
        End If
    End Sub
    ''' <summary>
    ''' Tree counterpart of Grid_SaveGridScroll, keyed by node Key instead of index.
    ''' Tree_RestoreTreeScroll searches the whole tree for these keys, so the nodes may be rebuilt
    ''' in a different order. An absent top node or active node gives "".
    ''' </summary>
    Public Sub Tree_SaveTreeScroll(ByVal tree As UltraTree, ByRef sTopNodeKey As String, ByRef sActiveNodeKey As String)
        If tree.TopNode IsNot Nothing Then
            sTopNodeKey = tree.TopNode.Key
        Else
            sTopNodeKey = ""
        End If
        If tree.ActiveNode IsNot Nothing Then
            sActiveNodeKey = tree.ActiveNode.Key
        Else
            sActiveNodeKey = ""
        End If
    End Sub
    ''' <summary>
    ''' Each saved key is looked up anywhere in the tree. A key that is no longer found leaves the
    ''' current top node or active node as it is. The ByRef parameters are only read, never changed.
    ''' </summary>
    Public Sub Tree_RestoreTreeScroll(ByVal tree As UltraTree, ByRef sTopNodeKey As String, ByRef sActiveNodeKey As String)
        Dim oTopNode As UltraTreeNode
        Dim oActiveNode As UltraTreeNode
        oTopNode = Tree_FindNode(tree.Nodes, sTopNodeKey)
        oActiveNode = Tree_FindNode(tree.Nodes, sActiveNodeKey)
        If oTopNode IsNot Nothing Then tree.TopNode = oTopNode
        If oActiveNode IsNot Nothing Then tree.ActiveNode = oActiveNode
    End Sub
    ''' <summary>
    ''' Depth-first search for a node key. The collection indexer is tried first; when it throws for
    ''' a key missing at this level, each child's Nodes collection is searched in turn and the first
    ''' hit is returned. Nothing comes back when no level has the key, and each visited collection
    ''' without the key costs one caught exception.
    ''' </summary>
    Public Function Tree_FindNode( _
       ByVal oNodes As Infragistics.Win.UltraWinTree.TreeNodesCollection, _
       ByVal sKey As String _
       ) As UltraTreeNode
        Dim oResult As UltraTreeNode
        Dim enumNode As NodeEnumerator
        Try
            Return oNodes.Item(sKey)
        Catch ex As Exception
            enumNode = oNodes.GetEnumerator
            Do While enumNode.MoveNext
                oResult = Tree_FindNode(enumNode.Current.Nodes, sKey)
                If oResult Is Nothing Then
                    'keep going
                Else
                    Return oResult
                End If
            Loop
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the first index from iStart upward whose row is not hidden after resolution. When
    ''' there is none, the loop ends without a Return, and a Visual Basic function then yields the
    ''' Integer default, 0.
    ''' </summary>
    Private Function GetNextVisibleRow(ByVal grid As UltraGrid, ByVal iStart As Integer) As Integer
        Do While iStart < grid.Rows.Count
            If Not grid.Rows(iStart).HiddenResolved Then Return iStart
            iStart = iStart + 1
        Loop
    End Function
    ''' <summary>
    ''' Looks the column up by name in the first band; the overload below does the row scan.
    ''' </summary>
    Public Function Grid_FindRow(ByVal grid As UltraGrid, ByVal ColName As String, ByVal Val As String) As UltraGridRow
        Return Grid_FindRow(grid.DisplayLayout.Bands.Item(0).Columns.Item(ColName), Val)
    End Function
    ''' <summary>
    ''' Walks the grid's data rows and returns the first row whose cell in col is not DBNull and
    ''' equals Val, or Nothing if none does. The = on the cell's Object value is late-bound. With a
    ''' string column under Option Compare Text, "abc" matches "ABC"; a numeric value is compared
    ''' after conversion, so Val "7" matches a cell holding 7.
    ''' </summary>
    Public Function Grid_FindRow(ByVal col As UltraGridColumn, ByVal Val As String) As UltraGridRow
        Dim row As UltraGridRow
        For Each row In col.Band.Layout.Grid.Rows.GetRowEnumerator(GridRowType.DataRow, Nothing, Nothing)
            If Not IsDBNull(row.Cells.Item(col).Value) AndAlso row.Cells.Item(col).Value = Val Then Return row
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Fills a CSVBox's text with the DisplayText column of the rows that pass Filter. Rows are
    ''' ordered by Sort or, when Util.Empty reports Sort empty, by DisplayText itself. Rows in the
    ''' Deleted state are skipped, and CSVBox.DefaultDelimiter is placed before a value only once
    ''' sVal already holds text. The table must have exactly one primary key column.
    ''' </summary>
    Public Sub TableToDelimitedValue(ByVal CSVBox As Controls.CSVBox, ByVal Table As DataTable, ByVal DisplayText As String, Optional ByVal Filter As String = Nothing, Optional ByVal Sort As String = Nothing)
        Dim oRow As DataRow
        Dim sVal As String
        If Table.PrimaryKey.Length <> 1 Then Throw New Exception("This function can only be called on tables with exactly on column as the primary key.")
        sVal = String.Empty
        If Util.Empty(Sort) Then Sort = DisplayText
        For Each oRow In Table.Select(Filter, Sort)
            If oRow.RowState <> DataRowState.Deleted Then
                If Not Util.Empty(sVal) Then sVal = sVal & CSVBox.DefaultDelimiter
                sVal = sVal & oRow(DisplayText)
            End If
        Next
        CSVBox.Text = sVal
    End Sub
    ''' <summary>
    ''' Extension on a ValueListItemsCollection. Each member of the enum T is added with the boxed
    ''' enum value as its data and its name as its display text, in the order Enum.GetValues returns
    ''' them, which is sorted by underlying value. Existing items are kept, and T must be an enum
    ''' type or GetValues throws.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Sub EnumToValueList(Of T)(Items As Infragistics.Win.ValueListItemsCollection)

        ' grab our enum, and iterate over it
        For Each item As T In [Enum].GetValues(GetType(T))

            ' add each items
            Items.Add(item, item.ToString)

        Next

    End Sub
    ''' <summary>
    ''' Uses the table's single primary key column for the item values; any other key shape throws
    ''' before the list is touched.
    ''' </summary>
    Public Sub TableToValueList(ByVal Items As ValueList, ByVal Table As DataTable, ByVal DisplayText As String, Optional ByVal Filter As String = Nothing, Optional ByVal Sort As String = Nothing)
        If Table.PrimaryKey.Length <> 1 Then Throw New Exception("This function can only be called on tables with exactly on column as the primary key.")
        TableToValueList(Items, Table.PrimaryKey(0), DisplayText, Filter, Sort)
    End Sub
    ''' <summary>
    ''' Replaces the ValueList's items (fAppend is False) through the items-collection overload,
    ''' with no appearance and no distinct check.
    ''' </summary>
    Public Sub TableToValueList(ByVal Items As ValueList, ByVal ValueColumn As DataColumn, ByVal DisplayText As String, Optional ByVal Filter As String = Nothing, Optional ByVal Sort As String = Nothing)
        TableToValueList(Items.ValueListItems, ValueColumn, DisplayText, Filter, Sort, Nothing, False)
    End Sub
    ''' <summary>
    ''' CSVBox variant keyed on the single primary key column; the overload below uses that column
    ''' only to reach its table.
    ''' </summary>
    Public Sub TableToValueList(ByVal CSVBox As Controls.CSVBox, ByVal Table As DataTable, ByVal DisplayText As String, Optional ByVal Filter As String = Nothing, Optional ByVal Sort As String = Nothing)
        If Table.PrimaryKey.Length <> 1 Then Throw New Exception("This function can only be called on tables with exactly on column as the primary key.")
        TableToValueList(CSVBox, Table.PrimaryKey(0), DisplayText, Filter, Sort)
    End Sub
    ''' <summary>
    ''' Reloads the CSVBox list with DisplayText values only: ValueColumn is used just to reach its
    ''' table, and no data value is stored per item. The current Value is read before the list is
    ''' cleared and written back afterwards, and then ParseAndValidate runs against the new list.
    ''' EndUpdate sits in Finally, so a failing Select or Add still ends the update.
    ''' </summary>
    Public Sub TableToValueList(ByVal CSVBox As Controls.CSVBox, ByVal ValueColumn As DataColumn, ByVal DisplayText As String, Optional ByVal Filter As String = Nothing, Optional ByVal Sort As String = Nothing)
        Dim oRow As DataRow, myVal As Object
        Try
            CSVBox.BeginUpdate()
            myVal = CSVBox.Value
            CSVBox.ListBox.Items.Clear()
            If Util.Empty(Sort) Then Sort = DisplayText
            For Each oRow In ValueColumn.Table.Select(Filter, Sort)
                CSVBox.ListBox.Items.Add(oRow(DisplayText))
            Next
            CSVBox.Value = myVal
            CSVBox.ParseAndValidate()
        Finally
            CSVBox.EndUpdate()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the active rows first and then appends the inactive ones, so inactive entries follow
    ''' all active ones and are drawn in italics on a grey background. The table needs a boolean
    ''' Inactive column because both passes filter on it. A caller's Filter is joined with AND:
    ''' "Type=2" becomes "Type=2 AND Inactive=False" and "Type=2 AND Inactive=True".
    ''' </summary>
    Public Sub TableToValueListWithInactive(ByVal Combo As Controls.ComboTextBox, ByVal Table As DataTable, ByVal DisplayText As String, Optional ByVal Filter As String = Nothing)
        Dim filterActive As String
        Dim filterInactive As String
        Dim inactiveAppearance As Appearance

        ' One Appearance instance is created per call and shared by every inactive item, so a
        ' later change to it changes all of them.
        inactiveAppearance = New Appearance
        inactiveAppearance.BackColor = Color.FromArgb(210, 214, 217)
        inactiveAppearance.ForeColor = Color.FromArgb(0, 0, 0)
        inactiveAppearance.FontData.Italic = DefaultableBoolean.True

        If Filter Is Nothing Then
            filterActive = "Inactive=False"
            filterInactive = "Inactive=True"
        Else
            filterActive = Filter & " AND Inactive=False"
            filterInactive = Filter & " AND Inactive=True"
        End If

        ' The first pass clears the combo because fAppend defaults to False; the second pass
        ' passes True so it appends instead of wiping the active items.
        TableToValueList(Combo, Table, DisplayText, filterActive)
        TableToValueList(Combo, Table, DisplayText, filterInactive, DisplayText, inactiveAppearance, True)
    End Sub
    ''' <summary>
    ''' Combo variant keyed on the table's single primary key column; any other key shape throws.
    ''' </summary>
    Public Sub TableToValueList(ByVal Combo As Controls.ComboTextBox, ByVal Table As DataTable, ByVal DisplayText As String, Optional ByVal Filter As String = Nothing, Optional ByVal Sort As String = Nothing, Optional ByVal oAppearance As Appearance = Nothing, Optional ByVal fAppend As Boolean = False)
        If Table.PrimaryKey.Length <> 1 Then Throw New Exception("This function can only be called on tables with exactly on column as the primary key.")
        TableToValueList(Combo, Table.PrimaryKey(0), DisplayText, Filter, Sort, oAppearance, fAppend)
    End Sub
    ''' <summary>
    ''' Reloads a ComboTextBox while keeping its selection. The current Value is saved, the items
    ''' are rebuilt through the items-collection overload, then Value is written back and
    ''' DoAutoComplete runs. BeginUpdate is paired with EndUpdate in Finally.
    ''' </summary>
    Public Sub TableToValueList(ByVal Combo As Controls.ComboTextBox, ByVal ValueColumn As DataColumn, ByVal DisplayText As String, Optional ByVal Filter As String = Nothing, Optional ByVal Sort As String = Nothing, Optional ByVal oAppearance As Appearance = Nothing, Optional ByVal fAppend As Boolean = False)
        Dim oVal As Object

        Try
            Combo.BeginUpdate()
            oVal = Combo.Value
            TableToValueList(Combo.Items, ValueColumn, DisplayText, Filter, Sort, oAppearance, fAppend)
            Combo.Value = oVal
            Combo.DoAutoComplete()
        Finally
            Combo.EndUpdate()
        End Try
    End Sub
    ''' <summary>
    ''' Builds value list items from the rows of ValueColumn's table. Each item's data value is the
    ''' row's ValueColumn value, and its display text comes from DisplayText. DisplayText is either
    ''' a plain column name or a template with {Column} or {Column:format} placeholders. A plain
    ''' name is wrapped in braces and also becomes the default Sort, while a template leaves Sort as
    ''' given. Without fAppend the collection is cleared first. With DistinctValuesOnly, a row whose
    ''' value is already present, from earlier rows or an earlier append, is skipped.
    ''' </summary>
    Public Sub TableToValueList(ByVal Items As ValueListItemsCollection, ByVal ValueColumn As DataColumn, ByVal DisplayText As String, Optional ByVal Filter As String = Nothing, Optional ByVal Sort As String = Nothing, Optional ByVal oAppearance As Appearance = Nothing, Optional ByVal fAppend As Boolean = False, Optional ByVal DistinctValuesOnly As Boolean = False)
        Dim ovalueListItem As ValueListItem
        Dim oTable As DataTable
        Dim oRows() As DataRow
        Dim oRow As DataRow
        Dim myText As String, myStart As Integer, myEnd As Integer, myColon As Integer, myCol As String, myVal As String

        oTable = ValueColumn.Table
        ' Only a Sort of Nothing triggers this default; any other Sort is passed to Select as
        ' given.
        If (Sort Is Nothing) AndAlso (DisplayText.IndexOf("{") < 0) Then Sort = DisplayText
        If DisplayText.IndexOf("{") < 0 Then DisplayText = "{" & DisplayText & "}"
        oRows = oTable.Select(Filter, Sort)
        If Not fAppend Then Items.Clear()
        For Each oRow In oRows
            myText = DisplayText
            myStart = myText.IndexOf("{")
            ' Each pass replaces one placeholder. For "{Name} ({Amount:N2})" the first brace is at
            ' 0 and its "}" at 5, and no colon lies before it, so the column is "Name". The search
            ' then resumes just past the inserted value and finds "{Amount:N2}". That placeholder
            ' is split at the colon into column "Amount" and format string "N2", and its value is
            ' formatted with String.Format("{0:N2}", ...).
            Do While myStart >= 0
                ' Find end of matching
                myEnd = myText.IndexOf("}", myStart)
                ' A "{" with no later "}" takes the rest of the text as its placeholder.
                If myEnd < myStart Then myEnd = myText.Length - 1
                ' Find colon between start and end of matching (if exists)
                myColon = myText.IndexOf(":", myStart)
                If myColon < myStart OrElse myColon > myEnd Then myColon = myEnd
                myCol = myText.Substring(myStart + 1, myColon - myStart - 1)
                If myColon < myEnd Then
                    myVal = String.Format("{0:" & myText.Substring(myColon + 1, myEnd - myColon - 1) & "}", Util.Ne(oRow.Item(myCol), ""))
                Else
                    myVal = Util.Ne(oRow.Item(myCol), "")
                End If
                ' The whole placeholder, braces included, is cut out, and the value is inserted
                ' where it began.
                myText = myText.Remove(myStart, myEnd - myStart + 1)
                myText = myText.Insert(myStart, myVal)
                ' Remove a doubled space left behind by an empty value
                If myVal = "" Then
                    ' For "{First} {Middle} {Last}" with Middle coming out as "", the text becomes
                    ' "Ann  {Last}" with two spaces before the brace. The space at myStart-1 is
                    ' removed, giving "Ann {Last}", and the next search from myStart still finds
                    ' the brace, which has shifted left by one.
                    If myStart - 1 >= 0 AndAlso myStart + 1 <= myText.Length - 1 Then
                        If myText.Substring(myStart - 1, 2) = "  " Then
                            myText = myText.Remove(myStart - 1, 1)
                        End If
                    End If
                End If
                ' The next search starts just past the inserted value, so braces inside a row's
                ' own value are never treated as placeholders.
                myStart = myText.IndexOf("{", myStart + myVal.Length)
            Loop
            ' Trim removes spaces left at either end, for example by an empty first or last
            ' placeholder.
            myText = myText.Trim
            If DistinctValuesOnly Then
                Dim fFound As Boolean
                fFound = False
                ' Every existing DataValue is compared with the row's value, late-bound and
                ' without stopping at the first hit. A duplicate skips the row through Continue
                ' For.
                For lp As Integer = 0 To Items.Count - 1
                    If Items(lp).DataValue = oRow.Item(ValueColumn) Then fFound = True
                Next
                If fFound Then Continue For
            End If
            ovalueListItem = Items.Add(oRow.Item(ValueColumn), myText)
            ' The same Appearance object is assigned to every item added in this call.
            If oAppearance IsNot Nothing Then ovalueListItem.Appearance = oAppearance
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds the combo from a dictionary. Each key becomes an item's data value and
    ''' displaySelector supplies its text, in the dictionary's enumeration order. As in the
    ''' DataTable overloads, the current Value is saved before clearing and restored afterwards,
    ''' followed by DoAutoComplete, all inside BeginUpdate/EndUpdate.
    ''' </summary>
    Public Sub DictionaryToValueList(Of TKey, TVal)(ByVal Combo As Controls.ComboTextBox, values As Generic.Dictionary(Of TKey, TVal), displaySelector As Func(Of TVal, String))

        Try
            Combo.BeginUpdate()

            Dim oVal As Object = Combo.Value
            Combo.Items.Clear()

            ' iterate through values add add them
            For Each item As KeyValuePair(Of TKey, TVal) In values
                Combo.Items.Add(item.Key, displaySelector(item.Value))
            Next

            Combo.Value = oVal
            Combo.DoAutoComplete()
        Finally
            Combo.EndUpdate()
        End Try

    End Sub
    Public Function GetItemCount(ByVal cbo As Controls.ComboTextBox)
        Return cbo.Items.Count
    End Function
    ''' <summary>
    ''' Points the band-0 column at a ValueList that is already registered by name in the layout's
    ''' ValueLists.
    ''' </summary>
    Public Sub Grid_AssignValueList(ByVal grid As UltraGrid, ByVal sColName As String, ByVal sListName As String)
        grid.DisplayLayout.Bands(0).Columns(sColName).ValueList = grid.DisplayLayout.ValueLists(sListName)
    End Sub
    ''' <summary>
    ''' Prepares grid printing: the output is fitted to FitWidth pages across, all pages are
    ''' printed, and orientation follows Landscape. The header carries the print time, Title and a
    ''' page label, separated by tabs. If setting FitWidthToPages throws, PrintRange is still set in
    ''' the Catch, so the range does not depend on it.
    ''' </summary>
    Public Sub Grid_HandlePrintInit(ByVal e As CancelablePrintEventArgs, ByVal Title As String, Optional ByVal Landscape As Boolean = False, Optional ByVal FitWidth As Integer = 1)
        Try
            e.DefaultLogicalPageLayoutInfo.FitWidthToPages = FitWidth
            e.PrintDocument.PrinterSettings.PrintRange = PrintRange.AllPages
        Catch
            e.PrintDocument.PrinterSettings.PrintRange = PrintRange.AllPages
        End Try
        e.PrintDocument.DefaultPageSettings.Landscape = Landscape
        e.DefaultLogicalPageLayoutInfo.PageHeader = Now.ToString("M/d/yyyy h:mm tt") & vbTab & Title & vbTab & "Page <#>"
        ' Margins takes left, right, top and bottom in hundredths of an inch: 0.3 inch at the left
        ' and top, 0.8 inch at the right and bottom.
        e.PrintDocument.DefaultPageSettings.Margins = New Margins(30, 80, 30, 80)
    End Sub
    ''' <summary>
    ''' Sizes the grid to fit its top-level rows: the band-0 header height plus 5 plus each row's
    ''' height, but never below iMinHeight. With a 20-pixel header and three 18-pixel rows, the
    ''' content needs 79, so an iMinHeight of 100 gives 100 and an iMinHeight of 50 gives 79.
    ''' </summary>
    Public Sub Grid_AutoSize(ByVal grid As UltraGrid, ByVal iMinHeight As Integer)
        Dim oRow As UltraGridRow
        Dim height As Integer
        height = grid.DisplayLayout.Bands(0).Header.Height
        height = height + 5
        For Each oRow In grid.Rows
            height = height + oRow.Height
        Next
        grid.Height = Math.Max(iMinHeight, height)
    End Sub
    ''' <summary>
    ''' Finds the first band-0 row whose ColumnName cell matches Value, as Grid_FindRow does, and
    ''' refreshes it with RefreshAction. When no row matches, nothing is refreshed.
    ''' </summary>
    Public Sub Grid_RefreshRow(ByVal grid As UltraGrid, ByVal ColumnName As String, ByVal Value As String, Optional ByVal RefreshAction As RefreshRow = RefreshRow.FireInitializeRow)
        Dim oRow As UltraGridRow
        oRow = Grid_FindRow(grid, ColumnName, Value)
        If oRow IsNot Nothing Then
            oRow.Refresh(RefreshAction, True)
        End If
    End Sub
    ''' <summary>
    ''' Fires InitializeRow again for the row, then moves the row to the place the current sort puts
    ''' it, so values changed during initialization are reflected in its position.
    ''' </summary>
    Public Sub Grid_ReInitializeRow(ByVal Row As UltraGridRow)
        Row.Refresh(RefreshRow.FireInitializeRow, True)
        Row.RefreshSortPosition()
    End Sub
    ''' <summary>
    ''' Fires InitializeRow again for every top-level row, then re-sorts band 0 once at the end
    ''' rather than once per row.
    ''' </summary>
    Public Sub Grid_ReInitializeAll(ByVal grid As UltraGrid)
        Dim enumRow As RowEnumerator
        enumRow = grid.Rows.GetEnumerator
        Do While enumRow.MoveNext
            enumRow.Current.Refresh(RefreshRow.FireInitializeRow, True)
        Loop
        grid.DisplayLayout.Bands(0).SortedColumns.RefreshSort(True)
    End Sub
    ''' <summary>
    ''' Activates the cell at top-level row index Row and column Col, and enters edit mode if the
    ''' cell is not already in it. A row index out of range, or a column missing from the row's
    ''' band, is skipped. Any exception, such as the one from a negative Row, is swallowed.
    ''' </summary>
    Public Sub Grid_EditCell(ByVal grid As UltraGrid, ByVal Row As Integer, ByVal Col As String)
        Try
            If grid.Rows.Count > Row AndAlso grid.Rows(Row).Band.Columns.Contains(Col) Then
                grid.ActiveCell = grid.Rows(Row).Cells(Col)
                If Not grid.ActiveCell.IsInEditMode Then
                    grid.PerformAction(UltraGridAction.EnterEditMode)
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Sets cell values to Nothing: all cells when ColumnNamePrefix is Nothing, otherwise only the
    ''' cells whose column key starts with the prefix, compared case-sensitively by StartsWith.
    ''' </summary>
    Public Sub Grid_ClearRow(ByVal row As UltraGridRow, Optional ByVal ColumnNamePrefix As String = Nothing)
        Dim iter As CellEnumerator
        iter = row.Cells.GetEnumerator
        Do While iter.MoveNext
            If (ColumnNamePrefix Is Nothing) OrElse _
               (iter.Current.Column.Key.StartsWith(ColumnNamePrefix)) Then
                iter.Current.Value = Nothing
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Collapses every expanded top-level group-by row except those whose group value, as text
    ''' through Util.Ne, Util.IsInCSV finds in the Except list. Nested group-by rows are not
    ''' visited.
    ''' </summary>
    Public Sub Grid_CollapseAllGroups(ByVal grid As UltraGrid, Optional ByVal Except As String = Nothing)
        Dim iter As RowEnumerator
        Dim row As UltraGridRow
        Dim val As String
        iter = grid.Rows.GetEnumerator
        Do While iter.MoveNext
            row = iter.Current
            If row.IsGroupByRow AndAlso row.IsExpanded Then
                val = Util.Ne(CType(row, UltraGridGroupByRow).Value, "")
                If Not Util.IsInCSV(Except, val) Then row.Expanded = False
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Only the first top-level row is checked. It is collapsed when it is an expanded group-by row
    ''' described as "Older", a comparison that Option Compare Text makes case-insensitive.
    ''' </summary>
    Public Sub Grid_CollapseOlderGroup(ByVal grid As UltraGrid)
        If grid.Rows.Count = 0 Then Exit Sub
        With grid.Rows.Item(0)
            If .IsGroupByRow AndAlso .IsExpanded Then
                If .Description = "Older" Then .Expanded = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' Returns True only when the first row is a collapsed group-by row described as "Older". An
    ''' empty grid exits without a Return and so yields the Boolean default, False.
    ''' </summary>
    Public Function Grid_CollapseOlderGroupGet(ByVal grid As UltraGrid) As Boolean
        If grid.Rows.Count = 0 Then Exit Function
        With grid.Rows(0)
            If Not .IsGroupByRow Then Return False
            If .Description <> "Older" Then Return False
            Return Not .Expanded
        End With
    End Function
    ''' <summary>
    ''' Applies a saved view's XML layout to the grid without losing the columns that layout does
    ''' not mention. The current layout is cloned first and the saved layout is loaded over it.
    ''' Every band-0 column of the clone that the loaded layout lacks is then added back, with its
    ''' settings copied from the clone. Columns the saved layout does contain keep the saved
    ''' settings.
    ''' </summary>
    Public Sub Grid_LoadView(ByVal oView As M2Common.DB_1_0.SavedViewRow, ByRef gridmain As UltraGrid)

        Dim oldLayout As New UltraGridLayout
        Dim lp As Integer

        oldLayout = gridmain.DisplayLayout.Clone

        ' Encoding.UTF8 keeps any non-ASCII character in the saved layout.
        Dim str2 As New MemoryStream(System.Text.Encoding.UTF8.GetBytes(oView.Layout))

        gridmain.DisplayLayout.LoadFromXml(str2)

        ' Columns are matched by Key, one band-0 column of the clone at a time.
        For lp = 0 To oldLayout.Bands(0).Columns.Count - 1

            Dim fieldname As String = oldLayout.Bands(0).Columns(lp).Key

            ' Reading the column by key is only a probe: a throw means the loaded layout lacks
            ' that column.
            Try
                Dim t As UltraGridColumn = gridmain.DisplayLayout.Bands(0).Columns.Item(fieldname)

            Catch ex As Exception

                ' The re-added column takes its behavior, appearance, data type, sort and filter
                ' settings, width, visibility and value list from the clone, one property at a
                ' time.
                gridmain.DisplayLayout.Bands(0).Columns.Add(fieldname)

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).AllowGroupBy = oldLayout.Bands(0).Columns(fieldname).AllowGroupBy

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).AllowRowFiltering = oldLayout.Bands(0).Columns(fieldname).AllowRowFiltering

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).AllowRowSummaries = oldLayout.Bands(0).Columns(fieldname).AllowRowSummaries

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).AutoCompleteMode = oldLayout.Bands(0).Columns(fieldname).AutoCompleteMode

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).AutoSizeEdit = oldLayout.Bands(0).Columns(fieldname).AutoSizeEdit

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).AutoSizeMode = oldLayout.Bands(0).Columns(fieldname).AutoSizeMode

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).ButtonDisplayStyle = oldLayout.Bands(0).Columns(fieldname).ButtonDisplayStyle

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).CellActivation = oldLayout.Bands(0).Columns(fieldname).CellActivation

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).CellAppearance = oldLayout.Bands(0).Columns(fieldname).CellAppearance

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).DataType = oldLayout.Bands(0).Columns(fieldname).DataType

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).DefaultCellValue = oldLayout.Bands(0).Columns(fieldname).DefaultCellValue

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).FilterCellAppearance = oldLayout.Bands(0).Columns(fieldname).FilterCellAppearance

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).FilterClearButtonVisible = oldLayout.Bands(0).Columns(fieldname).FilterClearButtonVisible

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).FilterComparisonType = oldLayout.Bands(0).Columns(fieldname).FilterComparisonType

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).FilterOperatorLocation = oldLayout.Bands(0).Columns(fieldname).FilterOperatorLocation

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).Format = oldLayout.Bands(0).Columns(fieldname).Format

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).Group = oldLayout.Bands(0).Columns(fieldname).Group

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).GroupByComparer = oldLayout.Bands(0).Columns(fieldname).GroupByComparer

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).GroupByEvaluator = oldLayout.Bands(0).Columns(fieldname).GroupByEvaluator

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).Hidden = oldLayout.Bands(0).Columns(fieldname).Hidden

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).MaskDisplayMode = oldLayout.Bands(0).Columns(fieldname).MaskDisplayMode

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).MinLength = oldLayout.Bands(0).Columns(fieldname).MinLength

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).MinValue = oldLayout.Bands(0).Columns(fieldname).MinValue

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).SortComparer = oldLayout.Bands(0).Columns(fieldname).SortComparer

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).SortComparisonType = oldLayout.Bands(0).Columns(fieldname).SortComparisonType

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).SortIndicator = oldLayout.Bands(0).Columns(fieldname).SortIndicator

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).Style = oldLayout.Bands(0).Columns(fieldname).Style

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).Width = oldLayout.Bands(0).Columns(fieldname).Width

                gridmain.DisplayLayout.Bands(0).Columns(fieldname).ValueList = oldLayout.Bands(0).Columns(fieldname).ValueList


            End Try


        Next

    End Sub
    ''' <summary>
    ''' Returns the active row when it is part of the selection, and otherwise the first selected
    ''' row. With nothing selected it returns Nothing, even if a row is active.
    ''' </summary>
    Public Function Grid_SelectedRow(ByVal grid As UltraGrid) As UltraGridRow
        Dim oRow As UltraGridRow
        If grid.Selected.Rows.Count = 0 Then Return Nothing
        oRow = grid.ActiveRow
        If oRow Is Nothing OrElse Not oRow.Selected Then
            oRow = grid.Selected.Rows(0)
        End If
        Return oRow
    End Function
    ''' <summary>
    ''' Re-applies band 0's current sort; the argument here is False, while Grid_ReInitializeAll
    ''' passes True.
    ''' </summary>
    Public Sub Grid_Resort(ByVal grid As UltraGrid)
        grid.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)
    End Sub
    ''' <summary>
    ''' Re-evaluates filters for every top-level row and for the rows of each of its child bands,
    ''' one level deep; grandchild rows are not visited.
    ''' </summary>
    Public Sub RefreshGridFilters(ByVal grid As UltraGrid)
        Dim oRow As UltraGridRow
        Dim oChildRow As UltraGridRow
        Dim oIter As RowEnumerator
        Dim oBand As UltraGridChildBand
        oIter = grid.Rows.GetEnumerator
        Do While oIter.MoveNext
            oRow = oIter.Current
            oRow.RefreshFilters()
            If oRow.ChildBands IsNot Nothing Then
                For Each oBand In CType(oRow.ChildBands, System.Collections.IEnumerable)
                    Dim childIter As RowEnumerator
                    childIter = oBand.Rows.GetEnumerator
                    Do While childIter.MoveNext
                        oChildRow = childIter.Current
                        oChildRow.RefreshFilters()
                    Loop
                Next
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Right-button counterpart of Grid_MouseDown for trees. A right-click on empty space clears
    ''' the selection and the active node. A right-click on a node makes it the only selected node,
    ''' but only if it was not already selected, so a multi-node selection is kept; the node then
    ''' becomes active. Other buttons are ignored.
    ''' </summary>
    Public Sub Tree_MouseDown(ByVal tree As UltraTree, ByVal e As MouseEventArgs)
        Dim node As UltraTreeNode
        If e.Button = Windows.Forms.MouseButtons.Right Then
            node = tree.GetNodeFromPoint(e.X, e.Y)
            If node Is Nothing Then
                tree.SelectedNodes.Clear()
                tree.ActiveNode = Nothing
            Else
                If Not node.Selected Then
                    tree.SelectedNodes.Clear()
                    node.Selected = True
                End If
                tree.ActiveNode = node
            End If
        End If
    End Sub
    ''' <summary>This recursively searches all nodes in a tree for a matching key and returns the node when found.
    ''' <example>This sample shows how to use this function.
    ''' <code>Dim oNode As UltraTreeNode
    '''
    ''' oNode = InfragisticsUtil.Tree_SearchKeys(Tree, "Firm:8|")
    ''' If oNode Is Nothing Then
    ''' Else
    '''    Tree.ActiveNode = oNode
    '''    Tree.SelectedNodes.Clear
    '''    oNode.Selected = True
    ''' End If
    ''' </code>
    ''' </example>
    ''' <seealso cref="InfragisticsUtil.Tree_SearchKeys" />
    ''' <seealso cref="InfragisticsUtil.Tree_SearchText" />
    ''' </summary>
    Public Function Tree_SearchKeys(ByVal oTree As UltraTree, ByVal Key As String, Optional ByVal oNode As UltraTreeNode = Nothing) As UltraTreeNode
        Dim iNodes As Infragistics.Win.UltraWinTree.TreeNodesCollection
        Dim iNodeEnum As Infragistics.Win.UltraWinTree.NodeEnumerator
        Dim oResult As UltraTreeNode
        If oNode Is Nothing Then
            iNodes = oTree.Nodes
        Else
            iNodes = oNode.Nodes
        End If
        iNodeEnum = iNodes.GetEnumerator
        Do While iNodeEnum.MoveNext
            oNode = iNodeEnum.Current
            ' Keys match by prefix, with a parent tested before its children and the first match
            ' returned at once. String.StartsWith is used, so the match is case-sensitive. In the
            ' documented example, "Firm:8|" matches "Firm:8|Case:2" but not "Firm:80|", because
            ' the trailing "|" ends the prefix.
            If oNode.Key.StartsWith(Key) Then
                Return oNode   ' <><><> unit exit
            Else
                oResult = Tree_SearchKeys(oTree, Key, oNode)
                If oResult IsNot Nothing Then
                    Return oResult    ' <><><> unit exit
                End If
            End If
        Loop
        Return Nothing
    End Function
    ''' <summary>Used to search the tree to find the node which has text that starts with the provided keyword.  It will search the whole tree for the text value assigned to each node looking for a match.
    ''' <example>This example shows how to use this function.
    ''' <code>Dim oNode As UltraTreeNode
    ''' 
    ''' oNode = InfragisticsUtil.Tree_SearchText(Tree, txtGotoText.Text)
    ''' If oNode Is Nothing Then
    '''    Util.PlayWavFileSystem(Util.SystemWavFile.Notify)
    ''' Else
    '''   oNode.BringIntoView()
    '''  Tree.ActiveNode = oNode
    '''  Tree.SelectedNodes.Clear
    '''  oNode.Selected = True
    ''' End If
    ''' </code>
    ''' </example>
    ''' <seealso cref="InfragisticsUtil.Tree_SearchKeys" />
    ''' <seealso cref="InfragisticsUtil.Tree_SearchText" />
    ''' </summary>
    Public Function Tree_SearchText(ByVal oTree As UltraTree, ByVal Text As String, Optional ByVal oNode As UltraTreeNode = Nothing, Optional ByVal Recursive As Boolean = True) As UltraTreeNode
        Dim iNodes As Infragistics.Win.UltraWinTree.TreeNodesCollection
        Dim iNodeEnum As Infragistics.Win.UltraWinTree.NodeEnumerator
        Dim oResult As UltraTreeNode
        If oNode Is Nothing Then
            iNodes = oTree.Nodes
        Else
            iNodes = oNode.Nodes
        End If
        iNodeEnum = iNodes.GetEnumerator
        Do While iNodeEnum.MoveNext
            oNode = iNodeEnum.Current
            ' A node is tested before its children. With Recursive False, only the nodes of the
            ' starting collection are tested. The recursive call passes no Recursive argument and
            ' so always searches deeper, but it is only reached when Recursive is True.
            If oNode.Text.StartsWith(Text) Then
                Return oNode   ' <><><> unit exit
            End If
            If Recursive Then
                oResult = Tree_SearchText(oTree, Text, oNode)
                If oResult IsNot Nothing Then
                    Return oResult    ' <><><> unit exit
                End If
            End If
        Loop
        Return Nothing
    End Function
    ''' <summary>
    ''' Maps a Boolean onto the two explicit DefaultableBoolean values; Default is never returned.
    ''' </summary>
    Public Function CDefBool(ByVal fValue As Boolean) As DefaultableBoolean
        If fValue Then
            Return DefaultableBoolean.True
        Else
            Return DefaultableBoolean.False
        End If
    End Function
    ''' <summary>
    ''' Returns False when no row is active, so having no active row reads the same as having a
    ''' non-data row active, such as a group-by row.
    ''' </summary>
    Public Function IsDataRow(ByVal grid As UltraGrid) As Boolean
        If grid.ActiveRow Is Nothing Then Return False
        Return grid.ActiveRow.IsDataRow
    End Function
    ''' <summary>
    ''' Assigns one tooltip with the given text, image and title to control, passing
    ''' DefaultableBoolean.Default for the last UltraToolTipInfo setting.
    ''' </summary>
    Public Sub SetToolTip(ByVal tipManager As UltraToolTipManager, ByVal control As Control, ByVal Title As String, ByVal Text As String, Optional ByVal Image As ToolTipImage = ToolTipImage.None)
        tipManager.SetUltraToolTip(control, New UltraToolTipInfo(Text, Image, Title, DefaultableBoolean.Default))
    End Sub
    ''' <summary>
    ''' Gives ExtraControl the same tooltip as control, for example a label paired with its editor.
    ''' </summary>
    Public Sub SetToolTip(ByVal tipManager As UltraToolTipManager, ByVal control As Control, ByVal ExtraControl As Control, ByVal Title As String, ByVal Text As String, Optional ByVal Image As ToolTipImage = ToolTipImage.None)
        SetToolTip(tipManager, control, Title, Text, Image)
        SetToolTip(tipManager, ExtraControl, Title, Text, Image)
    End Sub
    ''' <summary>
    ''' Reads an ID from a data row: from the band's first column when ColumnName is Nothing, and
    ''' from the named column otherwise. The cell value is passed through Util.Nz and converted to
    ''' Long. A Nothing row or a non-data row, such as a group-by row, gives 0.
    ''' </summary>
    Public Function GridID(ByVal Row As UltraGridRow, Optional ByVal ColumnName As String = Nothing) As Long
        If Row Is Nothing OrElse Not Row.IsDataRow Then Return 0
        If ColumnName Is Nothing Then Return Util.Nz(Row.Cells(Row.Band.Columns(0)).Value, 0)
        Return Util.Nz(Row.Cells(ColumnName).Value, 0)
    End Function
    ''' <summary>This utility function will set the value for a given grid row - column (combination of column header key name and row header text (usually key for the row).  You can specify an optional flag that will cause an error to be thrown if the column name passed would not be found for the ultra grid's row collector through the infragistics layout.
    '''Calling this routine is identical to just using Row.Cells(sKey).Value = something.  However, this method will also throw an exception if the key is not the collection of cells provided by the row's collection of cells.</summary>
    ''' <param name="oRow">Pass the row you want to set the value for.</param>
    ''' <param name="sKey">This is the column header key name.</param>
    ''' <param name="oValue">This is the value to set the cell value to.</param>
    ''' <param name="fRaiseErrorIfColumnNotFound">Pass true if you want an exception to be thrown when the column key can not be found within the cells collection for the row passed.</param>
    ''' <exception cref="System.Exception">If the column key passed can not be found to be an existing cell, and the fRaiseErrorIfColumnNotFound flag is set to true, then an exception is thrown.</exception>
    ''' <remarks>This function is helpful when writing code to handle a row update.  For instance, you could be populating a grid and bypassing the UltraGrid.set_Value event, and instead be referencing the UltraGridRow object - in this case, instead of writing oRow.Cells("sSomeName").Value = somevalue,
    '''you can write InfragisticsUtil.UltraGrid_SetCellValue(oRow, "sSomeName", somevalue).</remarks>
    Public Sub UltraGrid_SetCellValue(Of T)(ByVal oRow As UltraGridRow, ByVal sKey As String, ByVal oValue As T, Optional ByVal fRaiseErrorIfColumnNotFound As Boolean = False)
        ' Exists is checked first so that a missing key never reaches the Cells indexer; without
        ' the flag set, the call then simply returns.
        If oRow.Cells.Exists(sKey) = False Then
            If fRaiseErrorIfColumnNotFound Then Throw New Exception("The given key was not found for this row")
            Exit Sub
        Else
            ' actually perform the setting of the value
            oRow.Cells(sKey).Value = oValue
        End If
    End Sub
    Public Sub Grid_ExitEditMode(ByVal ParamArray oGrids() As UltraGrid)
        Dim oGrid As UltraGrid
        ' Each grid gets its own Try, so an exception from one grid still lets the rest leave edit
        ' mode.
        For Each oGrid In oGrids
            Try
                oGrid.PerformAction(UltraGridAction.ExitEditMode)
            Catch ex As Exception
                'ignore error since this is just a plan B Effort to ensure we exit the edit mode.
            End Try
        Next
    End Sub
    ''' <summary>
    ''' In every band, hides each column whose key is not in cols and unhides each column whose key
    ''' is. A key listed once applies to matching columns in all bands. Contains here is
    ''' Enumerable.Contains on a string array, so the match is exact and case-sensitive.
    ''' </summary>
    Public Sub HideAllExcept(ByVal grid As UltraGrid, ByVal ParamArray cols() As String)
        Dim iterBand As BandEnumerator
        Dim iterCol As ColumnEnumerator
        iterBand = grid.DisplayLayout.Bands.GetEnumerator
        Do While iterBand.MoveNext
            iterCol = iterBand.Current.Columns.GetEnumerator
            Do While iterCol.MoveNext
                iterCol.Current.Hidden = Not cols.Contains(iterCol.Current.Key)
            Loop
        Loop
    End Sub
    ''' <summary>
    ''' Refills a list tool with user-report entries for the given template type, using templates
    ''' from the cache for a UserReport usage of that type. Each distinct report name they offer, in
    ''' sorted order, becomes one item when a single template offers it. When several templates
    ''' offer it, there is one item per template, suffixed with that template's name. Each item's
    ''' key is the ID of the template's usage row for that report. For example, "Summary" offered by
    ''' templates A and B gives "Summary (A)" and "Summary (B)".
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Sub AddSupplementalReportTemplates(list As UltraWinToolbars.ListTool, type As TemplateType)

        list.ListToolItems.Clear()

        ' The matching templates are put in an array once, because they are enumerated again for
        ' every report name.
        Dim usages As ITemplate() = New TemplateUsage() With {
            .Kind = TemplateKind.UserReport,
            .TemplateType = type
        }.GetTemplatesForUsage(Data.Cache.Template.GetITemplates).ToArray

        For Each reportName In usages.SelectMany(Function(template) template.GetUsableReportNames()).Distinct.OrderBy(Function(name) name)

            ' These are the templates offering this report name; their count decides between one
            ' plain entry and one entry per template.
            Dim reportTemplates As ITemplate() = usages.Where(Function(t) t.GetUsableReportNames.Contains(reportName)).ToArray

            If reportTemplates.Count = 1 Then
                ' Each "&" is doubled so the list shows it literally instead of treating it as a
                ' mnemonic marker.
                list.ListToolItems.Add(reportTemplates(0).GetUsageRow(reportName, Data.Cache.TemplateUsage.GetITemplateUsages).ID.ToString, reportName.Replace("&", "&&"))
            Else
                For Each template In reportTemplates
                    list.ListToolItems.Add(template.GetUsageRow(reportName, Data.Cache.TemplateUsage.GetITemplateUsages).ID.ToString, reportName.Replace("&", "&&") & " (" & DirectCast(template, INamedDataRow).Name & ")")
                Next
            End If

        Next

        ' If there are no user reports, then tell them we have no reports
        If list.ListToolItems.Count = 0 Then
            ' The placeholder item uses its text as its key, so a handler sees "(no reports
            ' available)" instead of a usage ID.
            list.ListToolItems.Add("(no reports available)", "(no reports available)")
        End If


    End Sub
    ''' <summary>
    ''' Shows a column in the given band (0 by default) and applies only the settings supplied:
    ''' headerText when Util.NotNullOrEmpty accepts it, widths above 0, and a position of 0 or more.
    ''' allowEdit chooses between click-to-edit and row-select with no editing. The configured
    ''' column is returned for further setup.
    ''' </summary>
    Public Function SetUltraGridColumn(grid As UltraGrid, column As String, allowEdit As Boolean, Optional headerText As String = "", Optional maxWidth As Integer = 0, Optional position As Integer = -1, Optional band As Integer = 0, Optional minWidth As Integer = 0) As UltraGridColumn

        ' grab our column and set it to visible
        Dim c As UltraGridColumn = grid.DisplayLayout.Bands(band).Columns(column)
        c.Hidden = False

        ' set caption if applicable
        If Util.NotNullOrEmpty(headerText) Then
            c.Header.Caption = headerText
        End If

        ' set max width if applicable
        If maxWidth > 0 Then
            c.MaxWidth = maxWidth
        End If

        ' set min width if applicable
        If minWidth > 0 Then
            c.MinWidth = minWidth
        End If

        ' set the position of the column if requested
        If position > -1 Then
            c.Header.VisiblePosition = position
        End If

        ' if we allow edits on this column, set the click actions accordingly
        If allowEdit = True Then
            c.CellClickAction = CellClickAction.Edit
            c.CellActivation = Activation.AllowEdit
        Else
            c.CellClickAction = CellClickAction.RowSelect
            c.CellActivation = Activation.NoEdit
        End If

        ' return our configured column
        Return c

    End Function


    ''' <summary>
    ''' Take a collection of lookups and return an infragistics value list object to be used on a combobox
    ''' </summary>
    Public Function CreateValueListFromLookups(lookups As IEnumerable(Of MinuteTraqMisc.LookupModels.LookupWithInactive)) As IValueList

        Dim retList As New ValueList

        ' add each of our items to the value list
        For Each l As MinuteTraqMisc.LookupModels.Lookup In lookups
            ' Each item's data value is the lookup object itself and its display text is its Name,
            ' so a combo bound to this list holds a lookup instance as its Value, not an ID. Items
            ' keep the order of lookups.
            retList.ValueListItems.Add(l, l.Name)
        Next

        Return retList

    End Function

End Module
End Namespace
