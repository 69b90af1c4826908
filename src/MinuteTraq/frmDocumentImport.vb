' Imports a list of picked files as documents of the document type chosen in the drop-down. The
' paths gather in lstFiles, and cmdImport_Click checks them against DocumentType, RequiredFieldsOf
' and FormatFits. Each file that passes becomes a Document row in its own data set and is saved
' through Main.Data.DocumentUpdate. A file's failure is collected rather than stopping the run,
' and only imported files leave the list, so the rest can be retried.
Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Imports files as documents of one document type (Tools > Document Import): each file becomes
''' a Document titled with its file name, saved through MinuteTraqData.DocumentUpdate. A type
''' that takes one file format accepts only files of that format; a type whose reference fields
''' are required takes its documents one by one in the document editor instead.
''' </summary>
Public Class frmDocumentImport

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Only document types whose Inactive column is False are offered.
        InfragisticsUtil.TableToValueList(cboDocumentTypeID, Main.Data.Cache.DocumentType, "DocumentTypeName", "Inactive = False")
    End Sub

    Private ReadOnly Property DocumentType() As DocumentTypeRow
        Get
            If cboDocumentTypeID.SelectedValue Is Nothing Then Return Nothing
            ' The combo's value is converted to Short for the cache lookup by DocumentTypeID.
            Return Main.Data.Cache.DocumentType.FindByDocumentTypeID(CShort(cboDocumentTypeID.SelectedValue))
        End Get
    End Property

    ''' <summary>
    ''' Why documents of the type can't be imported here, or Nothing when they can.
    ''' </summary>
    Private Function RequiredFieldsOf(ByVal oType As DocumentTypeRow) As String
        Dim oNames As New List(Of String)
        For Each sField As String In New String() {"RefText1", "RefText2", "RefText3", "RefLookup1", "RefLookup2", "RefNum1", "RefNum2", "RefDate1", "RefDate2", "RefMemo1", "RefMemo2"}
            ' A field is listed only when both its Use and Require columns come out true; a field
            ' that is used but optional does not block the import.
            If M2Common.Util.Nz(oType(sField & "Use"), False) AndAlso M2Common.Util.Nz(oType(sField & "Require"), False) Then
                oNames.Add(M2Common.Util.Ne(oType(sField & "Name"), sField))
            End If
        Next
        ' Nothing tells cmdImport_Click the type can be imported.
        If oNames.Count = 0 Then Return Nothing
        Return "Documents of this type require " & String.Join(", ", oNames.ToArray) & "; add them one by one with File > New > Document."
    End Function

    Private Function FormatFits(ByVal oType As DocumentTypeRow, ByVal sPath As String) As Boolean
        ' A type that allows multiple formats, or that names no format, accepts any file.
        If Not oType.IsMultipleFileFormatsNull AndAlso oType.MultipleFileFormats Then Return True
        If oType.IsFileFormatNull OrElse oType.FileFormat.Trim.Length = 0 Then Return True
        ' The third argument makes the comparison ignore case, so a type's format given in
        ' capitals still matches a lower-case extension.
        Return String.Compare(M2Common.Util.GetFileFormat(sPath), oType.FileFormat.Trim, True) = 0
    End Function

    Private Sub cmdAddFiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddFiles.Click
        Using dlg As New OpenFileDialog
            dlg.Title = "Files to Import"
            dlg.Multiselect = True
            dlg.CheckFileExists = True
            dlg.Filter = "All Files (*.*)|*.*"
            If dlg.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Return
            For Each sPath As String In dlg.FileNames
                ' A path picked twice is listed once, so the same file is not imported twice in
                ' one run.
                If Not lstFiles.Items.Contains(sPath) Then lstFiles.Items.Add(sPath)
            Next
        End Using
    End Sub

    Private Sub cmdRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        ' The selection is copied first because removing items changes SelectedItems while the
        ' loop runs.
        For Each oItem As Object In lstFiles.SelectedItems.Cast(Of Object).ToArray
            lstFiles.Items.Remove(oItem)
        Next
    End Sub

    Private Sub cmdImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        If Not ValidateAll(True) Then Return
        Dim oType As DocumentTypeRow = DocumentType
        ' With no type selected, the import stops without a message.
        If oType Is Nothing Then Return
        Dim sRequired As String = RequiredFieldsOf(oType)
        If sRequired IsNot Nothing Then
            MsgBox(sRequired, MsgBoxStyle.Exclamation, Me.Text)
            Return
        End If
        If lstFiles.Items.Count = 0 Then
            MsgBox("Add the files to import.", MsgBoxStyle.Information, Me.Text)
            Return
        End If

        Dim iImported As Integer = 0
        Dim sErrors As New System.Text.StringBuilder
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The loop runs over a copy because each imported path is removed from lstFiles inside
            ' it.
            For Each sPath As String In lstFiles.Items.Cast(Of String).ToArray
                Try
                    ' The inner Try turns each file's failure into one line of sErrors, and the
                    ' loop goes on to the next file.
                    If Not IO.File.Exists(sPath) Then Throw New Exception("The file was not found.")
                    If Not FormatFits(oType, sPath) Then Throw New Exception("Documents of this type must be ." & oType.FileFormat & " files.")
                    lblStatus.Text = "Importing " & IO.Path.GetFileName(sPath) & "..."
                    ' DoEvents lets the status label repaint between files during a long import.
                    Application.DoEvents()
                    ' Each file gets a new data set, so each document is saved by its own
                    ' DocumentUpdate call.
                    Dim ds As New M2Common.DB
                    Dim oRow As DocumentRow = ds.Document.NewDocumentRow
                    oRow.DocumentTypeID = oType.DocumentTypeID
                    oRow.Title = IO.Path.GetFileNameWithoutExtension(sPath)
                    oRow.FileFormat = M2Common.Util.GetFileFormat(sPath)
                    oRow.FileUpdated = IO.File.GetLastWriteTime(sPath)
                    oRow.FileData = MinuteTraqData.BigFileDataFromPath(sPath)
                    oRow.Created = Now
                    oRow.CreatedUserID = M2Common.Main.Master.CurrentUser.UserID
                    ds.Document.AddDocumentRow(oRow)
                    Main.Data.DocumentUpdate(ds)
                    ' The path is removed only after DocumentUpdate returns, so files that failed
                    ' stay listed.
                    lstFiles.Items.Remove(sPath)
                    iImported += 1
                Catch ex As Exception
                    sErrors.AppendLine(IO.Path.GetFileName(sPath) & ": " & ex.Message)
                End Try
            Next
        Finally
            Me.Cursor = Cursors.Default
        End Try
        ' Any path still listed failed on this run, which the message points out.
        lblStatus.Text = "Imported " & iImported & " document(s)." & If(lstFiles.Items.Count > 0, " The files left in the list were not imported.", "")
        If sErrors.Length > 0 Then MsgBox("Some files could not be imported:" & vbNewLine & sErrors.ToString, MsgBoxStyle.Exclamation, Me.Text)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

End Class
