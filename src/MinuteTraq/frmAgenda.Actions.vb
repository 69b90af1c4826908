' Implements the agenda form's outline contract and its menu actions: navigating between meetings,
' describing the current selection, sorting selected resolution items, opening items, finalizing,
' publishing, loading templates and synchronizing attachments. The outline collection, tree, grids
' and speaker-signup handlers all read the same dsMain dataset and moRecord agenda row, so most
' actions change those rows and then call SaveRecord or refresh the tree. Long batch edits such as
' attachment synchronization set mfSuppressRefreshTree so the tree is redrawn once at the end, not
' after every row change.
Imports System.IO
Imports TallerioPlatformClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinTree
Imports M2Common
Imports M2Common.CommonUtil
Imports M2Common.DB_1_0
Imports M2Common.DB_1_0.AgendaItemDataTable
Imports M2Common.DB_1_0.AttachmentRow
Imports MinuteTraq.MTCUtil
Imports MinuteTraqMisc
Imports RecordType = M2Common.RecordType
Imports TemplateSetDocType = M2Common.TemplateSetDocType
Imports tri = M2Common.AttachmentIncludeOption

Partial Public Class frmAgenda
    Inherits GarnoDor.Controls.Form
    Implements IFormWithOutline


    Private Function GetTreeOutlineItems() As OutlineCollection Implements IFormWithOutline.GetTreeOutlineItems
        ' The outline is built once, on first request, and cached in mOutline; later calls return
        ' the same instance.
        If mOutline Is Nothing Then
            mOutline = New OutlineCollection(mSpeakerSignupTreeHandler,
                                             Sub(o)
                                                 ' The refresh callback queries the AgendaItem rows
                                                 ' for this agenda in Sort order each time it runs,
                                                 ' so the outline reflects rows added or deleted
                                                 ' since it was created.
                                                 o.Refresh(DirectCast(dsMain.AgendaItem.Select("AgendaID=" & moRecord.AgendaID,
                                                                       "Sort"), AgendaItemRow()))
                                             End Sub)
        End If
        Return mOutline
    End Function

    Private ReadOnly Property CurrentItem As IOutlineItem Implements IFormWithOutline.CurrentItem
        Get
            Return mCurrentItemNew
        End Get
    End Property

    Private ReadOnly Property CurrentMeetingID As Integer Implements IFormWithOutline.CurrentMeetingID
        Get
            Return moMeeting.MeetingID
        End Get
    End Property

    Private Function GetNodeByKey(ByVal key As String) As UltraTreeNode Implements IFormWithOutline.GetNodeByKey
        Return treeMain.GetNodeByKey(key)
    End Function

    Private Sub RefreshTree() Implements IFormWithOutline.RefreshTree
        RefreshEntireTree()
    End Sub

    Private Sub RefreshSpeakersInTree(ByVal items As IEnumerable(Of IOutlineItem)) Implements IFormWithOutline.RefreshSpeakersInTree
        ' The items argument is not used; the whole tree is redrawn instead of only the listed
        ' speaker nodes.
        RefreshEntireTree()
    End Sub

    Private ReadOnly Property TableType As Enums.M2Table Implements IFormWithOutline.TableType
        Get
            Return Enums.M2Table.Agenda
        End Get
    End Property

    Private ReadOnly Property ToolbarManager As GarnoDor.Controls.ToolBarsManager Implements IFormWithOutline.ToolbarManager
        Get
            Return tbForm
        End Get
    End Property

    Private Sub OnDataChanged(ByVal ParamArray tables() As Enums.M2Table) Implements IWithLegacyDataset.OnDataChanged
        ' Only a change to the SpeakerSignup table reloads the speaker data into dsMain; changes
        ' to other tables are ignored here.
        If tables.Contains(Enums.M2Table.SpeakerSignup) Then
            mSpeakerSignupHandler.RefreshTypedDataset(dsMain)
        End If
    End Sub

    Private Sub frmAgenda_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mSpeakerSignupGridHandler.SetupGrid(gridSpeakers)
    End Sub

    Public ReadOnly Property TreeIconSpeaker As Integer Implements IFormWithOutline.TreeIconSpeaker
        Get
            Return 8
        End Get
    End Property

    Public ReadOnly Property TreeIconSpeakerApproves As Integer Implements IFormWithOutline.TreeIconSpeakerApproves
        Get
            Return 7
        End Get
    End Property

    Public ReadOnly Property TreeIconSpeakerDisapproves As Integer Implements IFormWithOutline.TreeIconSpeakerDisapproves
        Get
            Return 6
        End Get
    End Property

    Sub Navigate(ByVal iDirection As Integer)
        ' If the current meeting is not in the cache, no neighbour can be found and the method
        ' falls through to the beep.
        Dim meeting = Data.Cache.Meeting.FindByMeetingID(moRecord.MeetingID)
        If meeting IsNot Nothing Then
            Dim aMeetings As MeetingRow()
            With Data.Cache
                ' A negative direction searches earlier meetings of the same meeting group
                ' newest-first, so element 0 is the nearest previous meeting; otherwise later
                ' meetings are searched oldest-first, so element 0 is the nearest next one. For
                ' example, from a meeting on the 10th with others on the 3rd and 17th, -1 opens
                ' the 3rd and +1 opens the 17th.
                If iDirection < 0 Then
                    aMeetings = .Meeting.Select("DepartmentID = " & miMeetingGroupID & " AND MeetingDate < " & Util.SQLDateTime(meeting.MeetingDate), "MeetingDate DESC").Cast(Of MeetingRow).ToArray
                Else
                    aMeetings = .Meeting.Select("DepartmentID = " & miMeetingGroupID & " AND MeetingDate > " & Util.SQLDateTime(meeting.MeetingDate), "MeetingDate ASC").Cast(Of MeetingRow).ToArray
                End If
            End With
            ' When no earlier or later meeting exists, the form stays on the current record and
            ' only the beep signals the end of the list.
            If Not (aMeetings Is Nothing Or aMeetings.Length = 0) Then
                OpenRecord(0, aMeetings(0).MeetingID)
                Exit Sub
            End If
        End If
        StandardUtil.PlaySound(ApplicationSound.Beep)
    End Sub

    Sub GetDetailInfo(ByRef Title As String, ByRef Info As String)

        ' Title defaults to the form caption and Info to empty; each branch below overwrites them
        ' depending on which control has focus.
        Title = Text
        Info = String.Empty

        If Me.ActiveControl Is gridResolutions Then
            ' Each grid uses the same pattern: no selection reports the total row count, exactly
            ' one selected row is summarized in detail, and several selected rows report only the
            ' selection count.
            If gridResolutions.Selected.Rows.Count = 0 Then
                Info = gridResolutions.Rows.Count & " Resolutions Found."
            ElseIf gridResolutions.Selected.Rows.Count = 1 Then
                Main.App.SummarizeResolution(GetSelectedResolutionFromGrid, Title, Info)
            Else
                Info = gridResolutions.Selected.Rows.Count & " Resolutions Selected."
            End If
        ElseIf Me.ActiveControl Is gridPublicHearings Then
            If gridPublicHearings.Selected.Rows.Count = 0 Then
                Info = gridPublicHearings.Rows.Count & " Public Hearings Found."
            ElseIf gridPublicHearings.Selected.Rows.Count = 1 Then
                Main.App.SummarizePublicHearing(GetSelectedPublicHearingFromGrid, Title, Info)
            Else
                Info = gridPublicHearings.Selected.Rows.Count & " Public Hearings Selected."
            End If
        ElseIf Me.ActiveControl Is gridCommunications Then
            If gridCommunications.Selected.Rows.Count = 0 Then
                Info = gridCommunications.Rows.Count & " Communications Found."
            ElseIf gridCommunications.Selected.Rows.Count = 1 Then
                Main.App.SummarizeCommunication(GetSelectedCommunicationFromGrid, Title, Info)
            Else
                Info = gridCommunications.Selected.Rows.Count & " Communications Selected."
            End If
        ElseIf Me.ActiveControl Is gridMinutes Then
            If gridMinutes.Selected.Rows.Count = 0 Then
                Info = gridMinutes.Rows.Count & " Minutes Found."
            ElseIf gridMinutes.Selected.Rows.Count = 1 Then
                Main.App.SummarizeMinutes(GetSelectedMinutesFromGrid, Title, Info)
            Else
                Info = gridMinutes.Selected.Rows.Count & " Minutes Selected."
            End If
        ElseIf Me.ActiveControl Is treeMain AndAlso Not treeMain.SelectedNodes.IsNullOrEmpty Then
            If treeMain.SelectedNodes.Count = 1 Then
                Main.App.SummarizeAgendaItem(GetSelectedItem, Title, Info)
                ' Speaker-signup nodes get extra detail appended after the standard agenda item
                ' summary, looked up by the item's ChildID.
                Select Case GetSelectedItem.ItemType
                    Case Enums.MinutesItemType.SpeakerSignup_Speaker
                        Info &= mSpeakerSignupHandler.GetDetailString(CommonUtilMod.ToInt(GetSelectedItem.ChildID))
                    Case Enums.MinutesItemType.SpeakerSignup_Item
                        Info &= mSpeakerSignupHandler.GetItemDetailString(CommonUtilMod.ToInt(GetSelectedItem.ChildID))
                End Select
            Else
                Info = treeMain.SelectedNodes.Count & " Agenda Items Selected."
            End If
        Else
            ' When no grid or tree with a selection has focus, the agenda record itself is
            ' summarized.
            Main.App.SummarizeAgenda(moRecord, Title, Info)
        End If

    End Sub

    Public ReadOnly Property ActiveFilter() As String
        Get

            ' Returns the key of the selected tab only while the add-items page is showing;
            ' otherwise an empty string means no filter.
            If pgeAddItems.Tab.Selected Then
                ActiveFilter = tabMain.SelectedTab.Key
            Else
                ActiveFilter = String.Empty
            End If

        End Get
    End Property

    ''' <summary>
    ''' Returns a negative, zero or positive result in String.Compare style. Only resolution items
    ''' are ordered by resolution fields: any resolution sorts before any non-resolution item, and
    ''' two non-resolution items compare equal so they keep their relative order in the selection
    ''' sort.
    ''' </summary>
    Private Function Compare(oNodeX As UltraTreeNode, oNodeY As UltraTreeNode, iSortType As SortType) As Integer
        Dim iResult As Integer = 0

        Dim oItemX = GetAgendaItem(oNodeX)
        Dim oItemY = GetAgendaItem(oNodeY)

        Dim oRowX = oItemX.AsAgendaItem
        Dim oRowY = oItemY.AsAgendaItem
        If oRowX.MinutesItemTypeID <> Enums.MinutesItemType.Resolution Then
            If oRowY.MinutesItemTypeID = Enums.MinutesItemType.Resolution Then Return 1
            Return 0
        ElseIf oRowY.MinutesItemTypeID <> Enums.MinutesItemType.Resolution Then
            Return -1
        End If

        Dim oResX As ResolutionRow
        Dim oResY As ResolutionRow

        oResX = dsMain.Resolution.FindByResolutionID(oRowX.ResolutionID)
        oResY = dsMain.Resolution.FindByResolutionID(oRowY.ResolutionID)
        ' If either resolution row is missing from dsMain the pair is treated as equal rather than
        ' failing.
        If oResX Is Nothing OrElse oResY Is Nothing Then Return 0

        Select Case iSortType
            Case SortType.Category
                Compare = String.Compare(oResX.ResolutionCategoryRow.ResolutionCategoryName, oResY.ResolutionCategoryRow.ResolutionCategoryName)
            Case SortType.Title
                Compare = String.Compare(oResX.Title, oResY.Title)
            Case SortType.Department
                Compare = String.Compare(oResX.DepartmentRowByDepartmentResolution.DepartmentName, oResY.DepartmentRowByDepartmentResolution.DepartmentName)
            Case SortType.ResNum
                ' Resolutions with a number come before those without one; two unnumbered
                ' resolutions are equal. For example, numbers 12 and 5 give a positive result,
                ' while 12 against no number gives -1.
                If Not oResX.IsResolutionNumNull AndAlso Not oResY.IsResolutionNumNull Then
                    Compare = oResX.ResolutionNum.CompareTo(oResY.ResolutionNum)
                ElseIf Not oResX.IsResolutionNumNull AndAlso oResY.IsResolutionNumNull Then
                    Compare = -1
                ElseIf oResX.IsResolutionNumNull AndAlso Not oResY.IsResolutionNumNull Then
                    Compare = 1
                Else
                    Compare = 0
                End If
            Case SortType.Sponsor
                'tricky, want to sort by roll call order of sponsor
                Dim oResSponsorX = Util.FindRowT(Of ResolutionSponsorRow)(dsMain.ResolutionSponsor, "ResolutionID = " & oResX.ResolutionID, "Sort", DataViewRowState.CurrentRows)
                Dim oResSponsorY = Util.FindRowT(Of ResolutionSponsorRow)(dsMain.ResolutionSponsor, "ResolutionID = " & oResY.ResolutionID, "Sort", DataViewRowState.CurrentRows)
                If oResSponsorX IsNot Nothing AndAlso oResSponsorY IsNot Nothing Then
                    Dim oSponsorUserX = oResSponsorX.UserAccountRow
                    Dim oSponsorUserY = oResSponsorY.UserAccountRow
                    Dim oMeetingGroupID = Data.Cache.Util.GetMeetingGroupID(oRowX)
                    ' Sponsors are ordered by their roll-call position in the item's meeting
                    ' group; if either user has no department membership there or both share a
                    ' roll-call position, the user names decide instead.
                    Dim oUserDeptX = Data.Cache.UserDepartment.FindByUserIDDepartmentID(oSponsorUserX.UserID, oMeetingGroupID)
                    Dim oUserDeptY = Data.Cache.UserDepartment.FindByUserIDDepartmentID(oSponsorUserY.UserID, oMeetingGroupID)
                    If oUserDeptX IsNot Nothing AndAlso oUserDeptY IsNot Nothing AndAlso oUserDeptX.RollCallSort <> oUserDeptY.RollCallSort Then
                        Return oUserDeptX.RollCallSort.CompareTo(oUserDeptY.RollCallSort)
                    Else
                        Return oSponsorUserX.UserName.CompareTo(oSponsorUserY.UserName)
                    End If
                ElseIf oResSponsorX IsNot Nothing AndAlso oResSponsorY Is Nothing Then
                    Return -1
                ElseIf oResSponsorX Is Nothing AndAlso oResSponsorY IsNot Nothing Then
                    Return 1
                Else
                    Return 0
                End If

            ' Combined sort types call Compare recursively with single keys and only use the next
            ' key to break a tie; for example, CategoryTitle orders by category name and then by
            ' title within the same category.
            Case SortType.CategoryTitle
                iResult = Compare(oNodeX, oNodeY, SortType.Category)
                If iResult = 0 Then iResult = Compare(oNodeX, oNodeY, SortType.Title)
                Return iResult
            Case SortType.ResNumTitle
                iResult = Compare(oNodeX, oNodeY, SortType.ResNum)
                If iResult = 0 Then iResult = Compare(oNodeX, oNodeY, SortType.Title)
                Return iResult
            Case SortType.ResNumCategory
                iResult = Compare(oNodeX, oNodeY, SortType.ResNum)
                If iResult = 0 Then iResult = Compare(oNodeX, oNodeY, SortType.Category)
                If iResult = 0 Then iResult = Compare(oNodeX, oNodeY, SortType.Title)
                Return iResult
            Case SortType.SponsorResNumTitle
                iResult = Compare(oNodeX, oNodeY, SortType.Sponsor)
                If iResult = 0 Then iResult = Compare(oNodeX, oNodeY, SortType.ResNum)
                If iResult = 0 Then iResult = Compare(oNodeX, oNodeY, SortType.Title)
                Return iResult
            Case SortType.DepartmentResNumTitle
                iResult = Compare(oNodeX, oNodeY, SortType.Department)
                If iResult = 0 Then iResult = Compare(oNodeX, oNodeY, SortType.ResNum)
                If iResult = 0 Then iResult = Compare(oNodeX, oNodeY, SortType.Title)
                Return iResult
            Case Else
                ' Any SortType value not handled above raises an exception, so a new sort type
                ' must be added to this Select Case.
                Throw New Exception("Invalid Sort type in Compare.")
        End Select
    End Function

    Private Sub SortSelection(iSortType As SortType)
        If Not treeMain.SelectedNodes.IsNullOrEmpty Then
            ' Sorting only applies to the selected nodes; unselected nodes keep their places.
            Dim aNodes(treeMain.SelectedNodes.Count - 1) As UltraTreeNode
            Dim oNode As UltraTreeNode
            Dim oNodeHold As UltraTreeNode

            Dim i, j, k As Integer

            ' Putting the selection in tree order first makes SelectedNodes(0) the topmost
            ' selected node, which is used as the insertion anchor below.
            treeMain.SelectedNodes.SortByPosition()
            treeMain.SelectedNodes.CopyTo(aNodes, 0)

            'selection sort
            For i = 0 To aNodes.Length - 1
                ' Each pass finds the smallest remaining node by Compare and swaps it into
                ' position i; equal nodes are not swapped, which keeps ties such as non-resolution
                ' items in their tree order.
                oNodeHold = aNodes(i)
                k = i
                For j = i + 1 To aNodes.Length - 1
                    oNode = aNodes(j)
                    If Compare(oNodeHold, oNode, iSortType) > 0 Then
                        k = j
                        oNodeHold = oNode
                    End If
                Next
                If k <> i Then
                    Util.SwapT(aNodes(i), aNodes(k))
                End If
            Next

            ' The sorted nodes are placed one after another just before the anchor. When a node is
            ' the anchor itself it stays put and the anchor moves to its next sibling. For
            ' contiguous selected nodes A, B, C sorted as C, A, B: C is moved before A, A becomes
            ' the placed node and the anchor moves to B, and B then stays, giving C, A, B.
            oNodeHold = treeMain.SelectedNodes(0)
            For Each oNode In aNodes
                If oNode IsNot oNodeHold Then
                    oNode.Reposition(oNodeHold, NodePosition.Previous)
                Else
                    oNodeHold = oNode.GetSibling(NodePosition.Next)
                End If
                ' Each node is marked selected again after it moves so the whole group is still
                ' selected when sorting is done.
                oNode.Selected = True
            Next

            ' The new order is written back through SaveTree, so the sort persists in the agenda
            ' items.
            SaveTree()

        End If
    End Sub

    Private Sub OpenSelectedItem()
        Dim oItem = GetSelectedItem.AsAgendaItem
        ' Nothing happens when the selected item is not an agenda item row.
        If oItem Is Nothing Then Exit Sub

        ' Linked records open in their own forms by their IDs; generic, header, continuation and
        ' speaker-signup items are edited as documents in place. Other item types are ignored.
        Select Case oItem.MinutesItemTypeID
            Case Enums.MinutesItemType.Resolution
                Main.App.OpenResolution(oItem.ResolutionID)
            Case Enums.MinutesItemType.Communication
                Main.App.OpenCommunication(oItem.CommunicationID)
            Case Enums.MinutesItemType.Publichearing
                Main.App.OpenPublicHearing(oItem.PublicHearingID)
            Case Enums.MinutesItemType.Attachment
                Main.App.OpenAttachment(oItem.AttachmentID)
            Case Enums.MinutesItemType.Generic, Enums.MinutesItemType.Header, Enums.MinutesItemType.Continuation, Enums.MinutesItemType.SpeakerSignup_Item
                OpenEditor(oItem)
        End Select
    End Sub

    Sub UnFinalizeAgenda()
        ' An agenda that is not finalized needs no change.
        If moRecord.IsFinalizedNull Then
            Exit Sub
        End If

        ' When the agency setting locks finalized agendas, un-finalizing is refused outright.
        If M2Common.Main.Master.AgencySettings.AgendaLockFinalized Then
            MsgBox("You can NOT Un-Finalize the Agenda because the Global settings prevent changes to Finalized Agenda.", MsgBoxStyle.Exclamation, "Agenda is Locked")
            Exit Sub
        End If

        If (MsgBox("This will mark the Agenda as Un-Finalized. If you continue your Agenda" & vbCrLf &
                   "will be Saved and you will receive another Warning about overwriting your Finalized Agenda." & vbCrLf & vbCrLf &
                   "Are you sure you want to continue?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Un-Finalize Agenda?") = MsgBoxResult.Cancel) Then Exit Sub

        ' Clearing Finalized and saving right away makes the change take effect without a separate
        ' save by the user.
        moRecord.SetFinalizedNull()
        SaveRecord(False)
    End Sub

    Sub FinalizeAgenda()
        ' Finalizing requires that the agenda document has been generated first; the Generated
        ' field must be set.
        If moRecord.IsGeneratedNull Then
            'User must generate agenda into gideon before agenda can 
            'be finalized in Gideon.
            MsgBox("You can NOT Finalize the Agenda until you have Generated the Agenda document.", MsgBoxStyle.Exclamation, "Agenda Document Must Be Generated")
            Exit Sub
        End If

        ' The confirmation text states whether the agenda can still be edited after finalizing,
        ' based on the agency's lock setting.
        Dim sFinalized = Util.IifT(M2Common.Main.Master.AgencySettings.AgendaLockFinalized,
                                   "and you will NOT be able to edit the Agenda later.",
                                   "but you will still have the ability to edit the Agenda later.")

        If (MsgBox("This will mark the Agenda as Finalized " & sFinalized & vbCrLf & vbCrLf & "Do you want to Finalize the Agenda?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Finalize Agenda?") = MsgBoxResult.Ok) Then
            ' The current time is stored as the finalized timestamp and the record is saved
            ' immediately.
            moRecord.Finalized = Now
            SaveRecord(False)
        End If
    End Sub

    Private Sub PublishAgenda()
        Try

            If moRecord.IsGeneratedNull() Then
                MsgExceptionUtil.MEx("You must generate the Agenda before it can be published.", MsgBoxStyle.Information, "Publish Agenda")
            End If

            'Check if agenda record has been altered
            Dim eResult = SaveRecord(True)
            If eResult = MsgBoxResult.Cancel Then
                Exit Sub
            End If

            'Get publish parameters
            Dim oForm = New frmPublish(RecordType.Agenda, moRecord.AgendaID)
            ' The publish dialog does the server-side publishing; cancelling it leaves the record
            ' untouched.
            If oForm.ShowDialog(Me) <> DialogResult.OK Then
                Exit Sub
            End If

            'Should the agenda record be saved again
            Dim bSaveRecord As Boolean = Util.HasChanges(moRecord, Nothing)

            'Mark as published and track version submitted
            If oForm.chkPublish.Checked Then
                ' Fields are only assigned when the value differs, so an unchanged value does not
                ' count as an edit.
                If moRecord.IsWebUploadNull OrElse moRecord.WebUpload <> oForm.txtPublish.ValueDateTime Then
                    moRecord.WebUpload = oForm.txtPublish.ValueDateTime
                End If
                If moRecord.WebUploadVersions <> oForm.cboWebUploadVersions.SelectedValueLong Then
                    ' CByte raises an OverflowException for values above 255; the general Catch
                    ' below shows its message.
                    moRecord.WebUploadVersions = CByte(oForm.cboWebUploadVersions.SelectedValueLong)
                End If
            ElseIf Not moRecord.IsWebUploadNull Then
                moRecord.SetWebUploadNull()
            End If

            ' The dialog published the values on the server: if the record had no pending changes
            ' before the publish fields were set, they are accepted so the record does not show as modified.
            If Not bSaveRecord Then moRecord.AcceptChanges()
        Catch ex As MsgException
            ex.ShowMessageBox()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Publishing Agenda")
        End Try
    End Sub

    Private Sub SelectPage(TabPage As UltraTabPageControl)

        ' Starts from the given page and walks up through every parent control, selecting the tab
        ' of each enclosing tab page so that a page nested inside other tab controls becomes
        ' visible.
        Dim o As Control = TabPage

        ' Now walk up the hierarchy till we get null (bypassed the root) or the type we're looking for
        Do While o IsNot Nothing
            If TypeOf o Is UltraTabPageControl Then
                DirectCast(o, UltraTabPageControl).Tab.Selected = True
            End If
            o = o.Parent
        Loop
    End Sub

    Sub HandleAddStatementMotion(sKey As String)
        ' The key is expected as a prefix, an underscore and a template ID; keys without an
        ' underscore or with a non-numeric suffix are ignored. For example, a key ending in "_42"
        ' loads template 42.
        Dim i = sKey.IndexOf("_")
        If i < 0 Then Exit Sub

        Dim s = sKey.Substring(i + 1)
        If IsNumeric(s) Then
            Dim oNew As AgendaItemRow
            Dim oTemplate = Data.Cache.Template.FindByTemplateID(Convert.ToInt32(s))
            ' Statement templates add a statement item; every other template type adds a motion
            ' item, both named after the template.
            If oTemplate.TemplateTypeID = M2Common.TemplateType.Statement Then
                oNew = AddStatement(oTemplate.TemplateName, Nothing, -1)
            Else
                oNew = AddMotion(oTemplate.TemplateName, Nothing, -1)
            End If
            ' The new item receives the template's file content before the editor opens, so the
            ' editor starts from the template text.
            LoadTemplateIntoItem(oTemplate, oNew)
            OpenEditor(oNew)
            Exit Sub
        End If
    End Sub

    Private Sub LoadTemplateIntoItem(iTemplateID As Integer, oItem As AgendaItemRow)
        Dim oTemplate = Data.Cache.Template.FindByTemplateID(iTemplateID)
        LoadTemplateIntoItem(oTemplate, oItem)
    End Sub

    Private Sub LoadTemplateIntoItem(oTemplate As TemplateRow, oItem As AgendaItemRow)
        ' A missing template leaves the item unchanged.
        If oTemplate Is Nothing Then Exit Sub
        Dim sFilePath = Data.GetCachedTemplatePath(oTemplate.TemplateID)
        ' The template file is read from the local cache; if it is not there it is downloaded once
        ' and checked again.
        If Not File.Exists(sFilePath) Then
            'Not in Cache, download
            Data.TemplateGet(oTemplate.TemplateID, String.Empty)
            sFilePath = Data.GetCachedTemplatePath(oTemplate.TemplateID)
            If Not File.Exists(sFilePath) Then
                ' If the download also fails the user is told and the item keeps no file data.
                MsgBox(Main.ProgramName & " was unable to retrieve the file for this template.", MsgBoxStyle.Exclamation, "Unable To Load Template")
                Exit Sub
            End If
        End If
        ' The file bytes and their format are copied together so the item's document can be opened
        ' in the right format.
        oItem.FileData = Util.ReadBinaryFile(sFilePath)
        oItem.FileFormat = oTemplate.FileFormat
    End Sub

    Private Sub OpenAgenda(ByVal iVersion As TemplateSetDocType)
        Dim sPath As String = Nothing
        Dim sName As String = Nothing
        Dim sFileFormat As String = Nothing

        ' Each document version has its own work path, caption suffix and file format field on the
        ' agenda record; for any other version the values stay Nothing.
        Select Case iVersion
            Case TemplateSetDocType.Agenda
                sPath = WorkPath
                sName = Text & " (Full)"
                sFileFormat = moRecord.FileFormat
            Case TemplateSetDocType.AgendaPublic
                sPath = WorkPathPublic
                sName = Text & " (Public)"
                sFileFormat = moRecord.FileFormatPublic
            Case TemplateSetDocType.AgendaBoard
                sPath = WorkPathBoard
                sName = Text & " (Board)"
                sFileFormat = moRecord.FileFormatBoard
            Case TemplateSetDocType.AgendaStaff
                sPath = WorkPathStaff
                sName = Text & " (Staff)"
                sFileFormat = moRecord.FileFormatStaff
        End Select

        Dim SaveDoc As frmEditWordDocument.SavingDoc = New frmEditWordDocument.SavingDoc(AddressOf SavingDocMonitor)
        ' The version is stored in a field because SavingDocMonitor receives only the document and
        ' needs it to pick the page-number column.
        miSavingDocVersion = iVersion
        Main.App.OpenEditDocument(sPath, sFileFormat, sName, False, False, CheckDocDefaultsEnum.NoCheck, SaveDoc)

    End Sub

    Private Sub SavingDocMonitor(ByVal Doc As Microsoft.Office.Interop.Word.Document)
        ' Runs when the edited Word document is saved and writes each AgendaItem bookmark's page
        ' number into the column that belongs to the version being edited.
        Dim sColName = MTUtil.GetPageNumColName(miSavingDocVersion, False)
        WordUtil.Word_SaveBookmarkPageNumbers(Doc, dsMain.AgendaItem.Columns(sColName), "AgendaItem")
    End Sub

    Private Sub SynchronizeAttachments(Optional ByVal bSummary As Boolean = True)
        Dim oItem As AgendaItemRow
        Dim iAdd As Integer = 0
        Dim iDelete As Integer = 0

        Try

            ' Tree refreshes are suppressed during the many row changes below and restored in
            ' Finally, which then redraws the tree once even if an error occurred.
            mfSuppressRefreshTree = True

            ' Resolutions are requeried first so the attachment-to-resolution links checked below
            ' are current.
            RequeryResolutions(True)

            'Add new attachments
            Dim oRows = Data.Cache.Attachment.Select(String.Empty, "Sort, Title")
            For i = 0 To oRows.Length - 1
                Dim oA = DirectCast(oRows(i), AttachmentRow)
                oItem = GetAgendaItem(oA)
                If oItem Is Nothing Then
                    'Not yet in agenda
                    If oA.IncludeAgendaID <> tri.None Then
                        oItem = GetAgendaItem(oA.ResolutionRow)
                        If oItem IsNot Nothing Then
                            Dim newItem = AddAttachment(oA, Nothing, 0)
                            If newItem IsNot Nothing AndAlso newItem.AgendaItemRowParent IsNot Nothing Then
                                ' The added item is placed under its parent resolution item at the
                                ' position computed from the attachment.
                                SetPositionAssigned(newItem, newItem.AgendaItemRowParent,
                                                       AttachmentDetermineOutlineSort(oA))
                            End If
                            iAdd += 1
                        End If
                    End If
                Else
                    If oA.IncludeAgendaID <> tri.None Then
                        ' Attachments already in the agenda are only repositioned when the agency
                        ' setting asks to keep attachment order.
                        If Main.Data.AgencySettings.AgendaMaintainAttachmentOrder Then
                            SetPositionAssigned(oItem, oItem.AgendaItemRowParent,
                                                   AttachmentDetermineOutlineSort(oA))
                        End If
                    Else
                        ' An attachment that is in the agenda but whose include option is None is
                        ' removed only after the user agrees.
                        If MsgBox("The Attachment '" & oA.Title & "'" & vbCrLf &
                               "is included in the agenda but the Include option is set to None." & vbCrLf &
                               "Would you like to remove the attachment from the Agenda outline?",
                               MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Remove Attachment") = MsgBoxResult.Yes Then
                            oItem.Delete()
                            iDelete += 1
                        End If
                    End If
                End If
            Next

            'See if agenda items reference deleted attachments
            For Each oItemRow As AgendaItemRow In dsMain.AgendaItem.Select("AgendaID=" & moRecord.AgendaID & " AND AttachmentID IS NOT NULL", String.Empty, DataViewRowState.Added)
                If dsMain.Attachment.FindByAttachmentID(oItemRow.AttachmentID) Is Nothing Then
                    MsgBox("An Agenda Item (" & MTUtil.GetOutlineNumFull(oItemRow, ".", True) & ") references an Attachment that has been deleted." & vbCrLf & "The Agenda Item has been removed from the outline.", MsgBoxStyle.Information, "Attachment Deleted")
                    oItemRow.Delete()
                    iDelete += 1
                End If
            Next

            ' The summary can be turned off; when shown, it reports the add and remove counts or
            ' that nothing changed.
            If bSummary Then
                If iAdd > 0 OrElse iDelete > 0 Then
                    MsgBox("There were " & iAdd & " attachments Added and " & iDelete & " attachments Removed from the Agenda.", MsgBoxStyle.Information, "Synchronize Attachments")
                Else
                    MsgBox("There were no attachments that needed to be added or deleted.", MsgBoxStyle.Information, "Synchronize Attachments")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Synchronizing Attachments")
        Finally
            mfSuppressRefreshTree = False
            RefreshEntireTree()
        End Try
    End Sub

End Class
