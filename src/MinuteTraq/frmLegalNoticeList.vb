Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Lists the LegalNotice rows of the data cache (Lists > Legal Notices). New and a double-click open the
''' Legal Notice window; the list follows the data layer's RefreshLegalNotices event.
''' </summary>
Public Class frmLegalNoticeList

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        AddHandler Main.Data.RefreshLegalNotices, AddressOf Data_RefreshLegalNotices
        ' The server's notices: the cache may hold none of them, or only those this session opened or saved.
        RefreshList()
    End Sub

    Protected Overrides Sub OnClosed(ByVal e As System.EventArgs)
        MyBase.OnClosed(e)
        ' The data layer outlives this window, so its event is let go.
        RemoveHandler Main.Data.RefreshLegalNotices, AddressOf Data_RefreshLegalNotices
    End Sub

    Private Sub Data_RefreshLegalNotices(ByVal Action As MTDataAction, ByVal dsReturn As M2Common.DB)
        ShowList()
    End Sub

    ''' <summary>
    ''' Copies the cached rows into the grid's data set, keeping the selected row selected.
    ''' </summary>
    Private Sub ShowList()
        Dim iSelectedID As Integer = SelectedID()
        InfragisticsUtil.TableToValueList(gridMain.DisplayLayout.ValueLists("LegalNoticeType"), Main.Data.Cache.LegalNoticeType, "LegalNoticeTypeName")
        InfragisticsUtil.TableToValueList(gridMain.DisplayLayout.ValueLists("LegalNoticeStatus"), Main.Data.Cache.LegalNoticeStatus, "LegalNoticeStatusName")
        dsMain.LegalNotice.Clear()
        dsMain.Merge(Main.Data.Cache.LegalNotice)
        dsMain.LegalNotice.AcceptChanges()
        If iSelectedID <> 0 Then
            Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = InfragisticsUtil.Grid_FindRow(gridMain, "LegalNoticeID", CStr(iSelectedID))
            If oRow IsNot Nothing Then gridMain.ActiveRow = oRow
        End If
    End Sub

    ''' <summary>
    ''' Reloads the rows from the server; the data layer refills its cache and raises RefreshLegalNotices.
    ''' </summary>
    Public Sub RefreshList()
        Try
            Me.Cursor = Cursors.WaitCursor
            Main.Data.LegalNoticeFind("", "", Nothing, Nothing, "", 0, "")
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Loading Legal Notices")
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
        Return CInt(M2Common.Util.Nz(oRow.Cells("LegalNoticeID").Value, 0))
    End Function

    Private Sub EditSelected()
        Dim iID As Integer = SelectedID()
        If iID <> 0 Then Main.App.OpenLegalNotice(iID)
    End Sub

    Private Sub DeleteSelected()
        Dim iID As Integer = SelectedID()
        If iID = 0 Then Return
        If StandardUtil.PromptDelete("Legal Notice") <> MsgBoxResult.Ok Then Return
        Try
            ' The data layer removes the row from its cache and raises RefreshLegalNotices.
            Main.Data.LegalNoticeDelete(iID)
            StandardUtil.PlaySound(ApplicationSound.Delete)
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Deleting Legal Notice")
        End Try
        ShowList()
    End Sub

    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Select Case e.Tool.Key
            Case "LegalNoticeNew"
                Main.App.OpenLegalNotice(0)
            Case "LegalNoticeEdit"
                EditSelected()
            Case "LegalNoticeDelete"
                DeleteSelected()
            Case "LegalNoticeRefresh"
                RefreshList()
        End Select
    End Sub

    ''' <summary>
    ''' The task pane's details for the main window: the selected row, or the count.
    ''' </summary>
    Public Sub GetDetailInfo(ByRef Title As String, ByRef Info As String)
        Title = Text
        Info = String.Empty
        If gridMain.Selected.Rows.Count > 1 Then
            Info = gridMain.Selected.Rows.Count & " Legal Notices Selected."
        ElseIf SelectedID() <> 0 Then
            Main.App.SummarizeLegalNotice(dsMain.LegalNotice.FindByLegalNoticeID(SelectedID()), Title, Info)
        Else
            Info = gridMain.Rows.Count & " Legal Notices Found."
        End If
    End Sub

    Private Sub gridMain_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridMain.AfterRowActivate
        Main.App.RefreshTaskPaneDetails()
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
