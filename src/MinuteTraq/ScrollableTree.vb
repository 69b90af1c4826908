Imports Infragistics.Win.UltraWinTree

''' <summary>
''' The voter's agenda tree with a wide scroll bar for touch screens. ScrollValue is the index,
''' among the visible (expanded) nodes, of the node at the top; HideScrollbar hides the bar while
''' the nodes fit. The form hands its mouse wheel on through CheckMouseWheel.
''' </summary>
Public Class ScrollableTree

    Private mfHideScrollbar As Boolean
    Private mfSettingScroll As Boolean

    Public Sub New()
        InitializeComponent()
        RefreshScrollbar()
    End Sub

    Public ReadOnly Property Tree As UltraTree
        Get
            Return treeInner
        End Get
    End Property

    Public Property HideScrollbar As Boolean
        Get
            Return mfHideScrollbar
        End Get
        Set(value As Boolean)
            mfHideScrollbar = value
            RefreshScrollbar()
        End Set
    End Property

    Public Property ScrollValue As Integer
        Get
            Dim oTop As TreeNode = treeInner.TopNode
            If oTop Is Nothing Then Return 0
            Return Math.Max(0, VisibleNodes().IndexOf(oTop))
        End Get
        Set(value As Integer)
            Dim oNodes = VisibleNodes()
            If oNodes.Count = 0 Then Exit Property
            value = Math.Max(0, Math.Min(oNodes.Count - 1, value))
            treeInner.TopNode = TryCast(oNodes(value), UltraTreeNode)
            RefreshScrollbar()
        End Set
    End Property

    ''' <summary>
    ''' Scrolls three nodes per wheel notch when the pointer is over the tree, wherever the wheel
    ''' event was raised.
    ''' </summary>
    Public Sub CheckMouseWheel(ByVal e As MouseEventArgs)
        If Not Visible Then Exit Sub
        If Not RectangleToScreen(ClientRectangle).Contains(Cursor.Position) Then Exit Sub
        ScrollValue -= (e.Delta \ 120) * 3
    End Sub

    ''' <summary>
    ''' The nodes shown, top to bottom: the roots and the children of expanded nodes.
    ''' </summary>
    Private Function VisibleNodes() As List(Of TreeNode)
        Dim oList As New List(Of TreeNode)
        Dim oNode As TreeNode = If(treeInner.GetNodeCount(False) > 0, DirectCast(treeInner, TreeView).Nodes(0), Nothing)
        Do While oNode IsNot Nothing
            oList.Add(oNode)
            oNode = oNode.NextVisibleNode
        Loop
        Return oList
    End Function

    Private Sub RefreshScrollbar()
        If mfSettingScroll Then Exit Sub
        mfSettingScroll = True
        Try
            Dim iCount As Integer = VisibleNodes().Count
            Dim iPage As Integer = Math.Max(1, treeInner.VisibleCount)
            scrollVertical.Minimum = 0
            scrollVertical.Maximum = Math.Max(0, iCount - 1)
            scrollVertical.LargeChange = iPage
            scrollVertical.SmallChange = 1
            scrollVertical.Value = Math.Min(scrollVertical.Maximum, ScrollValue)
            scrollVertical.Visible = Not (mfHideScrollbar AndAlso iCount <= iPage)
        Finally
            mfSettingScroll = False
        End Try
    End Sub

    Private Sub scrollVertical_Scroll(sender As Object, e As ScrollEventArgs) Handles scrollVertical.Scroll
        If mfSettingScroll Then Exit Sub
        ScrollValue = e.NewValue
    End Sub

    Private Sub treeInner_AfterExpandOrCollapse(sender As Object, e As NodeEventArgs) Handles treeInner.AfterExpand, treeInner.AfterCollapse
        RefreshScrollbar()
    End Sub

    Private Sub ScrollableTree_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        RefreshScrollbar()
    End Sub

End Class
