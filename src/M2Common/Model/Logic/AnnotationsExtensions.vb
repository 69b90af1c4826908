Imports System.Runtime.CompilerServices
Imports M2Common.Model.Abstraction

Namespace Model.Logic

Public Module AnnotationsExtensions

    ''' <summary>
    ''' Creates an AnnotationGroupDetail instance from a database group row
    ''' WARNING: Use only for destinations that need to get annotation_ids; Not for the original annot output
    ''' </summary>
    <Extension()> _
    Public Function ToDetailModel(ByVal oRow As Abstraction.IAnnotationGroup) As AnnotationGroupDetail
        ' An object that is already a detail model is returned as is. Changes to the result then
        ' also change the caller's object.
        Dim poDetail = TryCast(oRow, AnnotationGroupDetail)
        If poDetail IsNot Nothing Then
            Return poDetail
        End If
        Dim group As New AnnotationGroupDetail With {
            .ID = oRow.ID
        }
        With group
            .Annotations = oRow.GetAnnotations.Select(Function(ByVal r As Abstraction.IAnnotation) r.ToDetailModel).ToList
            .ReferencedItem = oRow.Child.ToTypedLookup
            .Meeting = New Abstraction.MeetingLookup With {
                .ID = oRow.MeetingID,
                .Name = "Meeting"
            }
            .AgendaVersion = oRow.AgendaVersion
            .CreatedUserID = oRow.CreatedUserID
            .ReferencedItemUpdated = oRow.ChildFileUpdated
        End With
        Return group
    End Function

    ''' <summary>
    ''' Creates an AnnotationDetail instance from an IAnnotation
    ''' NOTE: Use for annot detail output AND for destinations that need to get annotation_ids; Not for the original annot installation destinations
    ''' </summary>
    <Extension()> _
    Public Function ToDetailModel(ByVal oRow As Abstraction.IAnnotation) As AnnotationDetail
        Dim poDetail = TryCast(oRow, AnnotationDetail)
        If poDetail IsNot Nothing Then
            Return poDetail
        End If
        Return New AnnotationDetail With {
            .ID = oRow.ID,
            .AnnotationGroup = New Abstraction.AnnotationGroupLookup With {
                .ID = oRow.Group.ID,
                .Name = "Group"
            },
            .AnnotationType = oRow.AnnotationType,
            .Contents = oRow.Contents,
            .PageNum = oRow.PageNum,
            .Rectangle = oRow.Rectangle,
            .Created = oRow.Created
        }
    End Function

    ''' <summary>
    ''' Creates an AnnotationGroupView instance from a database group row
    ''' WARNING: Can be used only for the original annot output destinations, not any subsequent annot installation destinations as those need annotation_ids
    ''' </summary>
    <Extension()> _
    Public Function ToViewModel(ByVal oRow As Abstraction.IAnnotationGroup) As AnnotationGroupView
        Dim oGroup = TryCast(oRow, AnnotationGroupView)
        If oGroup IsNot Nothing Then
            Return oGroup
        End If
        oGroup = New AnnotationGroupView With {
            .ID = oRow.ID,
            .Child = oRow.Child.ToTypedLookup,
            .ChildFileUpdated = oRow.ChildFileUpdated,
            .CreatedUserID = oRow.CreatedUserID
        }
        ' Each annotation is linked to the new group view. An annotation that is already an
        ' AnnotationView is returned unchanged and keeps its existing Group.
        For Each annot As Abstraction.IAnnotation In oRow.GetAnnotations.Select(Function(ByVal o As Abstraction.IAnnotation) o.ToViewModel(oGroup))
            oGroup.AddItem(annot)
        Next
        Return oGroup
    End Function

    <Extension()> _
    Public Function ToView(ByVal oRow As DB_1_0.AnnotationGroupRow) As AnnotationGroupView
        ' Reading fields of a deleted DataRow throws, so deleted rows map to Nothing before any
        ' field is touched.
        If oRow.RowState = DataRowState.Deleted Then
            Return Nothing
        End If
        Dim oGroup = New AnnotationGroupView With {
            .ID = oRow.AnnotationGroupID,
            .Child = oRow.Child.ToTypedLookup,
            .ChildFileUpdated = oRow.ChildFileUpdated,
            .CreatedUserID = oRow.CreatedUserID
        }
        For Each annot As Abstraction.IAnnotation In oRow.GetAnnotationRows.Select(Function(ByVal o As DB_1_0.AnnotationRow) o.ToView(oGroup))
            oGroup.AddItem(annot)
        Next
        Return oGroup
    End Function

    ''' <summary>
    ''' Creates an AnnotationView instance from Annotation/Group models.
    ''' WARNING: Can be used only for the original annot output destinations, not any subsequent annot installation destinations as those need annotation_ids
    ''' </summary>
    <Extension()> _
    Public Function ToViewModel(ByVal oRow As Abstraction.IAnnotation, ByVal oGroup As Abstraction.IAnnotationGroup) As AnnotationView
        Dim oView = TryCast(oRow, AnnotationView)
        If oView IsNot Nothing Then
            Return oView
        End If
        oView = New AnnotationView With {
            .ID = oRow.ID,
            .Group = oGroup,
            .AnnotationType = oRow.AnnotationType,
            .Rectangle = oRow.Rectangle,
            .Contents = oRow.Contents,
            .PageNum = oRow.PageNum,
            .Created = oRow.Created
        }
        Return oView
    End Function

    <Extension()> _
    Public Function ToView(ByVal oRow As DB_1_0.AnnotationRow, ByVal oGroup As AnnotationGroupView) As AnnotationView
        If oRow.RowState = DataRowState.Deleted Then
            Return Nothing
        End If
        Dim oRet = New AnnotationView With {
            .ID = oRow.AnnotationID,
            .Group = oGroup,
            .AnnotationType = oRow.AnnotationType,
            .Rectangle = CType(oRow, Abstraction.IAnnotation).Rectangle,
            .Contents = oRow.FieldValueSafe("Contents", ""),
            .PageNum = oRow.PageNum,
            .Created = oRow.Created
        }
        Return oRet
    End Function

    ''' <summary>
    ''' Updates / saves fields to row values
    ''' </summary>
    <Extension()> _
    Public Function FromAbstraction(ByVal oTable As DB_1_0.AnnotationGroupDataTable, ByVal oData As Abstraction.IAnnotationGroup, ByVal fFindExistingRow As Boolean, ByVal fCreateNewRow As Boolean) As DB_1_0.AnnotationGroupRow
        Dim row As DB_1_0.AnnotationGroupRow = Nothing
        If fFindExistingRow Then
            row = oTable.FindByAnnotationGroupID(oData.ID)
        End If
        ' A new row is added to the table before its fields are set. With neither flag set, or
        ' with no match and no create, Nothing is returned and nothing changes.
        If row Is Nothing AndAlso fCreateNewRow Then
            row = oTable.NewAnnotationGroupRow
            oTable.AddAnnotationGroupRow(row)
        End If
        If row Is Nothing Then
            Return Nothing
        End If
        'Updatable fields
        row.Child = oData.Child
        row.MeetingID = oData.MeetingID
        row.CreatedUserID = oData.CreatedUserID
        row.DocumentFileUpdated = oData.ChildFileUpdated
        row.SetAgendaVersion(oData.AgendaVersion)

        Return row
    End Function

    <Extension()> _
    Public Function FromDetailModel(ByVal oTable As DB_1_0.AnnotationGroupDataTable, ByVal oData As Abstraction.AnnotationGroupDetail, ByVal fFindExistingRow As Boolean, ByVal fCreateNewRow As Boolean) As DB_1_0.AnnotationGroupRow
        Dim row As DB_1_0.AnnotationGroupRow = Nothing
        If fFindExistingRow Then
            row = oTable.FindByAnnotationGroupID(oData.ID)
        End If
        If row Is Nothing AndAlso fCreateNewRow Then
            row = oTable.NewAnnotationGroupRow
            oTable.AddAnnotationGroupRow(row)
        End If
        If row Is Nothing Then
            Return Nothing
        End If
        row.Child = oData.ReferencedItem
        ' CInt throws if the lookup ID does not convert to Integer.
        row.MeetingID = CInt(oData.Meeting.ID)
        row.CreatedUserID = oData.CreatedUserID
        row.DocumentFileUpdated = oData.ReferencedItemUpdated
        ' Writes the column directly, while the abstraction overload goes through
        ' SetAgendaVersion.
        row.AgendaVersionID = oData.AgendaVersion
        Return row
    End Function

    ''' <summary>
    ''' Updates / saves fields to row values
    ''' </summary>
    <Extension()> _
    Public Function FromAbstraction(ByVal oTable As DB_1_0.AnnotationDataTable, ByVal oData As Abstraction.IAnnotation, ByVal fFindExistingRow As Boolean, ByVal fCreateNewRow As Boolean) As DB_1_0.AnnotationRow
        Dim row As DB_1_0.AnnotationRow = Nothing
        If fFindExistingRow Then
            row = oTable.FindByAnnotationID(oData.ID)
        End If
        If row Is Nothing AndAlso fCreateNewRow Then
            row = oTable.NewAnnotationRow
            oTable.AddAnnotationRow(row)
        End If
        If row Is Nothing Then
            Return Nothing
        End If
        'New non-null fields
        row.AnnotationGroupID = oData.Group.ID
        row.AnnotationTypeID = oData.AnnotationType
        'Non-Null Fields
        row.PageNum = oData.PageNum
        row.Contents = oData.Contents
        row.RectangleLeft = oData.Rectangle.Left
        row.RectangleTop = oData.Rectangle.Top
        row.RectangleRight = oData.Rectangle.Right
        row.RectangleBottom = oData.Rectangle.Bottom
        ' Created is taken from oData.
        row.Created = oData.Created
        Return row
    End Function

    <Extension()> _
    Public Function FromDetailModel(ByVal oTable As DB_1_0.AnnotationDataTable, ByVal oData As Abstraction.AnnotationDetail, ByVal fFindExistingRow As Boolean, ByVal fCreateNewRow As Boolean) As DB_1_0.AnnotationRow
        Dim row As DB_1_0.AnnotationRow = Nothing
        If fFindExistingRow Then
            row = oTable.FindByAnnotationID(oData.ID)
        End If
        If row Is Nothing AndAlso fCreateNewRow Then
            row = oTable.NewAnnotationRow
            oTable.AddAnnotationRow(row)
        End If
        If row Is Nothing Then
            Return Nothing
        End If
        'New non-null fields
        row.AnnotationGroupID = CInt(oData.AnnotationGroup.ID)
        row.AnnotationTypeID = oData.AnnotationType
        'Non-Null Fields
        row.PageNum = oData.PageNum
        row.Contents = oData.Contents
        row.RectangleLeft = oData.Rectangle.Left
        row.RectangleTop = oData.Rectangle.Top
        row.RectangleRight = oData.Rectangle.Right
        row.RectangleBottom = oData.Rectangle.Bottom
        ' Created is taken from oData, as in the abstraction overload.
        row.Created = oData.Created
        Return row
    End Function

    <Extension()> _
    Public Function HasFileBeenUpdated(ByVal oGroup As Abstraction.IAnnotationGroup, ByVal oLookupResolver As ILookupResolver) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Finds the latest CreatedDate for the annotations in this group.
    ''' </summary>
    ''' <param name="oGroup"> The annotatable item to be analyzed.</param>
    <Extension()> _
    Public Function GetLatestAnnotationCreatedDate(ByVal oGroup As Abstraction.IAnnotationGroup) As DateTime
        ' With no annotations, Max would throw, so this fixed early date is returned instead.
        If oGroup.GetAnnotations.Count = 0 Then
            Return #1/2/0001#
        End If
        Return oGroup.GetAnnotations.Max(Function(ByVal o As Abstraction.IAnnotation) o.Created)
    End Function

    'Does not take Group.LastFileUpdated into consideration
    <Extension()> _
    Public Function IsOutputStillValid(ByVal oItem As IWithAnnotations, ByVal sFilePath As String) As Boolean
        ' A null item returns True without checking that the file exists, unlike the group
        ' overload.
        If oItem Is Nothing Then
            Return True
        End If
        Return IsOutputStillValid(oItem.GetAnnotationGroup, sFilePath)
    End Function

    ''' <summary>
    ''' Returns True is the file exists and has been created after the annotatable item has been updated and the last annotation was entered.
    ''' </summary>
    ''' <param name="oGroup">The annotatable item to be analyzed.</param>
    ''' <param name="sFilePath">The file to be tested.</param>
    <Extension()> _
    Public Function IsOutputStillValid(ByVal oGroup As Abstraction.IAnnotationGroup, ByVal sFilePath As String) As Boolean
        ' File existence is checked before the null-group shortcut, so a missing file is never
        ' reported current.
        If Not IO.File.Exists(sFilePath) Then
            Return False
        End If
        If oGroup Is Nothing Then
            Return True
        End If
        ' Any stored-file change made after the output was written makes it stale, whatever the
        ' annotations say. GetLastWriteTime returns local time, so ChildFileUpdated must be local
        ' time too for this comparison to hold.
        If IO.File.GetLastWriteTime(sFilePath) < oGroup.ChildFileUpdated Then
            Return False
        End If
        ' Equal write time counts as current. An empty group yields 1/2/0001, so an existing file
        ' passes this step and only the ChildFileUpdated check can reject it.
        Return IO.File.GetLastWriteTime(sFilePath) >= oGroup.GetLatestAnnotationCreatedDate
    End Function

    ''' <summary>
    ''' Tests whether the properly annotated Output file (acfr or mfr) exists on the File system AND whether the annotation information that is installed in the File system has been changed after the File system Output was created (i.e. the cached Output needs to be re-generated)
    ''' Used by AcfrPage.aspx
    ''' </summary>
    ''' <param name="oItem">Item holding the annotatable object (can be Meeting, AgendaItem, etc)</param>
    ''' <param name="sFilePath">The absolute path of the original Output file (not the annot version)</param>
    ''' <param name="iVersion">Type of doc this is (must be Agenda or Minutes)</param>
    <Extension()> _
    Public Function IsAnnotatedOutputStillValid(ByVal oItem As Abstraction.IAgendaOrMinutes, ByVal sFilePath As String, ByVal iVersion As AgendaMinutesType) As Boolean
        ' Returns early on a missing file so neither the group check nor the per-item page
        ' calculation runs.
        If Not IO.File.Exists(sFilePath) Then
            Return False
        End If
        If Not oItem.GetAnnotationGroup(iVersion).IsOutputStillValid(sFilePath) Then
            Return False
        End If

        'Now also see if a child object has been updated beyond the date the Output file was created.
        If oItem.GetChildAnnotations(iVersion).Any(Function(ByVal o As ChildAnnotation) Not o.Annotation.Group.IsOutputStillValid(sFilePath)) Then
            Return False
        End If
        Return True
    End Function

    <Extension()> _
    Public Function OutputAnnotsInfo(ByVal ds As DB) As String
        ' The header ends with a bare CR, while groups are joined with CRLF.
        Dim sRet = "----------------" & vbCr
        sRet &= Util.StringJoin(ds.AnnotationGroup.Select(Function(ByVal o As DB_1_0.AnnotationGroupRow) o.OutputAnnotGroupSummary), vbCrLf)
        Return sRet
    End Function

    <Extension()> _
    Private Function OutputAnnotGroupSummary(ByVal oGroup As DB_1_0.AnnotationGroupRow) As String
        If oGroup.RowState = DataRowState.Deleted Then
            ' The ID is read through FieldValueSafe because the normal accessor throws on a
            ' deleted row.
            Return "----------Group: " & oGroup.FieldValueSafe("AnnotationGroupID", 0) & " deleted "
        End If
        Return "***Group: " & oGroup.ID & " - " & oGroup.Child.Summarize & vbCrLf & Util.StringJoin(oGroup.GetAnnotationRows.Select(Function(ByVal a As DB_1_0.AnnotationRow) a.OutputAnnotSummary), vbCrLf)
    End Function

    <Extension()> _
    Private Function OutputAnnotSummary(ByVal oRow As DB_1_0.AnnotationRow) As String
        If oRow.RowState = DataRowState.Deleted Then
            Return "DELETED: " & oRow.FieldValueSafe("Contents", "")
        End If
        ' Contents and type are joined with no separator.
        Return oRow.Contents & oRow.AnnotationType
    End Function

    <Extension()> _
    Public Sub Remove(ByVal oAnnot As Abstraction.IAnnotation)
        ' Removal is delegated to the owning group, so Group must not be Nothing.
        oAnnot.Group.RemoveItem(oAnnot)
    End Sub

    ''' <summary>
    ''' Returns the PacketPageNum relative to the start of the packet - The packet only exists for agendas, not minutes.
    ''' Starting pageNum is 36 if this annot has pageNum 1 and it's associated with the first Item of an Agenda that has a First Page Num of 35
    ''' Doesn't look at the Version flag.
    ''' </summary>
    <Extension()> _
    Public Function GetPacketPageNum(ByVal oItem As Abstraction.IAnnotation, ByVal oAgenda As DB_1_0.AgendaRow, ByVal iVersion As AgendaMinutesType) As Integer?
        ' Cover-page annotations keep their own page number because there is no packet offset to
        ' add.
        If oItem.Group.ChildType = M2Table.Meeting Then
            Return oItem.PageNum 'The meeting coverPage has no source packet pages to jump to
        End If
        ' The filter is a DataTable expression built from the integer AgendaID. Only items of this
        ' agenda are scanned, and the first whose Child matches wins.
        For Each ai As DB_1_0.AgendaItemRow In oAgenda.DS.AgendaItem.Select("AgendaID=" & oAgenda.AgendaID)
            Dim oCurrAgendaItem As DB_1_0.AgendaItemRow = ai
            If oItem.Group.Child.IsSameAs(oCurrAgendaItem.Child) Then
                Dim iPageNumFirstPacketPage = ai.GetAppendixPageNum(iVersion)
                ' Zero means no appendix page is assigned, so no packet page is reported rather
                ' than a value counted from zero.
                If iPageNumFirstPacketPage = 0 Then
                    Return Nothing
                End If
                ' The first annotation page maps to the first packet page. Example: appendix page
                ' 35, annotation page 3 gives 35 + 3 - 1 = 37.
                Return iPageNumFirstPacketPage + oItem.PageNum - 1 'minus one because first pageNum=1
            End If
        Next
        ' Also reached when the annotation's group belongs to no item of this agenda.
        Return Nothing
    End Function

    <Extension()> _
    Public Function GetPacketPageNum(ByVal oItem As Abstraction.IAnnotation, ByVal oOutlineItem As AgendaOrMinutesItem, ByVal iVersion As AgendaMinutesType) As Integer
        If oItem.Group.ChildType = M2Table.Meeting Then
            Return oItem.PageNum 'The meeting coverPage has no source packet pages to jump to
        End If
        ' Unlike the agenda-row overload, a zero appendix page is not treated as missing. Appendix
        ' 0 with page 1 yields 0.
        Return oOutlineItem.GetAppendixPageNum(iVersion) + oItem.PageNum - 1 'minus one because first pageNum=1
    End Function

    <Extension()> _
    Public Function GetChildAnnotations(ByVal oAgendaOrMinutes As Abstraction.IAgendaOrMinutes, ByVal iVersion As AgendaMinutesType) As IEnumerable(Of ChildAnnotation)

        Dim oRet As New List(Of ChildAnnotation)

        For Each oAgendaItem In oAgendaOrMinutes.GetItemsRecursive
            Dim oGroup As Abstraction.IAnnotationGroup = Nothing
            ' Only attachments, resolutions and communications contribute. Other item types, and
            ' items whose group is Nothing, add nothing.
            Select Case oAgendaItem.ChildType
                Case M2Table.Attachment
                    oGroup = oAgendaItem.GetAttachment.GetAnnotationGroup
                Case M2Table.Resolution
                    oGroup = oAgendaItem.GetResolution.GetAnnotationGroup
                Case M2Table.Communication
                    oGroup = oAgendaItem.GetCommunication.GetAnnotationGroup
            End Select
            If oGroup IsNot Nothing Then
                ' The page number is worked out once here and stored, so later changes to the
                ' outline are not reflected in the list.
                oRet.AddRange(oGroup.GetAnnotations.Select(Function(ByVal oAnnot As Abstraction.IAnnotation) New ChildAnnotation(GetPacketPageNum(oAnnot, oAgendaItem, iVersion), oAnnot)))
            End If
        Next

        Return oRet
    End Function


End Module

Public Class ChildAnnotation

    Public Sub New(iPacketPageNum As Integer, oAnnot As Abstraction.IAnnotation)
        PacketPageNum = iPacketPageNum
        Annotation = oAnnot
    End Sub


    Public Property PacketPageNum As Integer

    Public Property Annotation As Abstraction.IAnnotation


End Class

End Namespace
