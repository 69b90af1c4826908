Imports M2Common
Imports Word = Microsoft.Office.Interop.Word

''' <summary>
''' Keeps a document open in Word while the user edits it (MinuteTraqApp.OpenEditWordDocument, for
''' the agenda, minutes and fragment editors). Done saves the document and closes it in Word
''' (OK); Cancel closes it without saving (Cancel). Before each save the caller's SavingDoc is
''' called with Word's document, so the caller can read it (page numbers of the bookmarks).
''' </summary>
Public Class frmEditWordDocument

    ''' <summary>
    ''' Called with Word's document just before it is saved.
    ''' </summary>
    Public Delegate Sub SavingDoc(ByVal Doc As Word.Document)

    Private msPath As String
    Private msTitle As String
    Private mfAutoSave As Boolean
    Private mfReadOnly As Boolean
    Private miCheckDefaults As CheckDocDefaultsEnum
    Private moSavingDoc As SavingDoc
    Private moDoc As Word.Document

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <param name="Path">The document file.</param>
    ''' <param name="Title">The document's caption in Word and in this window.</param>
    ''' <param name="AutoSave">True saves on Done without asking.</param>
    ''' <param name="ReadOnly">True opens the document read-only; nothing is saved.</param>
    ''' <param name="CheckDefaults">NewFile: the document is new and is saved on Done even when unchanged.</param>
    ''' <param name="SavingDoc">Called before each save (may be Nothing).</param>
    Public Sub New(ByVal Path As String, ByVal Title As String, ByVal AutoSave As Boolean, ByVal [ReadOnly] As Boolean, ByVal CheckDefaults As CheckDocDefaultsEnum, ByVal SavingDoc As SavingDoc)
        Me.New()
        msPath = Path
        msTitle = Title
        mfAutoSave = AutoSave
        mfReadOnly = [ReadOnly]
        miCheckDefaults = CheckDefaults
        moSavingDoc = SavingDoc

        Me.Text = If(String.IsNullOrEmpty(Title), "Edit Document", Title)
        If mfReadOnly Then
            lblMessage.Text = "The document is open read-only in Microsoft Word." & vbNewLine & "Press Done when you have finished reading it."
        Else
            lblMessage.Text = "The document is open in Microsoft Word." & vbNewLine & "Press Done to save your changes and close it, or Cancel to close it without saving."
        End If
        cmdSave.Visible = Not mfReadOnly
        cmdCancel.Visible = Not mfReadOnly
    End Sub

    ''' <summary>
    ''' The path of the document being edited.
    ''' </summary>
    Public ReadOnly Property OriginalPath() As String
        Get
            Return msPath
        End Get
    End Property

    Protected Overrides Sub OnShown(ByVal e As System.EventArgs)
        MyBase.OnShown(e)
        Try
            moDoc = Main.App.WordOpenDocument(msPath, msTitle, False, mfReadOnly)
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Opening Document")
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Close()
        End Try
    End Sub

    ''' <summary>
    ''' Saves Word's document to its file (the caller's SavingDoc first).
    ''' </summary>
    Public Sub SaveFile()
        If moDoc Is Nothing OrElse mfReadOnly Then Return
        If moSavingDoc IsNot Nothing Then moSavingDoc(moDoc)
        moDoc.Save()
    End Sub

    Private Sub CloseDocument()
        If moDoc Is Nothing Then Return
        Try
            Main.App.WordCloseDocument(moDoc)
        Finally
            moDoc = Nothing
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            SaveFile()
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Saving Document")
        End Try
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            If moDoc IsNot Nothing AndAlso Not mfReadOnly AndAlso (Not moDoc.Saved OrElse miCheckDefaults = CheckDocDefaultsEnum.NewFile) Then
                Dim Answer As MsgBoxResult = MsgBoxResult.Yes
                If Not mfAutoSave Then Answer = MsgBox("Save the changes to " & Me.Text & "?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "Save Document")
                If Answer = MsgBoxResult.Cancel Then Return
                If Answer = MsgBoxResult.Yes Then SaveFile()
            End If
            CloseDocument()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Saving Document")
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Try
            CloseDocument()
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Closing Document")
        End Try
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        ' Closing the window any other way closes the document without saving, as Cancel does.
        If moDoc IsNot Nothing Then
            Try
                CloseDocument()
            Catch ex As Exception
            End Try
            If Me.DialogResult = System.Windows.Forms.DialogResult.None Then Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
        MyBase.OnClosing(e)
    End Sub

End Class
