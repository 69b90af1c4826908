Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Finds Minutes rows (Search > Minutes) through the data layer's MinutesFind by text and meeting
''' dates. New and a double-click open the Minutes Maker; the list follows the data layer's
''' RefreshMinutes event.
''' </summary>
Public Class frmMinutesList

    ' The minutes the last find returned; Nothing until a find has run, when every cached row shows.
    Private mlstFound As List(Of Integer)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        AddHandler Main.Data.RefreshMinutes, AddressOf Data_RefreshMinutes
        Dim vlStatus As New Infragistics.Win.ValueList
        InfragisticsUtil.TableToValueList(vlStatus, Main.Data.Cache.MinutesStatus, "MinutesStatusName")
        gridMain.DisplayLayout.Bands(0).Columns("MinutesStatusID").ValueList = vlStatus
        ShowList()
    End Sub

    Protected Overrides Sub OnClosed(ByVal e As System.EventArgs)
        MyBase.OnClosed(e)
        ' The data layer outlives this window, so its event is let go.
        RemoveHandler Main.Data.RefreshMinutes, AddressOf Data_RefreshMinutes
    End Sub

    Private Sub Data_RefreshMinutes(ByVal Action As MTDataAction, ByVal dsReturn As M2Common.DB)
        ShowList()
    End Sub

    ''' <summary>
    ''' Copies the cached rows into the grid's data set, keeping the selected row selected.
    ''' </summary>
    Private Sub ShowList()
        Dim iSelectedID As Integer = SelectedID()
        dsMain.Minutes.Clear()
        For Each oRow As MinutesRow In Main.Data.Cache.Minutes
            If mlstFound Is Nothing OrElse mlstFound.Contains(oRow.MinutesID) Then dsMain.Minutes.ImportRow(oRow)
        Next
        dsMain.Minutes.AcceptChanges()
        ' The meeting column shows the meeting's date.
        Dim vlMeetings As New Infragistics.Win.ValueList
        InfragisticsUtil.TableToValueList(vlMeetings, Main.Data.Cache.Meeting, "{MeetingDate:M/d/yyyy h:mm tt}")
        gridMain.DisplayLayout.Bands(0).Columns("MeetingID").ValueList = vlMeetings
        If iSelectedID <> 0 Then
            Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = InfragisticsUtil.Grid_FindRow(gridMain, "MinutesID", CStr(iSelectedID))
            If oRow IsNot Nothing Then gridMain.ActiveRow = oRow
        End If
    End Sub

    ''' <summary>
    ''' Reloads the rows from the server; the data layer refills its cache and raises RefreshMinutes.
    ''' </summary>
    Public Sub RefreshList()
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim dsFound As M2Common.DB = Main.Data.MinutesFind(MinuteTraqService.MinutesFindTextFields.mftAll, txtFind.Text.Trim, String.Empty, MinuteTraqService.MinutesFindDateFields.mfdtAll, If(txtFrom.IsEmpty, Date.MinValue, txtFrom.ValueDateTime), If(txtTo.IsEmpty, Date.MaxValue, txtTo.ValueDateTime.AddDays(1)), MinuteTraqService.MinutesFindUserFields.mfuAll, String.Empty, MinuteTraqService.MinutesFindOtherFields.mfoAll, String.Empty, String.Empty, String.Empty, 500)
            mlstFound = New List(Of Integer)
            For Each oRow As MinutesRow In dsFound.Minutes
                mlstFound.Add(oRow.MinutesID)
            Next
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Loading Minutes")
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
        Return CInt(M2Common.Util.Nz(oRow.Cells("MinutesID").Value, 0))
    End Function

    Private Sub EditSelected()
        Dim iID As Integer = SelectedID()
        If iID <> 0 Then Main.App.OpenMinutes(iID)
    End Sub

    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Select Case e.Tool.Key
            Case "MinutesNew"
                Main.App.OpenMinutes(0)
            Case "MinutesEdit"
                EditSelected()
            Case "MinutesRefresh"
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
        End Select
    End Sub

    Private Sub cmdFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        RefreshList()
    End Sub

    ''' <summary>
    ''' The main window's task pane shows the active Minutes in its Details group.
    ''' </summary>
    Public Sub GetDetailInfo(ByRef Title As String, ByRef Info As String)
        Title = Text
        Info = String.Empty
        If gridMain.Selected.Rows.Count > 1 Then
            Info = gridMain.Selected.Rows.Count & " Minutes Selected."
        ElseIf SelectedID() <> 0 Then
            Main.App.SummarizeMinutes(dsMain.Minutes.FindByMinutesID(SelectedID()), Title, Info)
        Else
            Info = gridMain.Rows.Count & " Minutes Found."
        End If
    End Sub

    Private Sub gridMain_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridMain.AfterRowActivate
        Main.App.RefreshTaskPaneDetails()
    End Sub

End Class
