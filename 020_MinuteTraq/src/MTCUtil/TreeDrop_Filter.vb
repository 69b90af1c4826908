Imports Infragistics.Win

Namespace MTCUtil
''' <summary>
''' The draw filter of the agenda and minutes outline trees (treeMain.DrawFilter). It filters no
''' drawing phase, so every element is left to the tree's own drawing.
''' </summary>
Public Class TreeDrop_Filter
    Implements IUIElementDrawFilter

    Public Function GetPhasesToFilter(ByRef drawParams As UIElementDrawParams) As DrawPhase Implements IUIElementDrawFilter.GetPhasesToFilter
        Return DrawPhase.None
    End Function

    Public Function DrawElement(ByVal drawPhase As DrawPhase, ByRef drawParams As UIElementDrawParams) As Boolean Implements IUIElementDrawFilter.DrawElement
        Return False
    End Function
End Class
End Namespace
