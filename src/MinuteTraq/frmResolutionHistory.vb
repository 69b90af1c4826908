Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Lists the change log of a legislative file: who changed it, when, why, newest first
''' (MinuteTraqApp.OpenResolutionHistory, from the legislative file, the letters and the planner).
''' One window per file.
''' </summary>
Public Class frmResolutionHistory

    Private miResolutionID As Long

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        InfragisticsUtil.TableToValueList(gridMain.DisplayLayout.ValueLists("UserAccount"), Main.Data.Cache.UserAccount, "UserName")
        InfragisticsUtil.TableToValueList(gridMain.DisplayLayout.ValueLists("ResolutionSaveReason"), Main.Data.Cache.ResolutionSaveReason, "ResolutionSaveReasonName")
    End Sub

    Public Sub New(ByVal ResolutionID As Long)
        Me.New()
        miResolutionID = ResolutionID
        RefreshHistory()
    End Sub

    Private Sub RefreshHistory()
        Try
            Me.Cursor = Cursors.WaitCursor
            dsMain.ResLog.Clear()
            If miResolutionID = 0 Then Return
            Dim ds As M2Common.DB = Main.Data.ResolutionGetHistory(miResolutionID)
            For Each oRow As ResLogRow In ds.ResLog.Select("ResolutionID = " & miResolutionID, "Created DESC")
                dsMain.ResLog.ImportRow(oRow)
            Next
            dsMain.AcceptChanges()
            Dim sName As String = Main.Data.Cache.Util.GetResolutionTypeAndNum(miResolutionID, False)
            lblTitle.Text = "History of " & sName
            Me.Text = "History - " & sName
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Loading History")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        RefreshHistory()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

End Class
