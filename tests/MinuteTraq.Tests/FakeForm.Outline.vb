Imports Infragistics.Win.UltraWinTree
Imports MinuteTraqMisc

Namespace Tests
''' <summary>
''' The members of IFormWithOutline that the first commit's FakeForm.vb lacks, and the TreeOutlineItems
''' its tests read: the outline is the minutes items of the loaded minutes, as the minutes window builds
''' it. The fake form has no tree, so there is no node, no current item and nothing to redraw.
''' </summary>
Partial Class FakeForm
    Private mOutline As OutlineCollection

    Public ReadOnly Property TreeOutlineItems As OutlineCollection
        Get
            If mOutline Is Nothing Then
                mOutline = New OutlineCollection(Nothing, Sub(o As OutlineCollection) o.Refresh(DirectCast(DS.MinutesItem.Select("MinutesID=" & mMinutes.MinutesID, "Sort", DataViewRowState.CurrentRows), M2Common.DB_1_0.MinutesItemRow())))
            End If
            Return mOutline
        End Get
    End Property

    Public ReadOnly Property CurrentItem As IOutlineItem Implements IFormWithOutline.CurrentItem
        Get
            Return Nothing
        End Get
    End Property

    Public Function GetNodeByKey(key As String) As UltraTreeNode Implements IFormWithOutline.GetNodeByKey
        Return Nothing
    End Function

    Public Sub RefreshSpeakersInTree(items As IEnumerable(Of IOutlineItem)) Implements IFormWithOutline.RefreshSpeakersInTree
    End Sub

    Public ReadOnly Property ToolbarManager As MinuteTraq.GarnoDor.Controls.ToolBarsManager Implements IFormWithOutline.ToolbarManager
        Get
            Return Nothing
        End Get
    End Property
End Class
End Namespace
