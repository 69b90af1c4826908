Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Lists the Meeting rows of the data cache (Lists > Meetings). New and a double-click open the
''' Meeting window; the list follows the data layer's RefreshMeetings event.
''' </summary>
Public Class frmMeetingList

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        AddHandler Main.Data.RefreshMeetings, AddressOf Data_RefreshMeetings
        ShowList()
    End Sub

    Protected Overrides Sub OnClosed(ByVal e As System.EventArgs)
        MyBase.OnClosed(e)
        ' The data layer outlives this window, so its event is let go.
        RemoveHandler Main.Data.RefreshMeetings, AddressOf Data_RefreshMeetings
    End Sub

    Private Sub Data_RefreshMeetings(ByVal Action As MTDataAction, ByVal dsReturn As M2Common.DB)
        ShowList()
    End Sub

    ''' <summary>
    ''' Copies the cached rows into the grid's data set, keeping the selected row selected.
    ''' </summary>
    Private Sub ShowList()
        Dim iSelectedID As Integer = SelectedID()
        InfragisticsUtil.TableToValueList(gridMain.DisplayLayout.ValueLists("Department"), Main.Data.Cache.Department, "DepartmentName")
        InfragisticsUtil.TableToValueList(gridMain.DisplayLayout.ValueLists("MeetingType"), Main.Data.Cache.MeetingType, "MeetingTypeName")
        InfragisticsUtil.TableToValueList(gridMain.DisplayLayout.ValueLists("MeetingLocation"), Main.Data.Cache.MeetingLocation, "MeetingLocationName")
        InfragisticsUtil.TableToValueList(gridMain.DisplayLayout.ValueLists("MeetingStatus"), Main.Data.Cache.MeetingStatus, "MeetingStatusName")
        dsMain.Meeting.Clear()
        dsMain.Merge(Main.Data.Cache.Meeting)
        ' With a date in either box, only meetings from the first date through the second day are
        ' listed; a box with no valid date sets no bound.
        Dim dFrom As Date = txtDateFrom.GetDateTime(Date.MinValue).Date
        Dim dTo As Date = txtDateTo.GetDateTime(Date.MaxValue)
        If dFrom <> Date.MinValue OrElse dTo <> Date.MaxValue Then
            For Each oMeeting As MeetingRow In dsMain.Meeting.ToArray()
                If oMeeting.IsMeetingDateNull OrElse oMeeting.MeetingDate < dFrom OrElse _
                    (dTo <> Date.MaxValue AndAlso oMeeting.MeetingDate >= dTo.Date.AddDays(1)) Then
                    dsMain.Meeting.RemoveMeetingRow(oMeeting)
                End If
            Next
        End If
        dsMain.Meeting.AcceptChanges()
        If iSelectedID <> 0 Then
            Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = InfragisticsUtil.Grid_FindRow(gridMain, "MeetingID", CStr(iSelectedID))
            If oRow IsNot Nothing Then gridMain.ActiveRow = oRow
        End If
    End Sub

    ''' <summary>
    ''' Reloads the rows from the server; the data layer refills its cache and raises RefreshMeetings.
    ''' </summary>
    Public Sub RefreshList()
        Try
            Me.Cursor = Cursors.WaitCursor
            Main.Data.MeetingGet(0, Nothing, Nothing, Nothing, 0)
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Loading Meetings")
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
        Return CInt(M2Common.Util.Nz(oRow.Cells("MeetingID").Value, 0))
    End Function

    Private Sub EditSelected()
        Dim iID As Integer = SelectedID()
        If iID <> 0 Then Main.App.OpenMeeting(iID)
    End Sub

    Private Sub DeleteSelected()
        Dim iID As Integer = SelectedID()
        If iID = 0 Then Return
        If StandardUtil.PromptDelete("Meeting") <> MsgBoxResult.Ok Then Return
        Try
            ' The data layer removes the row from its cache and raises RefreshMeetings.
            Main.Data.MeetingDelete(iID)
            StandardUtil.PlaySound(ApplicationSound.Delete)
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Deleting Meeting")
        End Try
        ShowList()
    End Sub

    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Select Case e.Tool.Key
            Case "MeetingNew"
                Main.App.OpenMeeting(0)
            Case "MeetingEdit"
                EditSelected()
            Case "MeetingDelete"
                DeleteSelected()
            Case "MeetingRefresh"
                RefreshList()
        End Select
    End Sub

    Private Sub txtDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFrom.TextChanged, txtDateTo.TextChanged
        ShowList()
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
