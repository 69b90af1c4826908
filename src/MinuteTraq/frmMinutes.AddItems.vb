
' Adding items to the outline, which the tools, AutoFill and the agenda-to-minutes copy call and no
' piece declares: the minutes' items through the OutlineInserter that frmAgenda shares.
Partial Class frmMinutes

    ''' <summary>
    ''' Each call builds a fresh inserter over dsMain.MinutesItem, tied to the current
    ''' moRecord.MinutesID and treeMain, with GetNode and UpdateTreeItem as its callbacks. Every
    ''' helper below goes through it, so moRecord must be set before any of them runs.
    ''' </summary>
    Private Function OutlineItems() As OutlineInserter(Of M2Common.DB_1_0.MinutesItemRow)
        Return New OutlineInserter(Of M2Common.DB_1_0.MinutesItemRow)(dsMain.MinutesItem, "MinutesItemID", "MinutesID", moRecord.MinutesID, treeMain, AddressOf GetNode, AddressOf UpdateTreeItem)
    End Function

    ''' <summary>
    ''' Hands the title, parent, type and number straight to the inserter without an enterEdit
    ''' argument, so the inserter's own choice about entering edit applies.
    ''' </summary>
    Private Function NewOutlineRow(ByVal title As String, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemType As M2Common.MinutesItemType, ByVal itemNum As Integer) As M2Common.DB_1_0.MinutesItemRow
        Return OutlineItems.NewRow(title, parent, itemType, itemNum)
    End Function

    ''' <summary>
    ''' Starts editing the row's node through the inserter, which finds that node with the GetNode
    ''' callback.
    ''' </summary>
    Private Sub BeginEditNode(ByVal row As M2Common.DB_1_0.MinutesItemRow)
        OutlineItems.BeginEdit(row)
    End Sub

    ''' <summary>
    ''' Statements and motions pass enterEdit on to NewRow, so a caller can add several rows in a
    ''' row without opening an editor for each one.
    ''' </summary>
    Private Function AddStatement(ByVal title As String, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemNum As Integer, Optional ByVal enterEdit As Boolean = True) As M2Common.DB_1_0.MinutesItemRow
        Return OutlineItems.NewRow(title, parent, M2Common.MinutesItemType.Statement, itemNum, enterEdit)
    End Function

    Private Function AddMotion(ByVal title As String, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemNum As Integer, Optional ByVal enterEdit As Boolean = True) As M2Common.DB_1_0.MinutesItemRow
        Return OutlineItems.NewRow(title, parent, M2Common.MinutesItemType.Motion, itemNum, enterEdit)
    End Function

    ''' <summary>A section; itemType 0 (or Nothing) gives a plain Section, else the given type (such as ConsentAgenda).</summary>
    Private Function AddSection(ByVal title As String, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemType As Integer, ByVal itemNum As Integer) As M2Common.DB_1_0.MinutesItemRow
        ' An itemType of 0, which is also the value of an Integer passed as Nothing, gives
        ' Section. Any other number is cast to MinutesItemType; passing ConsentAgenda's value, for
        ' example, gives a ConsentAgenda row.
        Return OutlineItems.NewRow(title, parent, If(itemType = 0, M2Common.MinutesItemType.Section, CType(itemType, M2Common.MinutesItemType)), itemNum)
    End Function

    Private Function AddConsentAgenda(ByVal title As String, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemType As Integer, ByVal itemNum As Integer) As M2Common.DB_1_0.MinutesItemRow
        Return OutlineItems.NewRow(title, parent, M2Common.MinutesItemType.ConsentAgenda, itemNum)
    End Function

    ''' <summary>
    ''' Roll calls take the inserter's default for entering edit, as sections do.
    ''' </summary>
    Private Function AddRollCall(ByVal title As String, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemNum As Integer) As M2Common.DB_1_0.MinutesItemRow
        Return OutlineItems.NewRow(title, parent, M2Common.MinutesItemType.RollCall, itemNum)
    End Function

    ' Items that stand for a record; Nothing without one.
    Private Function AddResolution(ByVal source As M2Common.DB_1_0.ResolutionRow, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemNum As Integer) As M2Common.DB_1_0.MinutesItemRow
        ' One AddRecord call serves every record kind here; the type of the source row picks what
        ' the new item stands for.
        Return OutlineItems.AddRecord(source, parent, itemNum)
    End Function

    Private Function AddPublicHearing(ByVal source As M2Common.DB_1_0.PublicHearingRow, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemNum As Integer) As M2Common.DB_1_0.MinutesItemRow
        Return OutlineItems.AddRecord(source, parent, itemNum)
    End Function

    Private Function AddMinutes(ByVal source As M2Common.DB_1_0.MinutesRow, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemNum As Integer) As M2Common.DB_1_0.MinutesItemRow
        Return OutlineItems.AddRecord(source, parent, itemNum)
    End Function

    Private Function AddCommunication(ByVal source As M2Common.DB_1_0.CommunicationRow, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemNum As Integer) As M2Common.DB_1_0.MinutesItemRow
        Return OutlineItems.AddRecord(source, parent, itemNum)
    End Function

    Private Function AddAttachment(ByVal source As M2Common.DB_1_0.AttachmentRow, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemNum As Integer) As M2Common.DB_1_0.MinutesItemRow
        Return OutlineItems.AddRecord(source, parent, itemNum)
    End Function

    ''' <summary>
    ''' The inserter puts the item under parent at the given position.
    ''' </summary>
    Private Sub SetPositionAssigned(ByVal item As M2Common.DB_1_0.MinutesItemRow, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal position As Short)
        OutlineItems.SetPosition(item, parent, position)
    End Sub

    ''' <summary>
    ''' Selection also goes through the inserter, which owns the mapping from rows to tree nodes.
    ''' </summary>
    Private Sub SelectItem(ByVal item As M2Common.DB_1_0.MinutesItemRow)
        OutlineItems.SelectItem(item)
    End Sub

    Private Sub AddGridRowsToTree(ByVal rows As IEnumerable, ByVal dropNode As Infragistics.Win.UltraWinTree.UltraTreeNode, ByVal position As MTCUtil.DropLinePositionEnum)
        ' The lambda turns a tree node into its minutes item, wrapped by
        ' AgendaItemWrapperUtil.AsMinutesItem, so the inserter can read the drop target in the
        ' same way it does for agendas.
        OutlineItems.AddGridRows(rows, dropNode, position, Function(node) AgendaItemWrapperUtil.AsMinutesItem(GetMinutesItem(node)))
    End Sub

    ''' <summary>A section or consent agenda copied from an agenda item: its type and number, and its speaker sign-up policy and default flag.</summary>
    Private Function AddSection(ByVal title As String, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal source As M2Common.DB_1_0.AgendaItemRow) As M2Common.DB_1_0.MinutesItemRow
        ' The new row's type is the agenda row's MinutesItemTypeID cast to MinutesItemType, and
        ' its number is the agenda row's ItemNum. The row must exist before the speaker fields can
        ' be copied onto it.
        Dim oNew = OutlineItems.NewRow(title, parent, CType(source.MinutesItemTypeID, M2Common.MinutesItemType), source.ItemNum)
        ' The speaker sign-up policy and its default flag are read and written through
        ' FieldsWithoutSchema, not as typed columns.
        MinuteTraqMisc.FieldsWithoutSchema.SetSpeakerSignupPolicy(oNew, MinuteTraqMisc.FieldsWithoutSchema.GetSpeakerSignupPolicy(source))
        MinuteTraqMisc.FieldsWithoutSchema.SetIsSpeakerSignupDefault(oNew, MinuteTraqMisc.FieldsWithoutSchema.GetIsSpeakerSignupDefault(source))
        Return oNew
    End Function

    Private Function AddConsentAgenda(ByVal title As String, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal source As M2Common.DB_1_0.AgendaItemRow) As M2Common.DB_1_0.MinutesItemRow
        ' Only ItemNum is taken from the agenda row; the type is fixed and the title comes from
        ' the caller.
        Return OutlineItems.NewRow(title, parent, M2Common.MinutesItemType.ConsentAgenda, source.ItemNum)
    End Function

    Private Function AddPublicSpeaker(ByVal source As M2Common.DB_1_0.SpeakerSignupRow, ByVal parent As M2Common.DB_1_0.MinutesItemRow, ByVal itemNum As Integer) As M2Common.DB_1_0.MinutesItemRow
        Return OutlineItems.AddRecord(source, parent, itemNum)
    End Function

    ''' <summary>
    ''' The minutes item under parent that matches an agenda item: same type and, with SameTitle,
    ''' the same title; Nothing when there is none.
    ''' </summary>
    Private Function FindMatch(ByVal source As M2Common.DB_1_0.AgendaItemRow, ByVal parent As M2Common.DB_1_0.MinutesItemRow, Optional ByVal SameTitle As Boolean = False) As M2Common.DB_1_0.MinutesItemRow
        ' With MinutesID 12 and an agenda item of type 3, the filter reads "MinutesID = 12 AND
        ' MinutesItemTypeID = 3". SameTitle appends an AND clause on Title, with the title quoted
        ' by SQLStr.
        Dim criteria As String = "MinutesID = " & moRecord.MinutesID & " AND MinutesItemTypeID = " & source.MinutesItemTypeID
        If SameTitle Then criteria &= " AND Title = " & M2Common.Util.SQLStr(source.Title)
        ' Children applies the filter to the rows under parent, and FirstOrDefault returns Nothing
        ' when none matches.
        Return OutlineItems.Children(criteria, parent).FirstOrDefault
    End Function

End Class
