Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Uploads a transcript for a recording (Main.App.OpenUploadTranscript, from the Media list): the
''' file goes to the server's TranscriptImport for the recording's meeting or media event, to be
''' published on the chosen date.
''' </summary>
Public Class frmTranscriptUpload

    Private moMedia As MediaRow

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The transcript of oMedia; Nothing (a recording not in the cache) leaves nothing to upload.
    ''' </summary>
    Public Sub New(ByVal oMedia As MediaRow)
        Me.New()
        moMedia = oMedia
        txtPublished.ValueDateTime = Now
        If oMedia Is Nothing Then
            lblMedia.Text = "The recording could not be found."
            cmdOK.Enabled = False
        ElseIf Not oMedia.IsMeetingIDNull Then
            lblMedia.Text = "Meeting of " & Main.Data.Cache.Util.GetMeetingDate(oMedia.MeetingID, "Unknown", "MMMM d, yyyy h:mm tt")
        ElseIf Not oMedia.IsMediaEventIDNull Then
            Dim oEvent As MediaEventRow = Main.Data.Cache.MediaEvent.FindByMediaEventID(oMedia.MediaEventID)
            lblMedia.Text = If(oEvent Is Nothing OrElse oEvent.IsTitleNull, "Media event " & oMedia.MediaEventID, oEvent.Title)
        End If
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Using ofd As New OpenFileDialog
            ofd.Title = "Select the Transcript"
            ofd.Filter = "Transcripts (*.txt;*.vtt;*.srt;*.docx;*.doc;*.pdf)|*.txt;*.vtt;*.srt;*.docx;*.doc;*.pdf|All Files (*.*)|*.*"
            If ofd.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then txtFile.Value = ofd.FileName
        End Using
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If UploadTranscript() Then Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Function UploadTranscript() As Boolean
        If moMedia Is Nothing OrElse Not ValidateAll(True) Then Return False
        If txtFile.IsEmpty OrElse Not IO.File.Exists(txtFile.Text) Then
            MsgBox("Select the transcript file to upload.", MsgBoxStyle.Exclamation, Me.Text)
            Return False
        End If

        Try
            Me.Cursor = Cursors.WaitCursor
            Main.Data.TranscriptImport(If(moMedia.IsMeetingIDNull, 0, moMedia.MeetingID), If(moMedia.IsMediaEventIDNull, 0, moMedia.MediaEventID), _
                txtPublished.ValueDateTime, M2Common.Util.ReadBinaryFile(txtFile.Text), M2Common.Util.GetFileFormat(txtFile.Text))
            Return True
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Uploading Transcript")
            Return False
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Function

End Class
