Option Compare Text

Imports Infragistics.Win.UltraWinTree
Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraqMisc

''' <summary>
''' Work items that minutes items route (referrals of an item to another meeting), the tree's
''' order written back into the rows, and the default outline a new minutes starts from.
''' </summary>
Partial Public Class frmMinutes

#Region "Work Items"

    ''' <summary>The item's referral to a committee meeting (the first by stage), or Nothing.</summary>
    Private Function GetReferralWorkItem(ByVal oItem As MinutesItemRow) As ResolutionApprovalRow
        If oItem Is Nothing OrElse oItem.RowState = DataRowState.Deleted Then Return Nothing
        Return M2Common.Util.FindRowT(Of ResolutionApprovalRow)(dsMain.ResolutionApproval,
            "OriginMinutesItemID=" & oItem.MinutesItemID & " AND WorkItemTypeID=" & CInt(M2Common.WorkItemType.ReferralToCommittee),
            "StageNum", DataViewRowState.CurrentRows)
    End Function

    ''' <summary>The work items the current item has added to the routing, by stage.</summary>
    Private Function GetWorkItemsForEdit() As ResolutionApprovalRow()
        Dim oItem As MinutesItemRow = CurrentItemAsMinutesItem
        If oItem Is Nothing OrElse oItem.RowState = DataRowState.Deleted Then Return New ResolutionApprovalRow() {}
        Return dsMain.ResolutionApproval.Select("OriginMinutesItemID=" & oItem.MinutesItemID, "StageNum", DataViewRowState.CurrentRows).Cast(Of ResolutionApprovalRow)().ToArray()
    End Function

    ''' <summary>
    ''' Refers each item's legislative file to the meeting: a referral work item in the file's next
    ''' stage, replacing a referral this session added and has not saved yet.
    ''' </summary>
    Private Sub CreateReferralWorkItems(ByVal aItems() As MinutesItemRow, ByVal iMeetingID As Long)
        If aItems Is Nothing Then Exit Sub
        DeletePendingReferralWorkItems(aItems)

        For Each oItem As MinutesItemRow In aItems
            If oItem.RowState = DataRowState.Deleted OrElse oItem.IsResolutionIDNull Then Continue For

            Dim oRow As ResolutionApprovalRow = dsMain.ResolutionApproval.NewResolutionApprovalRow
            oRow.ResolutionID = oItem.ResolutionID
            oRow.StageNum = CByte(Math.Min(255, CInt(M2Common.Util.Nz(dsMain.ResolutionApproval.Compute("MAX(StageNum)", "ResolutionID=" & oItem.ResolutionID), 0)) + 1))
            oRow.WorkItemTypeID = CByte(M2Common.WorkItemType.ReferralToCommittee)
            oRow.OriginMinutesItemID = oItem.MinutesItemID
            oRow.MeetingID = CInt(iMeetingID)
            oRow.OriginTargetMeeting = False
            oRow.ResolutionApprovalStatusID = CByte(M2Common.ResolutionApprovalStatus.Pending)
            Dim oMeeting As MeetingRow = Main.Data.Cache.Meeting.FindByMeetingID(CInt(iMeetingID))
            If oMeeting IsNot Nothing AndAlso Not oMeeting.IsDepartmentIDNull Then oRow.DepartmentID = oMeeting.DepartmentID
            dsMain.ResolutionApproval.AddResolutionApprovalRow(oRow)

            moAddedReferralItems.ImportRow(oRow)
        Next
    End Sub

    ''' <summary>Removes the referrals of the selected items that this session added and has not saved.</summary>
    Private Sub DeletePendingReferralWorkItems()
        DeletePendingReferralWorkItems(mCurrentItems)
    End Sub

    Private Sub DeletePendingReferralWorkItems(ByVal aItems() As MinutesItemRow)
        If aItems Is Nothing OrElse moAddedReferralItems Is Nothing Then Exit Sub
        For Each oItem As MinutesItemRow In aItems
            If oItem.RowState = DataRowState.Deleted Then Continue For
            For Each oAdded As ResolutionApprovalRow In moAddedReferralItems.Select("OriginMinutesItemID=" & oItem.MinutesItemID)
                Dim oRow As ResolutionApprovalRow = dsMain.ResolutionApproval.FindByResolutionApprovalID(oAdded.ResolutionApprovalID)
                If oRow IsNot Nothing AndAlso oRow.RowState <> DataRowState.Deleted Then oRow.Delete()
                moAddedReferralItems.RemoveResolutionApprovalRow(oAdded)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Opens the current item's work item (the first it added), or adds one to its legislative
    ''' file's routing in the next stage; a cancelled new one is dropped.
    ''' </summary>
    Private Sub WorkItemAdd()
        Dim oItem As MinutesItemRow = CurrentItemAsMinutesItem
        If oItem Is Nothing Then Exit Sub

        Try
            Dim aItems() As ResolutionApprovalRow = GetWorkItemsForEdit()
            If aItems.Length > 0 Then
                Dim oEdit As New frmWorkItem(dsMain, aItems(0).ResolutionApprovalID, aItems(0).StageNum, M2Common.WorkItemType.ResolutionApproval)
                oEdit.ShowDialog(Me)
            ElseIf oItem.IsResolutionIDNull Then
                MsgBox("Work items are added to the routing of a legislative file; this item has none.", MsgBoxStyle.Information, "Add Work Item")
            Else
                Dim oRow As ResolutionApprovalRow = dsMain.ResolutionApproval.NewResolutionApprovalRow
                oRow.ResolutionID = oItem.ResolutionID
                oRow.StageNum = CByte(Math.Min(255, CInt(M2Common.Util.Nz(dsMain.ResolutionApproval.Compute("MAX(StageNum)", "ResolutionID=" & oItem.ResolutionID), 0)) + 1))
                oRow.WorkItemTypeID = CByte(M2Common.WorkItemType.Review)
                oRow.OriginMinutesItemID = oItem.MinutesItemID
                oRow.OriginTargetMeeting = False
                oRow.ResolutionApprovalStatusID = CByte(M2Common.ResolutionApprovalStatus.Pending)
                dsMain.ResolutionApproval.AddResolutionApprovalRow(oRow)

                Dim oDialog As New frmWorkItem(dsMain, oRow.ResolutionApprovalID, oRow.StageNum, M2Common.WorkItemType.ResolutionApproval)
                If oDialog.ShowDialog(Me) <> DialogResult.OK AndAlso oRow.RowState = DataRowState.Added Then
                    dsMain.ResolutionApproval.RemoveResolutionApprovalRow(oRow)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Adding Work Item")
        End Try
    End Sub

#End Region

    ''' <summary>The legislative file of a minutes item, or Nothing.</summary>
    Private Function GetResolution(ByVal oItem As MinutesItemRow) As ResolutionRow
        If oItem Is Nothing OrElse oItem.RowState = DataRowState.Deleted OrElse oItem.IsResolutionIDNull Then Return Nothing
        Return dsMain.Resolution.FindByResolutionID(oItem.ResolutionID)
    End Function

    ''' <summary>
    ''' Writes a node's place in the tree into its item (parent, ItemNum among its siblings, and
    ''' the running sort across the outline), then its children's.
    ''' </summary>
    Private Sub SaveNode(ByVal oNode As UltraTreeNode, ByVal parent As IOutlineItem, ByRef iSort As Short)
        Dim oItem As IOutlineItem = GetMinutesItem(oNode)

        If oItem Is Nothing Then
            MsgBox("The corresponding Minutes Item could not be found for the node labeled: " & oNode.Text, MsgBoxStyle.Critical, "Error Saving Tree Node")
            Exit Sub
        End If

        If oItem.RelativeSortOrder <> CShort(oNode.Index + 1) Then oItem.RelativeSortOrder = CShort(oNode.Index + 1)
        If oItem.GlobalSortOrder <> iSort Then oItem.GlobalSortOrder = iSort

        iSort += 1S

        'parent must be set because it may have just been created
        oItem.Parent = parent

        For Each oNodeChild As UltraTreeNode In oNode.Nodes
            SaveNode(oNodeChild, oItem, iSort)
        Next
    End Sub

#Region "Default Outline"

    ''' <summary>
    ''' Starts new minutes with the meeting type's default outline (saved by Save Default
    ''' Outline): its sections and statements, in their order and nesting. Items that stand for a
    ''' record of another meeting (legislative files, communications...) are left out.
    ''' </summary>
    Private Sub LoadDefaultOutline()
        Dim oMeetingType As MeetingTypeRow = Main.Data.Cache.MeetingType.FindByMeetingTypeID(moRecord.MeetingRowByMeetingMinutes.MeetingTypeID)
        If oMeetingType Is Nothing OrElse oMeetingType.IsDefaultOutlineNull Then Exit Sub

        Dim dsOutline As New M2Common.DB
        Try
            Using oStream As New IO.MemoryStream(oMeetingType.DefaultOutline)
                dsOutline.ReadXml(oStream, XmlReadMode.IgnoreSchema)
            End Using
        Catch ex As Exception
            ExUtil.ExLog(ex, MTErrorLevel.Error, True)
            Exit Sub
        End Try

        LoadDefaultOutlineItems(dsOutline, Nothing, Nothing)
    End Sub

    Private Sub LoadDefaultOutlineItems(ByVal dsOutline As M2Common.DB, ByVal oSourceParent As MinutesItemRow, ByVal oParent As MinutesItemRow)
        Dim sFilter As String = If(oSourceParent Is Nothing, "ParentItemID IS NULL", "ParentItemID = " & oSourceParent.MinutesItemID)
        For Each oSource As MinutesItemRow In dsOutline.MinutesItem.Select(sFilter, "ItemNum")
            If Not oSource.IsResolutionIDNull OrElse Not oSource.IsCommunicationIDNull OrElse Not oSource.IsPublicHearingIDNull OrElse
               Not oSource.IsAcceptMinutesIDNull OrElse Not oSource.IsSpeakerSignupIDNull OrElse Not oSource.IsAttachmentIDNull Then Continue For

            Dim oNew As MinutesItemRow = NewOutlineRow(If(oSource.IsTitleNull, "", oSource.Title), oParent, CType(oSource.MinutesItemTypeID, M2Common.MinutesItemType), 0)
            LoadDefaultOutlineItems(dsOutline, oSource, oNew)
        Next
    End Sub

    ''' <summary>
    ''' The top-level section of these minutes that auto-filled records of this kind go into: the
    ''' first whose title names the kind ("Minutes", "Communication", "Hearing"), or Nothing (the
    ''' top level).
    ''' </summary>
    Private Function GetDefaultParent(ByVal source As MinutesRow) As MinutesItemRow
        Return GetDefaultSection("Minutes")
    End Function

    Private Function GetDefaultParent(ByVal source As CommunicationRow) As MinutesItemRow
        Return GetDefaultSection("Communication")
    End Function

    Private Function GetDefaultParent(ByVal source As PublicHearingRow) As MinutesItemRow
        Return GetDefaultSection("Hearing")
    End Function

    Private Function GetDefaultSection(ByVal sTitleWord As String) As MinutesItemRow
        Return M2Common.Util.FindRowT(Of MinutesItemRow)(dsMain.MinutesItem,
            "MinutesID = " & moRecord.MinutesID & " AND ParentItemID IS NULL AND MinutesItemTypeID = " & CInt(M2Common.MinutesItemType.Section) &
            " AND Title LIKE " & M2Common.Util.SQLStr("%" & sTitleWord & "%"), "ItemNum", DataViewRowState.CurrentRows)
    End Function

#End Region

    ''' <summary>
    ''' The diagnostic script's AddManySpeakers: signs up test speakers, each on up to
    ''' itemsPerSpeaker + 1 random legislative-file items of the minutes, in place of the speakers there.
    ''' </summary>
    Private Class DigitalBoardroomUnitTests

        Public Shared Sub AddABunchOfSpeakers(ByVal minutesRow As MinutesRow, ByVal speakerHandler As SpeakerSignupHandler, ByVal speakers As Integer, ByVal itemsPerSpeaker As Integer)
            Dim oRandom As New Random()

            For Each s In speakerHandler.SpeakerCollection
                s.WasDeleted = True
                speakerHandler.AutoFiller.Remove(s)
            Next

            For i As Integer = 1 To speakers
                Dim newSpeakerView As New ElteVia.PresentationModels.SpeakerSignupModels.SpeakerSignupOutlineView With
                        {.Date = DateTime.Now,
                         .ID = speakerHandler.SpeakerCollection.NextNewID(),
                         .ContactInfo = New ElteVia.PresentationModels.SpeakerSignupModels.SpeakerContactInfo With {.Name = "Speaker #" & i},
                         .Meeting = New MinuteTraqMisc.LookupModels.Lookup(minutesRow.MeetingID)}

                Dim minutesItems As List(Of MinutesItemRow) = CType(minutesRow.Table.DataSet, DB_1_0).MinutesItem.Select(
                    "MinutesID=" & minutesRow.MinutesID & " AND MinutesItemTypeID=" & CInt(M2Common.MinutesItemType.Resolution)).Cast(Of MinutesItemRow)().ToList()
                For x As Integer = 0 To itemsPerSpeaker
                    If minutesItems.Count = 0 Then Exit For
                    Dim currentItem As MinutesItemRow = minutesItems(oRandom.Next(minutesItems.Count))
                    minutesItems.Remove(currentItem)
                    Dim newSpeakerItem As New ElteVia.PresentationModels.SpeakerSignupModels.SpeakerSignupItemOutlineView With
                            {.SpeakerID = newSpeakerView.ID,
                             .Details = New ElteVia.PresentationModels.SpeakerSignupModels.SpeakerSignupItemDetail With
                                        {.SpeakerApproves = True,
                                         .Comments = "My comments on " & currentItem.MinutesItemID.ToString,
                                         .MinutesItem = New MinuteTraqMisc.LookupModels.Lookup(currentItem.MinutesItemID)}}
                    speakerHandler.AssignNextNewOutlineItemID(newSpeakerItem)
                    newSpeakerView.Items.Add(newSpeakerItem)
                Next

                speakerHandler.AddSpeaker(newSpeakerView)
            Next
        End Sub

    End Class

End Class
