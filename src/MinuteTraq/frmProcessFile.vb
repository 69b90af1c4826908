Imports M2Common

''' <summary>
''' A document received by the PDF print manager (MinuteTraqApp.OpenProcessFile, when a print job
''' finishes and from the PDF inbox): shows it and lets the user open it or save a copy of it.
''' One window per file; the document stays in the inbox, from where it can be attached to a
''' legislative file.
''' </summary>
Public Class frmProcessFile

    Private msPath As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Shows the received file; Title is its name for the user (the file name when Nothing).
    ''' </summary>
    Public Sub ReceiveFile(ByVal Path As String, Optional ByVal Title As String = Nothing)
        msPath = Path
        If String.IsNullOrEmpty(Title) Then Title = IO.Path.GetFileNameWithoutExtension(Path)
        Me.Text = "PDF Received - " & Title
        lblTitle.Text = Title
        lblFile.Text = Path
        If IO.File.Exists(Path) Then
            lblSize.Text = M2Common.Util.FileSizeString(New IO.FileInfo(Path).Length)
        Else
            lblSize.Text = "The file was not found."
        End If
        cmdOpen.Enabled = IO.File.Exists(Path)
        cmdSaveAs.Enabled = IO.File.Exists(Path)
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        Try
            Process.Start(msPath)
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Opening PDF")
        End Try
    End Sub

    Private Sub cmdSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSaveAs.Click
        Using dlg As New SaveFileDialog
            dlg.Title = "Save a Copy of the PDF"
            dlg.Filter = "PDF Documents (*.pdf)|*.pdf|All Files (*.*)|*.*"
            dlg.FileName = M2Common.Util.Ne(lblTitle.Text, "Document") & ".pdf"
            If dlg.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Return
            Try
                IO.File.Copy(msPath, dlg.FileName, True)
            Catch ex As Exception
                ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Saving PDF")
            End Try
        End Using
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

End Class
