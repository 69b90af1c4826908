Imports M2Common

''' <summary>
''' The PDF inbox (main window, PDF print manager): lists the documents printed to the PDF
''' printer, newest first. Open, or a double-click, opens the received document's window
''' (MinuteTraqApp.OpenProcessFile).
''' </summary>
Public Class frmPDFPrintJobList

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        RefreshList()
    End Sub

    Private Sub RefreshList()
        If Main.App.PDFPrintManager Is Nothing OrElse Main.App.PDFPrintManager.PrintJobs Is Nothing Then
            gridMain.DataSource = Nothing
            Me.Text = "PDF Inbox (the PDF print manager is not running)"
            Return
        End If
        gridMain.DataSource = New DataView(Main.App.PDFPrintManager.PrintJobs, String.Empty, "Created DESC", DataViewRowState.CurrentRows)
        Me.Text = "PDF Inbox"
    End Sub

    Private Sub OpenSelected()
        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = gridMain.ActiveRow
        If oRow Is Nothing OrElse Not oRow.IsDataRow Then Return
        Dim sPath As String = M2Common.Util.Ne(oRow.Cells("Path").Value, "")
        If sPath.Length = 0 Then Return
        Try
            Main.App.OpenProcessFile(sPath, M2Common.Util.Ne(oRow.Cells("Title").Value, ""))
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Opening PDF")
        End Try
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        OpenSelected()
    End Sub

    Private Sub gridMain_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles gridMain.DoubleClickRow
        OpenSelected()
    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        RefreshList()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

End Class
