' Loading happens once, from the constructor that takes the live date: the data layer's meetings
' before that date are copied into the grid's data set and all of them are selected. Delete then
' removes the chosen meetings one at a time, reports how many succeeded, and reloads the list.
Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Deletes the meetings held before the application's live date, with their agendas and minutes,
''' such as those entered while setting the program up (Settings, Delete Items Prior to Live).
''' Lists those meetings; Delete removes the selected ones after asking.
''' </summary>
Public Class frmDeleteItemsPriorToLive

    ''' <summary>
    ''' Holds the date only, so the cutoff is midnight at the start of the live date and meetings on
    ''' that day are kept.
    ''' </summary>
    Private mdLiveDate As Date

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The Department and MeetingType columns show names from the data cache instead of IDs.
        InfragisticsUtil.TableToValueList(gridMain.DisplayLayout.ValueLists("Department"), Main.Data.Cache.Department, "DepartmentName")
        InfragisticsUtil.TableToValueList(gridMain.DisplayLayout.ValueLists("MeetingType"), Main.Data.Cache.MeetingType, "MeetingTypeName")
    End Sub

    ''' <summary>
    ''' The parameterless constructor loads nothing; only this one calls RefreshList.
    ''' </summary>
    Public Sub New(ByVal LiveDate As Date)
        Me.New()
        mdLiveDate = LiveDate.Date
        lblMessage.Text = "These meetings were held before the live date of " & mdLiveDate.ToString("d") & "." & vbNewLine & _
            "Select the meetings to delete; their agendas and minutes are deleted with them."
        RefreshList()
    End Sub

    Private Sub RefreshList()
        Try
            Me.Cursor = Cursors.WaitCursor
            dsMain.Meeting.Clear()
            ' The query ends one second before the cutoff; for a live date of 3/1 it ends at 2/28
            ' 23:59:59.
            Dim ds As M2Common.DB = Main.Data.MeetingGet(0, #1/1/1900#, mdLiveDate.AddSeconds(-1), String.Empty, 0)
            ' Filtering again here keeps only meetings strictly before the cutoff and sorts them
            ' by date.
            For Each oRow As MeetingRow In ds.Meeting.Select("MeetingDate < " & M2Common.Util.SQLDate(mdLiveDate), "MeetingDate")
                dsMain.Meeting.ImportRow(oRow)
            Next
            dsMain.AcceptChanges()
            ' Everything listed is selected, ready to be deleted.
            For Each oGridRow As Infragistics.Win.UltraWinGrid.UltraGridRow In gridMain.Rows
                gridMain.Selected.Rows.Add(oGridRow)
            Next
            cmdDelete.Enabled = dsMain.Meeting.Count > 0
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Loading Meetings")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim oIDs As New List(Of Integer)
        For Each oGridRow As Infragistics.Win.UltraWinGrid.UltraGridRow In gridMain.Selected.Rows
            ' Only data rows carry a MeetingID.
            If oGridRow.IsDataRow Then oIDs.Add(CInt(oGridRow.Cells("MeetingID").Value))
        Next
        If oIDs.Count = 0 Then
            MsgBox("Select the meetings to delete.", MsgBoxStyle.Information, Me.Text)
            Return
        End If
        If MsgBox("Delete " & oIDs.Count & " meeting(s) with their agendas and minutes?" & vbNewLine & "This cannot be undone.", MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation, Me.Text) <> MsgBoxResult.Ok Then Return

        Dim iDeleted As Integer = 0
        Dim sErrors As New System.Text.StringBuilder
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Each failure is recorded and the loop goes on, so one failure does not stop the
            ' rest.
            For Each iID As Integer In oIDs
                Try
                    Main.Data.MeetingDelete(iID)
                    iDeleted += 1
                Catch ex As Exception
                    sErrors.AppendLine("Meeting " & iID & ": " & ex.Message)
                End Try
            Next
        Finally
            Me.Cursor = Cursors.Default
        End Try
        MsgBox("Deleted " & iDeleted & " of " & oIDs.Count & " meeting(s)." & If(sErrors.Length > 0, vbNewLine & vbNewLine & sErrors.ToString, ""), _
            If(sErrors.Length > 0, MsgBoxStyle.Exclamation, MsgBoxStyle.Information), Me.Text)
        ' Reloading drops the deleted meetings and selects those left.
        RefreshList()
    End Sub

End Class
