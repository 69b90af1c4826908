' Bit flags for where a drop line sits relative to a node.
Namespace MTCUtil
<Flags()> _
Public Enum DropLinePositionEnum
    None = 0
    OnNode = 1
    AboveNode = 2
    BelowNode = 4
    ''' <summary>
    ''' 7 equals OnNode Or AboveNode Or BelowNode.
    ''' </summary>
    All = 7
End Enum
End Namespace
