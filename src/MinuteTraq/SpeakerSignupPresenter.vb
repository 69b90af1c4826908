' Links speaker signup data to an Infragistics outline tree on a minutes or agenda form.
' SpeakerSignupTreeHandler answers the form's toolbar, drag-drop, delete and label-edit events for
' outline items. It changes speakers and signup items through the shared SpeakerSignupHandler,
' then asks the form to redraw its tree. CreateVirtualChildren builds speaker outline items from
' the handler's signup items. FillVirtualChildrenIntoTree shows those items under a parent as
' "SPK"-keyed nodes, updating existing nodes and removing any whose outline item is gone. Option
' Compare Text makes the Select Case matching on tool keys case-insensitive.
Option Compare Text

Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports MinuteTraq.MTCUtil
Imports M2Common.CommonUtil
Imports ElteVia.PresentationModels.SpeakerSignupModels
Imports Infragistics.Win.UltraWinTree

Public Class SpeakerSignupTreeHandler

    ''' <summary>
    ''' Supplies everything the tree side needs: toolbar manager, outline items, tree nodes, icons
    ''' and the table type that picks agenda or minutes data.
    ''' </summary>
    Private mForm As IFormWithOutline
    ''' <summary>
    ''' Owns the speaker collection and the auto-filler that deletions are pushed into.
    ''' </summary>
    Private mSpeakerHandler As SpeakerSignupHandler

    ''' <summary>
    ''' Tool keys matched against the key the form passes in; matching ignores case under Option
    ''' Compare Text.
    ''' </summary>
    Const CKeySpeakerMenu = "SpeakerSignupMenu"
    Const CKeyDefault = "SpeakerSignupDefault"
    Const CKeyByItem = "SpeakerPolicyByItem"
    Const CKeyBySection = "SpeakerPolicyBySection"
    Const CKeyDeny = "SpeakerPolicyDeny"
    Const CKeyMinutesTree = "MinutesTree"
    Const CKeyMinutesTreeDelete = "MinutesTreeDelete"
    Const CKeyAgendaTree = "AgendaTree"
    Const CKeyAgendaTreeDelete = "AgendaTreeDelete"

    ''' <summary>
    ''' Stores itself as the handler's TreeHandler, so the two objects hold each other; building
    ''' another tree handler on the same handler replaces that link.
    ''' </summary>
    Sub New(form As IFormWithOutline, speakerHandler As SpeakerSignupHandler)
        mForm = form
        mSpeakerHandler = speakerHandler
        speakerHandler.TreeHandler = Me
    End Sub

    ''' <summary>
    ''' Prepares the speaker submenu before the minutes or agenda tree menu opens, so its checks
    ''' mirror the selected item.
    ''' </summary>
    Function HandleBeforeToolDropdown(key As String, selectedItem As IOutlineItem) As Boolean
        Dim toolbarsManager = mForm.ToolbarManager
        Select Case key
            Case CKeyMinutesTree, CKeyAgendaTree
                ' The speaker menu shows only for Item or Section rows; with nothing selected it
                ' is hidden and the check states are left as they were.
                toolbarsManager.Tools(CKeySpeakerMenu).SharedProps.Visible = selectedItem IsNot Nothing AndAlso (selectedItem.ItemType = Enums.MinutesItemType.Item Or selectedItem.ItemType = Enums.MinutesItemType.Section)
                If selectedItem IsNot Nothing Then
                    toolbarsManager.Tools(CKeySpeakerMenu).SharedProps.Visible = selectedItem.ItemType = Enums.MinutesItemType.Item Or selectedItem.ItemType = Enums.MinutesItemType.Section
                    InfragisticsUtil.SetCheckTool(toolbarsManager, CKeyDefault, selectedItem.IsSpeakerSignupDefault)
                    ' The three policy checks come from one nullable value, so at most one is
                    ' checked, and a policy of Nothing leaves all three unchecked.
                    InfragisticsUtil.SetCheckTool(toolbarsManager, CKeyByItem, selectedItem.SpeakerSignupPolicy.HasValue AndAlso selectedItem.SpeakerSignupPolicy.Value = Enums.SpeakerSignupPolicy.AllowSpeaker)
                    InfragisticsUtil.SetCheckTool(toolbarsManager, CKeyBySection, selectedItem.SpeakerSignupPolicy.HasValue AndAlso selectedItem.SpeakerSignupPolicy.Value = Enums.SpeakerSignupPolicy.AllowBySection)
                    InfragisticsUtil.SetCheckTool(toolbarsManager, CKeyDeny, selectedItem.SpeakerSignupPolicy.HasValue AndAlso selectedItem.SpeakerSignupPolicy.Value = Enums.SpeakerSignupPolicy.DenyAll)
                End If
                ' False is returned for every key, including the two tree menus updated here.
                Return False
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Returns True when the key belongs to this handler; for delete keys it returns whatever
    ''' HandleDelete reports.
    ''' </summary>
    Function HandleToolClick(key As String, selectedItem As IOutlineItem) As Boolean
        Dim toolbarsManager = mForm.ToolbarManager
        Select Case key
            Case CKeyMinutesTreeDelete, CKeyAgendaTreeDelete
                Return HandleDelete(selectedItem)
            Case CKeyDefault
                ' Acts on the tool's current Checked state rather than toggling the item's own
                ' flag.
                If InfragisticsUtil.GetCheckTool(toolbarsManager, key, False).Checked Then
                    ' Keeps a single default: every other outline item loses the flag first, while
                    ' Speaker and SpeakerSignupItem rows are skipped and never touched.
                    For Each item In mForm.GetTreeOutlineItems().Where(Function(i) i.ID <> selectedItem.ID AndAlso i.ItemType <> Enums.MinutesItemType.Speaker AndAlso i.ItemType <> Enums.MinutesItemType.SpeakerSignupItem)
                        item.IsSpeakerSignupDefault = False
                    Next
                    selectedItem.IsSpeakerSignupDefault = True
                Else
                    selectedItem.IsSpeakerSignupDefault = False
                End If
            Case CKeyByItem
                If InfragisticsUtil.GetCheckTool(toolbarsManager, key, False).Checked Then
                    selectedItem.SpeakerSignupPolicy = Enums.SpeakerSignupPolicy.AllowSpeaker
                Else
                    ' Unchecking any policy tool clears the policy to Nothing rather than
                    ' restoring an earlier value.
                    selectedItem.SpeakerSignupPolicy = Nothing
                End If
            Case CKeyBySection
                If InfragisticsUtil.GetCheckTool(toolbarsManager, key, False).Checked Then
                    selectedItem.SpeakerSignupPolicy = Enums.SpeakerSignupPolicy.AllowBySection
                Else
                    selectedItem.SpeakerSignupPolicy = Nothing
                End If
            Case CKeyDeny
                If InfragisticsUtil.GetCheckTool(toolbarsManager, key, False).Checked Then
                    selectedItem.SpeakerSignupPolicy = Enums.SpeakerSignupPolicy.DenyAll
                Else
                    selectedItem.SpeakerSignupPolicy = Nothing
                End If
            Case Else
                Return False
        End Select
        Return True
    End Function

    ''' <summary>
    ''' True means the drop must be refused. A speaker-type row may only be reordered among its
    ''' siblings. For example, dragging speaker A onto speaker B under the same Item, where B has no
    ''' StartTime, returns False.
    ''' </summary>
    Function IsIllegalSpeakerDrop(dragItem As IOutlineItem, dropItem As IOutlineItem) As Boolean
        Dim isDragSpeaker = dragItem.ItemType = Enums.MinutesItemType.Speaker Or dragItem.ItemType = Enums.MinutesItemType.SpeakerSignupItem
        Dim isDropSpeaker = dropItem.ItemType = Enums.MinutesItemType.Speaker Or dropItem.ItemType = Enums.MinutesItemType.SpeakerSignupItem
        If isDragSpeaker Then
            If Not isDropSpeaker Then Return True
            If Not dragItem.Parent.IsEqualTo(dropItem.Parent) Then Return True
            ' A target with a StartTime, or a drop of a row onto itself, is refused.
            If dropItem.StartTime.HasValue OrElse dragItem.ID = dropItem.ID Then Return True
        End If
        If isDragSpeaker AndAlso dropItem.ItemType = Enums.MinutesItemType.Meeting Then
            Return True
        End If
        ' A Meeting row may not be dropped onto a speaker-type row; other non-speaker drags fall
        ' through as legal.
        If isDropSpeaker AndAlso dragItem.ItemType = Enums.MinutesItemType.Meeting Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Deletes only Speaker and SpeakerSignupItem rows. Other types return False so the caller
    ''' treats the key as not handled.
    ''' </summary>
    Function HandleDelete(selectedItem As IOutlineItem) As Boolean
        Dim needsRefresh = False
        Try
            If selectedItem Is Nothing Then Return False
            If selectedItem.ItemType = Enums.MinutesItemType.Speaker Then
                ' Answering No still returns True: the delete was handled, and nothing changes or
                ' redraws.
                If MsgBox("Are you sure you want to remove this speaker? This action cannot be undone.", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return True
                ' Set only after confirmation, so the Finally block redraws the tree exactly when
                ' something was removed, even if a later step throws.
                needsRefresh = True
                Dim speaker = mSpeakerHandler.SpeakerCollection.FindByID(selectedItem.ChildID.ToInt)
                ' Removal is a WasDeleted mark plus removal from the auto-filler; the object stays
                ' in the collection.
                speaker.WasDeleted = True
                mSpeakerHandler.AutoFiller.Remove(speaker)
                Return True
            End If
            If selectedItem.ItemType = Enums.MinutesItemType.SpeakerSignupItem Then
                If MsgBox("Are you sure you want to remove this item? This action cannot be undone.", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return True
                needsRefresh = True
                Dim speakerItem = mSpeakerHandler.SpeakerCollection.GetOutlineItems.FindByID(selectedItem.ChildID.ToInt)
                speakerItem.WasDeleted = True
                mSpeakerHandler.AutoFiller.Remove(speakerItem)
                Return True
            End If
            Return False
        Finally
            If needsRefresh Then
                mForm.RefreshTree()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Any row's new text becomes its OverrideTitle. For speaker rows the name is also written into
    ''' the speaker's contact record.
    ''' </summary>
    Sub HandleLabelEdit(item As IOutlineItem, newText As String)
        If item.ItemType = Enums.MinutesItemType.Speaker Then
            Dim speaker = mSpeakerHandler.SpeakerCollection.FindByID(item.ChildID.ToInt)
            If speaker IsNot Nothing Then
                speaker.ContactInfo.Name = newText
            End If
        ElseIf item.ItemType = Enums.MinutesItemType.SpeakerSignupItem Then
            ' A signup row renames the speaker it points to through SpeakerID, so every row for
            ' that speaker shows the new name after the redraw.
            Dim speakerItem = mSpeakerHandler.SpeakerCollection.GetOutlineItems.FindByID(item.ChildID)
            If speakerItem IsNot Nothing Then
                Dim speaker = mSpeakerHandler.SpeakerCollection.FindByID(speakerItem.SpeakerID)
                If speaker IsNot Nothing Then
                    speaker.ContactInfo.Name = newText
                End If
            End If
        End If
        item.OverrideTitle = newText
        mForm.RefreshTree()
    End Sub

    ''' <summary>
    ''' Syncs the tree nodes under one outline item with its SpeakerSignupOutlineItem children and
    ''' returns those children.
    ''' </summary>
    Function FillVirtualChildrenIntoTree(item As IOutlineItem) As IEnumerable(Of IOutlineItem)
        'fill in existing nodes
        Dim virtualChildren = mForm.GetTreeOutlineItems.FindByParentID(item.ID).OfType(Of SpeakerSignupOutlineItem).ToArray()
        'Normalize the parent
        Dim speakerItems = mSpeakerHandler.SpeakerCollection.GetOutlineItems().ToDictionarySafe(Function(o) o.ID, Function(o) o)
        ' Every child is re-parented onto the passed item before the node loop, which looks up
        ' parent nodes through that Parent.
        For Each virtualChild As IOutlineItem In virtualChildren
            virtualChild.Parent = item
            ' ...and takes its speaker's item as the speakers were last loaded (the outline keeps its items over a reload).
            DirectCast(virtualChild, SpeakerSignupOutlineItem).UpdateOutlineItemReference(speakerItems)
        Next
        For Each virtualChild In virtualChildren
            Dim parentNode = mForm.GetNodeByKey(virtualChild.Parent.ID)
            ' Children whose parent has no tree node yet are skipped and get no node this time.
            If parentNode Is Nothing Then Continue For
            ' Speaker nodes are keyed "SPK" plus the item ID, so they never collide with ordinary
            ' outline node keys.
            Dim virtualNode = mForm.GetNodeByKey("SPK" & virtualChild.ID)
            If virtualNode Is Nothing Then
                virtualNode = New UltraTreeNode("SPK" & virtualChild.ID)
                parentNode.Nodes.Add(virtualNode)
                'Make the spacer for the date/time column
                virtualNode.Override.NodeAppearance.Image = My.Resources.lock_spacer
                virtualNode.Override.NodeAppearance.ImageHAlign = Infragistics.Win.HAlign.Left
                virtualNode.Override.NodeAppearance.ImageVAlign = Infragistics.Win.VAlign.Middle
            End If
            Dim speaker = virtualChild.Speaker
            If virtualChild.Parent.ItemType = Enums.MinutesItemType.Item Then
                ' Under an Item the name is prefixed with the child's outline number; under a
                ' Section only the name shows.
                virtualNode.Text = virtualChild.GetOutlineNumWithSeparator & speaker.ContactInfo.Name
            Else
                virtualNode.Text = speaker.ContactInfo.Name
            End If
            virtualNode.Override.LabelEdit = Infragistics.Win.DefaultableBoolean.False 'Not Editable

            virtualNode.LeftImages.Clear()
            ' Three-state approval picks one icon: Nothing gives the plain speaker icon, True the
            ' approve icon, False the disapprove icon. The list is cleared first so icons never
            ' pile up across refreshes.
            Dim speakerApproves = virtualChild.OutlineInfo.Details.SpeakerApproves
            If Not speakerApproves.HasValue Then
                virtualNode.LeftImages.Add(mForm.TreeIconSpeaker)
            ElseIf speakerApproves.Value Then
                virtualNode.LeftImages.Add(mForm.TreeIconSpeakerApproves)
            Else
                virtualNode.LeftImages.Add(mForm.TreeIconSpeakerDisapproves)
            End If

            ' The one-based RelativeSortOrder becomes a zero-based index, clamped at 0: order 3
            ' goes to index 2, and orders 1 and 0 both go to index 0.
            virtualNode.Reposition(parentNode.Nodes, Math.Max(virtualChild.RelativeSortOrder - 1, 0))
        Next
        'Clear all nodes that have been deleted
        Dim nodeToDelete = mForm.GetNodeByKey(item.ID.ToString)
        If nodeToDelete IsNot Nothing Then
            ' Stale nodes are collected first and removed afterwards, so the Nodes collection is
            ' not changed while it is being enumerated.
            Dim nodesToRemove As New List(Of UltraTreeNode)
            For Each child In nodeToDelete.Nodes
                If child.Key.StartsWith("SPK") AndAlso mForm.GetTreeOutlineItems.FindByKey(child.Key) Is Nothing Then
                    nodesToRemove.Add(child)
                End If
            Next
            For Each child In nodesToRemove
                child.Remove()
            Next
        End If
        Return virtualChildren
    End Function


    ''' <summary>
    ''' Returns an empty array unless the agency's SpeakerSignupAutoFillDefault setting equals 20.
    ''' </summary>
    Function CreateVirtualChildren() As SpeakerSignupOutlineItem()
        If M2Common.Main.Master.AgencySettings.SpeakerSignupAutoFillDefault <> 20 Then Return New SpeakerSignupOutlineItem() {} 'skip this attempt
        Dim newChildren As New List(Of IOutlineItem)()

        ' Keeps signup items that are flagged for auto-fill on this table, linked to an agenda or
        ' minutes item and not deleted. An auto-fill flag of Nothing counts as False. The result
        ' is sorted for the table type before being mapped.
        Return M2Common.Util.SelectArray(Of SpeakerSignupItemOutlineView, SpeakerSignupOutlineItem)(mSpeakerHandler.SpeakerCollection.GetOutlineItems().Where(Function(o) o.GetAutoFillAgendaOrMinutes(mForm.TableType).GetValueOrDefault AndAlso Not o.Details.AgendaOrMinutesItem(mForm.TableType).IsNullOrEmpty AndAlso Not o.WasDeleted).Sort(mForm.TableType), AddressOf CreateVirtualOutlineItem)

    End Function
    Private Function CreateVirtualOutlineItem(item As SpeakerSignupItemOutlineView) As SpeakerSignupOutlineItem
        ' The parent is the tree outline item whose ID matches the agenda or minutes item chosen
        ' by the form's table type. The new item also gets the speaker looked up by SpeakerID.
        Dim parentID = item.Details.AgendaOrMinutesItem(mForm.TableType).ID
        Dim parent = mForm.GetTreeOutlineItems.FindByID(parentID, False)
        Return New SpeakerSignupOutlineItem(item, mSpeakerHandler.SpeakerCollection.FindByID(item.SpeakerID), parent, mForm.TableType)
    End Function

End Class

''' <summary>
''' Helper that chooses between the agenda and minutes lookup of a signup item from a table type.
''' </summary>
Public Module SpeakerTreeUtil
    ''' <summary>
    ''' Any table other than tblAgendaItems or the wizard's Agenda yields the minutes item.
    ''' </summary>
    Function GetTreeItem(item As SpeakerSignupItemOutlineView, agendaOrMinutes As Enums.M2Table) As Lookup
        If agendaOrMinutes = Enums.M2Table.tblAgendaItems OrElse agendaOrMinutes = Enums.M2Table.Agenda Then
            Return item.Details.AgendaItem
        Else
            Return item.Details.MinutesItem
        End If
    End Function
End Module
