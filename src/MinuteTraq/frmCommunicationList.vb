Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Finds Communication rows (Search > Communications) through the data layer's CommunicationFind by
''' text, type and received dates. New and a double-click open the Communication window; the list
''' follows the data layer's RefreshCommunications event.
''' </summary>
Public Class frmCommunicationList

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        AddHandler Main.Data.RefreshCommunications, AddressOf Data_RefreshCommunications
        InfragisticsUtil.TableToValueList(cboType, Main.Data.Cache.CommunicationType, "CommunicationTypeName")
        Dim vlLookup As New Infragistics.Win.ValueList
        InfragisticsUtil.TableToValueList(vlLookup, Main.Data.Cache.CommunicationType, "CommunicationTypeName")
        gridMain.DisplayLayout.Bands(0).Columns("CommunicationTypeID").ValueList = vlLookup
        Dim vlStatus As New Infragistics.Win.ValueList
        InfragisticsUtil.TableToValueList(vlStatus, Main.Data.Cache.CommunicationStatus, "CommunicationStatusName")
        gridMain.DisplayLayout.Bands(0).Columns("CommunicationStatusID").ValueList = vlStatus
        ShowList()
    End Sub

    Protected Overrides Sub OnClosed(ByVal e As System.EventArgs)
        MyBase.OnClosed(e)
        ' The data layer outlives this window, so its event is let go.
        RemoveHandler Main.Data.RefreshCommunications, AddressOf Data_RefreshCommunications
    End Sub

    Private Sub Data_RefreshCommunications(ByVal Action As MTDataAction, ByVal dsReturn As M2Common.DB)
        ShowList()
    End Sub

    ''' <summary>
    ''' Copies the cached rows into the grid's data set, keeping the selected row selected.
    ''' </summary>
    Private Sub ShowList()
        Dim iSelectedID As Integer = SelectedID()
        dsMain.Communication.Clear()
        For Each oRow As CommunicationRow In Main.Data.Cache.Communication.Select(FilterText(), "Received DESC")
            dsMain.Communication.ImportRow(oRow)
        Next
        dsMain.Communication.AcceptChanges()
        If iSelectedID <> 0 Then
            Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = InfragisticsUtil.Grid_FindRow(gridMain, "CommunicationID", CStr(iSelectedID))
            If oRow IsNot Nothing Then gridMain.ActiveRow = oRow
        End If
    End Sub

    ''' <summary>
    ''' Reloads the rows from the server; the data layer refills its cache and raises RefreshCommunications.
    ''' </summary>
    Public Sub RefreshList()
        Try
            Me.Cursor = Cursors.WaitCursor
            Main.Data.CommunicationFind(If(txtFrom.IsEmpty, Date.MinValue, txtFrom.ValueDateTime), If(txtTo.IsEmpty, Date.MaxValue, txtTo.ValueDateTime), If(cboType.SelectedValue Is Nothing, 0, CInt(cboType.SelectedValue)), txtFind.Text.Trim, False, 0, 500, 0)
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Loading Communications")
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
        Return CInt(M2Common.Util.Nz(oRow.Cells("CommunicationID").Value, 0))
    End Function

    Private Sub EditSelected()
        Dim iID As Integer = SelectedID()
        If iID <> 0 Then Main.App.OpenCommunication(iID)
    End Sub

    Private Sub DeleteSelected()
        Dim iID As Integer = SelectedID()
        If iID = 0 Then Return
        If StandardUtil.PromptDelete("Communication") <> MsgBoxResult.Ok Then Return
        Try
            ' The data layer removes the row from its cache and raises RefreshCommunications.
            Main.Data.CommunicationDelete(iID)
            StandardUtil.PlaySound(ApplicationSound.Delete)
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Deleting Communication")
        End Try
        ShowList()
    End Sub

    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Select Case e.Tool.Key
            Case "CommunicationNew"
                Main.App.OpenCommunication(0)
            Case "CommunicationEdit"
                EditSelected()
            Case "CommunicationDelete"
                DeleteSelected()
            Case "CommunicationRefresh"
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

    ''' <summary>
    ''' The rows of the cache that match the find box, type and dates, as a DataTable filter.
    ''' </summary>
    Private Function FilterText() As String
        Dim lstParts As New List(Of String)
        If Not txtFind.IsEmpty Then
            Dim sText As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
            lstParts.Add("(Subject LIKE '%" & sText & "%' OR Details LIKE '%" & sText & "%')")
        End If
        If cboType.SelectedValue IsNot Nothing Then lstParts.Add("CommunicationTypeID = " & CInt(cboType.SelectedValue))
        If Not txtFrom.IsEmpty Then lstParts.Add("Received >= #" & txtFrom.ValueDateTime.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "#")
        If Not txtTo.IsEmpty Then lstParts.Add("Received < #" & txtTo.ValueDateTime.AddDays(1).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "#")
        Return String.Join(" AND ", lstParts)
    End Function

    Private Sub cmdFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        RefreshList()
    End Sub

    ''' <summary>
    ''' The main window's task pane shows the active Communication in its Details group.
    ''' </summary>
    Public Sub GetDetailInfo(ByRef Title As String, ByRef Info As String)
        Title = Text
        Info = String.Empty
        If gridMain.Selected.Rows.Count > 1 Then
            Info = gridMain.Selected.Rows.Count & " Communications Selected."
        ElseIf SelectedID() <> 0 Then
            Main.App.SummarizeCommunication(dsMain.Communication.FindByCommunicationID(SelectedID()), Title, Info)
        Else
            Info = gridMain.Rows.Count & " Communications Found."
        End If
    End Sub

    Private Sub gridMain_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridMain.AfterRowActivate
        Main.App.RefreshTaskPaneDetails()
    End Sub

End Class
