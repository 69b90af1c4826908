' Converts agenda and minutes records into list, outline and full views. The public extension
' methods on AgendaRow and MinutesRow each pass the row to one of two private generic builders,
' which read it through IAgendaOrMinutes and fill the requested view type. Outline building starts
' at the top-level items and recurses through ToAbstraction. ToAbstraction takes each item's page
' numbers from GetPageNumbers, which calls AddPageNum once per document part and version.
' GetItemsRecursive flattens the item tree so that data files can be collected from every level.
Imports M2Common.Model.Abstraction

Namespace Model.Logic
Public Module AgendaMinutesExtensions

    ''' <summary>
    ''' The New constraint lets one builder create either AgendaListView or MinutesListView and copy
    ''' the same shared fields into it.
    ''' </summary>
    Private Function ToListSummaryView(Of T As {AgendaOrMinutesListView, New})(oAgendaOrMinutes As Abstraction.IAgendaOrMinutes) As T

        Dim oResult As New T
        oResult.ID = oAgendaOrMinutes.ID
        oResult.Documents = oAgendaOrMinutes.GetFiles.ToList
        oResult.Published = oAgendaOrMinutes.Published
        oResult.Finalized = oAgendaOrMinutes.Finalized
        oResult.Generated = oAgendaOrMinutes.Generated
        oResult.MeetingDate = oAgendaOrMinutes.MeetingInfo.Date
        Return oResult
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function GetItemsRecursive(oAgendaOrMinutes As Abstraction.IAgendaOrMinutes) As IEnumerable(Of AgendaOrMinutesItem)

        Dim oResult As New List(Of AgendaOrMinutesItem)
        For Each oItem In oAgendaOrMinutes.GetTopLevelItems
            oResult.Add(oItem)
            ' Each top-level item is added first and then whatever GetChildren(True) returns for
            ' it, so the list keeps the top-level order with each item's children placed right
            ' after it.
            oResult.AddRange(oItem.GetChildren(True))
        Next

        Return oResult
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function ToListSummaryView(oAgenda As DB_1_0.AgendaRow) As AgendaListView

        Return ToListSummaryView(Of AgendaListView)(oAgenda)

    End Function

    <Runtime.CompilerServices.Extension>
    Public Function ToListSummaryView(oMinutes As DB_1_0.MinutesRow) As MinutesListView

        Return ToListSummaryView(Of MinutesListView)(oMinutes)

    End Function

    Private Function ToOutlineView(Of T As {AgendaOrMinutesOutlineView, New})(oAgendaOrMinutes As Abstraction.IAgendaOrMinutes) As T

        Dim oResult As New T

        oResult.ID = oAgendaOrMinutes.ID
        ' Published and Finalized are assigned only when they are not Nothing, so an unset value
        ' leaves the view's own default in place.
        If oAgendaOrMinutes.Published IsNot Nothing Then
            oResult.Published = oAgendaOrMinutes.Published
        End If
        If oAgendaOrMinutes.Finalized IsNot Nothing Then
            oResult.Finalized = oAgendaOrMinutes.Finalized
        End If
        ' Outline holds only the top-level items, and deeper items reach it through each item's
        ' ChildItems.
        oResult.Outline = oAgendaOrMinutes.GetTopLevelItems.Select(Function(oItem) ToAbstraction(oItem)).ToList
        ' Data files are collected from every item returned by GetItemsRecursive, and items that
        ' have no data file are dropped by WhereNotNull.
        oResult.DataFiles = (From oItem In GetItemsRecursive(oAgendaOrMinutes) Select oItem.GetDataFile).WhereNotNull.ToList
        oResult.Documents = oAgendaOrMinutes.GetFiles.ToList

        Return oResult

    End Function

    <Runtime.CompilerServices.Extension>
    Public Function ToOutlineRoot(agendaOrMinutes As IAgendaOrMinutes) As OutlineRoot

        ' Builds the same top-level conversion as the outline view, but returns it as an array
        ' inside an OutlineRoot without documents or data files.
        Return New M2Common.Model.Abstraction.OutlineRoot With {.Children = agendaOrMinutes.GetTopLevelItems.Select(Function(oItem) oItem.ToAbstraction).ToArray}

    End Function

    <Runtime.CompilerServices.Extension>
    Public Function ToFullView(oAgenda As DB_1_0.AgendaRow) As AgendaOutlineView

        Return ToOutlineView(Of AgendaOutlineView)(oAgenda)

    End Function

    <Runtime.CompilerServices.Extension>
    Public Function ToFullView(oMinutes As DB_1_0.MinutesRow) As MinutesOutlineView

        Return ToOutlineView(Of MinutesOutlineView)(oMinutes)

    End Function


    ''' <summary>
    ''' The list holds outline pages for Public, Full, Board and Staff, followed by appendix pages
    ''' in the same order. Any version without a positive page number is skipped, so the list can be
    ''' empty.
    ''' </summary>
    Public Function GetPageNumbers(item As AgendaOrMinutesItem) As List(Of PageNumber)
        Dim oResult As New List(Of PageNumber)
        AddPageNum(item, False, AgendaMinutesType.Public, oResult)
        AddPageNum(item, False, AgendaMinutesType.Full, oResult)
        AddPageNum(item, False, AgendaMinutesType.Board, oResult)
        AddPageNum(item, False, AgendaMinutesType.Staff, oResult)
        AddPageNum(item, True, AgendaMinutesType.Public, oResult)
        AddPageNum(item, True, AgendaMinutesType.Full, oResult)
        AddPageNum(item, True, AgendaMinutesType.Board, oResult)
        AddPageNum(item, True, AgendaMinutesType.Staff, oResult)
        Return oResult
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function ToAbstraction(oItem As AgendaOrMinutesItem) As Abstraction.OutlineItem

        Dim oMinutesItem = TryCast(oItem.DataRow, DB_1_0.MinutesItemRow)
        If oMinutesItem IsNot Nothing Then
            oMinutesItem.VoteRequired()

        End If

        ' GetChildren(False) is used here and each child is converted by calling this method
        ' again, so the nesting of ChildItems follows the item tree.
        Dim oChildItems = (From oChildItem In oItem.GetChildren(False) Select ToAbstraction(oChildItem)).ToList

        'Path to default Attachment
        Dim sUrl As String = Nothing
        ' The exact type is compared, so a subclass of AttachmentRow does not match. URL stays
        ' Nothing unless the attachment type ID is 40.
        If oItem.Child IsNot Nothing AndAlso oItem.Child.GetType Is GetType(DB_1_0.AttachmentRow) Then
            Dim oAttRow = CType(oItem.Child, DB_1_0.AttachmentRow)
            If oAttRow.AttachmentTypeID = 40 Then
                sUrl = oAttRow.Path
            End If
        End If

        Return New Abstraction.OutlineItem With {.ID = oItem.IDValue,
                                                 .Position = oItem.ItemNum,
                                                 .PageNumbers = GetPageNumbers(oItem),
                                                 .ChildItems = oChildItems,
                                                 .Title = oItem.Title,
                                                 .URL = sUrl,
                                                 .VideoSeekTime = oItem.MediaPosition,
                                                 .ReferencedItem = MappingHelper.ToTypedLookup(oItem.Child),
                                                 .ItemNum = oItem.OutlineNumWithSeparator.Trim,
                                                 .ItemNumFormatted = oItem.OutlineNumFull(False),
                                                 .ItemType = oItem.ItemType,
                                                 .ParentItemID = oItem.GetParentID}

    End Function

    Private Sub AddPageNum(oItem As AgendaOrMinutesItem, fAppendix As Boolean, iVersion As AgendaMinutesType, oPageNums As List(Of PageNumber))
        Dim i As Integer
        If fAppendix Then
            i = oItem.GetAppendixPageNum(iVersion)
        Else
            i = oItem.GetOutlinePageNum(iVersion)
        End If

        ' For example, if GetOutlinePageNum returns 3 for Board, an entry with Version Board,
        ' PageNum 3 and DocumentPart Outline is added. A result of 0 adds nothing.
        If i > 0 Then
            oPageNums.Add(New PageNumber With {.Version = iVersion,
                                               .PageNum = i,
                                               .DocumentPart = fAppendix.IifT(DocumentPart.Appendix, DocumentPart.Outline)})
        End If
    End Sub
End Module
End Namespace
