Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Lists the Tag rows of the data cache (Lists > Tags). New and a double-click open the
''' Tag window; the list follows the data layer's RefreshTags event.
''' </summary>
Public Class frmTagList

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        AddHandler Main.Data.RefreshTags, AddressOf Data_RefreshTags
        ShowList()
    End Sub

    Protected Overrides Sub OnClosed(ByVal e As System.EventArgs)
        MyBase.OnClosed(e)
        ' The data layer outlives this window, so its event is let go.
        RemoveHandler Main.Data.RefreshTags, AddressOf Data_RefreshTags
    End Sub

    Private Sub Data_RefreshTags(ByVal Action As MTDataAction, ByVal dsReturn As M2Common.DB)
        ShowList()
    End Sub

    ''' <summary>
    ''' Copies the cached rows into the grid's data set, keeping the selected row selected.
    ''' </summary>
    Private Sub ShowList()
        Dim iSelectedID As Integer = SelectedID()
        dsMain.Tag.Clear()
        dsMain.Merge(Main.Data.Cache.Tag)
        dsMain.Tag.AcceptChanges()
        If iSelectedID <> 0 Then
            Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = InfragisticsUtil.Grid_FindRow(gridMain, "TagID", CStr(iSelectedID))
            If oRow IsNot Nothing Then gridMain.ActiveRow = oRow
        End If
    End Sub

    ''' <summary>
    ''' Reloads the rows from the server; the data layer refills its cache and raises RefreshTags.
    ''' </summary>
    Public Sub RefreshList()
        Try
            Me.Cursor = Cursors.WaitCursor
            Main.Data.TagGet()
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Loading Tags")
        Finally
            Me.Cursor = Cursors.Default
        End Try
        ShowList()
    End Sub

    ''' <summary>
    ''' The ID of the active row, or 0 when none is active.
    ''' </summary>
    Private Function SelectedID() As Integer
        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = gridMain.ActiveRow
        If oRow Is Nothing OrElse Not oRow.IsDataRow Then Return 0
        Return CInt(M2Common.Util.Nz(oRow.Cells("TagID").Value, 0))
    End Function

    Private Sub EditSelected()
        Dim iID As Integer = SelectedID()
        If iID <> 0 Then Main.App.OpenTag(iID)
    End Sub

    Private Sub DeleteSelected()
        Dim iID As Integer = SelectedID()
        If iID = 0 Then Return
        If StandardUtil.PromptDelete("Tag") <> MsgBoxResult.Ok Then Return
        Try
            ' The data layer removes the row from its cache and raises RefreshTags.
            Main.Data.TagDelete(iID)
            StandardUtil.PlaySound(ApplicationSound.Delete)
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Deleting Tag")
        End Try
        ShowList()
    End Sub

    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Select Case e.Tool.Key
            Case "TagNew"
                Main.App.OpenTag(0)
            Case "TagEdit"
                EditSelected()
            Case "TagDelete"
                DeleteSelected()
            Case "TagRefresh"
                RefreshList()
        End Select
    End Sub

    Private Sub gridMain_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles gridMain.DoubleClickRow
        EditSelected()
    End Sub

    Private Sub gridMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridMain.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                EditSelected()
                e.Handled = True
            Case Keys.Delete
                DeleteSelected()
                e.Handled = True
        End Select
    End Sub

End Class
