' ShowForm checks for an integration helper with credentials and looks up the Accela record that
' the resolution came from. It then fills the checklist from that record's documents. Only when
' both checks pass is the dialog shown modally. Import walks the checklist by index against
' moDocuments, importing the checked documents one at a time and gathering per-document errors.
' The dialog closes with OK only if something was imported, and otherwise stays open.
Imports ConstructSDKIntegration

''' <summary>
''' Syncs the attachments of a legislative file imported from Accela (frmResolution's Sync
''' Attachments link): lists the documents of its Accela record, those not yet imported checked,
''' and imports the checked ones as attachments. OK when at least one document was imported.
''' </summary>
Public Class frmAccelaAttachmentSync

    ''' <summary>
    ''' Holds the documents in the same order as the items of lstDocuments. cmdImport_Click depends
    ''' on this index match.
    ''' </summary>
    Private moDocuments As DocumentToAttachment()

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Shared Function ShowForm(ByVal ResolutionID As Long) As DialogResult
        Dim oHelper As IntegrationHelper = Main.App.IntegrationHelper
        If oHelper Is Nothing OrElse Not oHelper.HasCredentials Then
            MsgBox("The Accela integration is not set up for this agency.", MsgBoxStyle.Exclamation, "Sync Attachments")
            Return DialogResult.Cancel
        End If
        Dim oRecord As RecordToLegiFile
        Try
            ' A lookup failure is shown to the user and ends with Cancel, with no dialog shown.
            oRecord = oHelper.GetImportedRecord(ResolutionID)
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Sync Attachments")
            Return DialogResult.Cancel
        End Try
        If oRecord Is Nothing Then
            MsgBox("This file was not imported from an Accela record.", MsgBoxStyle.Information, "Sync Attachments")
            Return DialogResult.Cancel
        End If
        ' The form is disposed when ShowDialog returns, after its result has been taken.
        Using f As New frmAccelaAttachmentSync
            f.moDocuments = oHelper.GetAttachmentsForImport(oRecord, True)
            f.lblRecord.Text = "Documents of Accela record " & oRecord.CustomID & ":"
            For Each oDocument As DocumentToAttachment In f.moDocuments
                ' The second argument is the checked state, so documents already imported start
                ' unchecked.
                f.lstDocuments.Items.Add(oDocument.Title & If(oDocument.AlreadyImported, " (imported)", String.Empty), Not oDocument.AlreadyImported)
            Next
            Return f.ShowDialog()
        End Using
    End Function

    Private Sub cmdImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdImport.Click
        Dim iImported As Integer = 0
        Dim sErrors As New System.Text.StringBuilder
        Cursor = Cursors.WaitCursor
        Try
            For i As Integer = 0 To moDocuments.Length - 1
                ' The index i points to the same document in lstDocuments and in moDocuments.
                If Not lstDocuments.GetItemChecked(i) Then Continue For
                Dim oDocument As DocumentToAttachment = moDocuments(i)
                ' Each document has its own Try, so one failure is recorded and the rest still get
                ' imported.
                Try
                    lblStatus.Text = "Importing " & oDocument.Title & "..."
                    ' DoEvents repaints the status label between imports, which run synchronously.
                    Application.DoEvents()
                    Main.App.IntegrationHelper.ImportDocument(oDocument, Nothing)
                    iImported += 1
                Catch ex As Exception
                    sErrors.AppendLine(oDocument.Title & ": " & ex.Message)
                End Try
            Next
        Finally
            Cursor = Cursors.Default
        End Try
        lblStatus.Text = iImported & " document(s) imported."
        If sErrors.Length > 0 Then
            MsgBox("Some documents could not be imported:" & vbNewLine & sErrors.ToString(), MsgBoxStyle.Exclamation, Text)
        End If
        ' When nothing was imported the dialog stays open, so the user can see the errors and try
        ' again or cancel.
        If iImported > 0 Then
            DialogResult = DialogResult.OK
            Close()
        End If
    End Sub
End Class
