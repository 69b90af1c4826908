' Searches the Accela integration for records opened in a date range and imports the checked ones
' as legislative files. It can also import each record's documents. moRecords and lstRecords share
' an index: ShowRecords rebuilds the list from the array, and Import and GetDetailInfo read it
' back by position. Each record and its documents are imported in turn, with one error handler per
' record. Errors are collected and shown together at the end; otherwise a completion sound plays.
Imports M2Common
Imports ConstructSDKIntegration
Imports MinuteTraq.MTCUtil

''' <summary>
''' Imports Accela Automation records as legislative files, with their documents as attachments
''' (Tools > Automation Import), through the Construct integration (Main.App.IntegrationHelper).
''' Search lists the records opened in the date range; the checked records not yet imported are
''' imported by Import. The main window's details pane shows the selected record (GetDetailInfo).
''' </summary>
Public Class frmAccelaAutomationImport

    ''' <summary>
    ''' Starts as an empty array, not Nothing, so GetDetailInfo, ShowRecords and Import work before
    ''' the first search.
    ''' </summary>
    Private moRecords As RecordToLegiFile() = New RecordToLegiFile() {}

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The default range runs from one month ago up to today.
        txtDateFrom.ValueDateTime = Today.AddMonths(-1)
        txtDateTo.ValueDateTime = Today
    End Sub

    ''' <summary>
    ''' The selected record's number and details, for the main window's details pane.
    ''' </summary>
    Public Sub GetDetailInfo(ByRef Title As String, ByRef Info As String)
        Dim i As Integer = lstRecords.SelectedIndex
        ' SelectedIndex is -1 when nothing is selected. The upper-bound check guards against the
        ' list and the array getting out of step.
        If i < 0 OrElse i >= moRecords.Length Then
            Title = "Accela Automation Import"
            Info = String.Empty
        Else
            Title = moRecords(i).CustomID
            Info = moRecords(i).GetDetailInfo()
        End If
    End Sub

    Private Function RecordText(ByVal oRecord As RecordToLegiFile) As String
        Return oRecord.CustomID & "  " & oRecord.RecordType & "  " & oRecord.Status & "  " & oRecord.OpenedDate.ToString("d") & _
            If(oRecord.AlreadyImported, "  (imported)", String.Empty)
    End Function

    Private Sub ShowRecords()
        lstRecords.Items.Clear()
        For Each oRecord As RecordToLegiFile In moRecords
            ' Records imported before can't be imported again.
            lstRecords.Items.Add(RecordText(oRecord), Not oRecord.AlreadyImported)
        Next
        ' Import is disabled when no listed record can be imported, which includes an empty search
        ' result.
        cmdImport.Enabled = moRecords.Any(Function(r) Not r.AlreadyImported)
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            If Not Main.App.IntegrationHelper.HasCredentials Then
                MsgBox("The Accela integration has no user name. Enter its settings under Tools > Settings first.", MsgBoxStyle.Exclamation, Me.Text)
                ' This return is inside the Try, so the Finally still restores the cursor.
                Return
            End If
            lblStatus.Text = "Searching..."
            Application.DoEvents()
            ' The To date is stretched to one second before the next midnight, so records opened
            ' at any time on that day are included.
            moRecords = Main.App.IntegrationHelper.GetRecordsForImport(txtDateFrom.GetDateTime(Today).Date, txtDateTo.GetDateTime(Today).Date.AddDays(1).AddSeconds(-1), txtSearch.Text.Trim, chkFilterByCondition.Checked)
            ShowRecords()
            lblStatus.Text = moRecords.Length & " record(s) found."
        Catch ex As Exception
            lblStatus.Text = String.Empty
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Searching Accela Records")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmdImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        Dim iRecords As Integer = 0, iDocuments As Integer = 0
        Dim sErrors As New System.Text.StringBuilder
        Try
            Me.Cursor = Cursors.WaitCursor
            For i As Integer = 0 To moRecords.Length - 1
                Dim oRecord As RecordToLegiFile = moRecords(i)
                ' ShouldBeImported is set on every record. An unchecked record therefore gets
                ' False, even if an earlier pass set it.
                oRecord.ShouldBeImported = lstRecords.GetItemChecked(i) AndAlso Not oRecord.AlreadyImported
                If Not oRecord.ShouldBeImported Then Continue For
                Try
                    lblStatus.Text = "Importing " & oRecord.CustomID & "..."
                    Application.DoEvents()
                    Main.App.IntegrationHelper.ImportRecord(oRecord)
                    oRecord.ImportedNow = True
                    ' The record is counted as soon as ImportRecord succeeds. A later document
                    ' failure stops that record's remaining documents, but the record still
                    ' counts.
                    iRecords += 1
                    If chkImportDocuments.Checked Then
                        ' Documents are fetched after the record import, and the ones already
                        ' imported are skipped.
                        For Each oDocument As DocumentToAttachment In Main.App.IntegrationHelper.GetAttachmentsForImport(oRecord, True)
                            If oDocument.AlreadyImported Then Continue For
                            lblStatus.Text = "Importing " & oRecord.CustomID & ": " & oDocument.Title & "..."
                            Application.DoEvents()
                            Main.App.IntegrationHelper.ImportDocument(oDocument, Nothing)
                            iDocuments += 1
                        Next
                    End If
                Catch ex As Exception
                    sErrors.AppendLine(oRecord.CustomID & ": " & ex.Message)
                End Try
            Next
        Finally
            Me.Cursor = Cursors.Default
        End Try
        ' Rebuilds the list and the Import button state from moRecords after the pass, whether or
        ' not it had errors.
        ShowRecords()
        lblStatus.Text = "Imported " & iRecords & " record(s) and " & iDocuments & " document(s)."
        If sErrors.Length > 0 Then
            MsgBox("Some records could not be imported:" & vbNewLine & sErrors.ToString, MsgBoxStyle.Exclamation, Me.Text)
        Else
            ' The completion sound plays only when no record reported an error.
            StandardUtil.PlaySound(ApplicationSound.Complete)
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

End Class
