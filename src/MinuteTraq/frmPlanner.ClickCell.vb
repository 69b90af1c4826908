' Handles a click on a planner grid cell that belongs to a meeting column and opens the work item
' dialog for that row's resolution and the column's meeting. If the dialog is not cancelled, the
' row is rebuilt; any error is shown in a message box instead of being thrown.
#Region "Imports"

Imports MinuteTraq.MTCUtil
Imports Infragistics.Win.UltraWinGrid
Imports M2Common.Util

#End Region

Partial Public Class frmPlanner
    Inherits System.Windows.Forms.Form

    Private Sub Planner_ClickCell(ByVal Cell As Infragistics.Win.UltraWinGrid.UltraGridCell)
        Try
            If Not Cell.Column.Key.StartsWith("MeetingID-") Then
                Exit Sub
            End If

            Dim _ResolutionID As Integer = CInt(Nz(Cell.Row.Cells("ResolutionID").Value, 0))
            ' Substring(10) skips the 10-character "MeetingID-" prefix, so the key "MeetingID-42"
            ' gives meeting 42.
            Dim _iMeetingID As Integer = CInt(Nz(Cell.Column.Key.Substring(10), 0))

            Dim _ResolutionApproval As M2Common.DB_1_0.ResolutionApprovalRow
            Dim _ResolutionApprovalID As Integer

            _ResolutionApproval = Main.Data.Cache.Util.GetResolutionApproval(_ResolutionID, _iMeetingID)
            If Not _ResolutionApproval Is Nothing Then
                _ResolutionApprovalID = _ResolutionApproval.ResolutionApprovalID
            End If

            Dim res As DialogResult
            Using frmWorkItemOBJ As New frmWorkItem(_ResolutionID, _iMeetingID)
                res = frmWorkItemOBJ.ShowDialog(Me)
            End Using

            ' Any result other than Cancel is treated as a change that needs the row refreshed.
            If res = DialogResult.Cancel Then
                Exit Sub
            End If

            ' Update that workitem
            InfragisticsUtil.Grid_ClearRow(Cell.Row, "MeetingID-")
            InfragisticsUtil.Grid_ReInitializeRow(Cell.Row)

        Catch ex As Exception
            ' A column key whose suffix is not numeric also ends up here, because CInt throws.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Saving Work Item")
        End Try
    End Sub

End Class
