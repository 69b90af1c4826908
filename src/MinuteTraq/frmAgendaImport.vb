Imports M2Common
Imports MinuteTraq.GarnoDor.Controls

''' <summary>
''' Picks the documents of an agenda made outside the program (frmAgenda and frmMinutes, Import
''' Agenda). On OK the caller reads txtPathFull, txtPathPublic and chkConvertToPDF, stores the
''' documents, and when Parse is set has the server read the items from ParsePath with the
''' ImportingHints.
''' </summary>
Public Class frmAgendaImport

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        cboVersionToParse.Items.Add("Full", "Full Version")
        cboVersionToParse.Items.Add("Public", "Public Version")
        cboVersionToParse.SelectedValue = "Full"
    End Sub

    ''' <param name="ShowParse">True offers reading the items from the document.</param>
    ' Whether parsing is offered (the check box's Visible is False once the dialog has closed).
    Private mfShowParse As Boolean

    Public Sub New(ByVal ShowParse As Boolean)
        Me.New()
        mfShowParse = ShowParse
        chkParse.Visible = ShowParse
        chkParse.Checked = ShowParse
        RefreshControls()
    End Sub

    ''' <summary>
    ''' True when the items are to be read from the document.
    ''' </summary>
    Public ReadOnly Property Parse() As Boolean
        Get
            Return mfShowParse AndAlso chkParse.Checked
        End Get
    End Property

    ''' <summary>
    ''' The document the items are read from: the Full or the Public version.
    ''' </summary>
    Public ReadOnly Property ParsePath() As String
        Get
            If M2Common.Util.Ne(cboVersionToParse.SelectedValue, "") = "Public" Then Return txtPathPublic.Text.Trim
            Return txtPathFull.Text.Trim
        End Get
    End Property

    ''' <summary>
    ''' The hints for the server's reading of the document, one "Name=Value" a line.
    ''' </summary>
    Public ReadOnly Property ImportingHints() As List(Of MinuteTraqService.ImportingHint)
        Get
            Dim oHints As New List(Of MinuteTraqService.ImportingHint)
            For Each sLine As String In txtImportingHints.Text.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                Dim iPos As Integer = sLine.IndexOf("="c)
                If iPos <= 0 Then Continue For
                oHints.Add(New MinuteTraqService.ImportingHint With {.Name = sLine.Substring(0, iPos).Trim, .Value = sLine.Substring(iPos + 1).Trim})
            Next
            Return oHints
        End Get
    End Property

    Private Sub RefreshControls()
        cboVersionToParse.Enabled = Parse
        txtImportingHints.Enabled = Parse
    End Sub

    Private Sub chkParse_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkParse.CheckedChanged
        RefreshControls()
    End Sub

    Private Sub Browse(ByVal Box As MinuteTraq.GarnoDor.Controls.TextBox, ByVal Title As String)
        Using dlg As New OpenFileDialog
            dlg.Title = Title
            dlg.Filter = "Documents (*.doc;*.docx;*.rtf;*.pdf)|*.doc;*.docx;*.rtf;*.pdf|All Files (*.*)|*.*"
            dlg.CheckFileExists = True
            If Not Box.IsEmpty Then dlg.FileName = Box.Text
            If dlg.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then Box.Text = dlg.FileName
        End Using
    End Sub

    Private Sub cmdBrowseFull_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowseFull.Click
        Browse(txtPathFull, "Full Version of the Agenda")
        ' The Public version is usually the same document until another is chosen.
        If txtPathPublic.IsEmpty Then txtPathPublic.Text = txtPathFull.Text
    End Sub

    Private Sub cmdBrowsePublic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowsePublic.Click
        Browse(txtPathPublic, "Public Version of the Agenda")
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim sError As String = Nothing
        If Not ValidateAll(True) Then
            Return
        ElseIf Not IO.File.Exists(txtPathFull.Text.Trim) Then
            sError = "The Full version " & txtPathFull.Text & " was not found."
        ElseIf Not IO.File.Exists(txtPathPublic.Text.Trim) Then
            sError = "The Public version " & txtPathPublic.Text & " was not found."
        ElseIf Not chkConvertToPDF.Checked AndAlso M2Common.Util.GetFileFormat(txtPathFull.Text.Trim) <> M2Common.Util.GetFileFormat(txtPathPublic.Text.Trim) Then
            sError = "The Full and Public versions of the Agenda must be in the same file format."
        End If
        If sError IsNot Nothing Then
            MsgBox(sError, MsgBoxStyle.Exclamation, Me.Text)
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

End Class
