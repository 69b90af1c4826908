Imports Infragistics.Win

Namespace MTCUtil
''' <summary>
''' The draw filter of the agenda and minutes outline trees (treeMain.DrawFilter). It filters no
''' drawing phase, so every element is left to the tree's own drawing. DropPosition gives the place
''' of a drop on the trees.
''' </summary>
Public Class TreeDrop_Filter
    Implements IUIElementDrawFilter

    Public Function GetPhasesToFilter(ByRef drawParams As UIElementDrawParams) As DrawPhase Implements IUIElementDrawFilter.GetPhasesToFilter
        Return DrawPhase.None
    End Function

    Public Function DrawElement(ByVal drawPhase As DrawPhase, ByRef drawParams As UIElementDrawParams) As Boolean Implements IUIElementDrawFilter.DrawElement
        Return False
    End Function

    ''' <summary>
    ''' Where a drop at the point (the tree's client coordinates) goes: on a node that takes items (fOnNode, a section) the
    ''' middle third of its row on it, else the upper half above it and the lower half below it; None off the nodes.
    ''' </summary>
    Public Shared Function DropPosition(ByVal node As Infragistics.Win.UltraWinTree.UltraTreeNode, ByVal pointInTree As System.Drawing.Point, ByVal fOnNode As Boolean) As DropLinePositionEnum
        If node Is Nothing Then Return DropLinePositionEnum.None
        Dim iAt As Integer = (pointInTree.Y - node.Bounds.Top) * 6 \ Math.Max(1, node.Bounds.Height)
        If fOnNode AndAlso iAt >= 2 AndAlso iAt < 4 Then Return DropLinePositionEnum.OnNode
        Return If(iAt < 3, DropLinePositionEnum.AboveNode, DropLinePositionEnum.BelowNode)
    End Function
End Class
End Namespace
