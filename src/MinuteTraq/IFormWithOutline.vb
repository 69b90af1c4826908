' Declares what a form with an outline tree exposes: its outline items, table type, current item
' and meeting, tree node lookup by key, tree and speaker refreshes, adding an item of a given
' MinutesItemType, and integer speaker icon values. It inherits IWithLegacyDataset, so every
' implementer must also take data-change notices by M2Table.
Imports Infragistics.Win.UltraWinTree

Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums

Public Interface IFormWithOutline
    Inherits IWithLegacyDataset

    Function GetTreeOutlineItems() As OutlineCollection

    ReadOnly Property AgendaOutlineItems() As IEnumerable(Of IOutlineItem)
    ReadOnly Property TableType() As M2Table
    ReadOnly Property CurrentItem() As IOutlineItem
    ReadOnly Property CurrentMeetingID() As Integer

    Function GetNodeByKey(ByVal key As String) As UltraTreeNode

    Sub RefreshTree()
    Sub RefreshSpeakersInTree(ByVal items As IEnumerable(Of IOutlineItem))

    Function AddNewItem(ByVal type As MinutesItemType) As IOutlineItem

    ReadOnly Property TreeIconSpeaker() As Integer
    ReadOnly Property TreeIconSpeakerDisapproves() As Integer
    ReadOnly Property TreeIconSpeakerApproves() As Integer
    ''' <summary>The form's toolbar manager; the speaker grid shows and hides its tools there.</summary>
    ReadOnly Property ToolbarManager As MinuteTraq.GarnoDor.Controls.ToolBarsManager
End Interface
