Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Edits one Document row (Document in the data cache): a document of a Document Type, with the
''' reference fields its type uses and its file. Opened from File > New > Document and from the
''' Document list through Main.App.OpenDocument, which calls OpenRecord with the ID (0 for a new
''' record) and the type of a new document.
''' </summary>
Public Class frmDocument

    Private moRecord As DocumentRow
    Private mfQuietClose As Boolean
    ' A file picked to replace the record's file when it is saved.
    Private msNewFilePath As String

#Region "Form Level"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        If Not mfQuietClose Then
            ' Cancel on the save prompt, or a failed save, keeps the form open.
            e.Cancel = (SaveRecord(True) = MsgBoxResult.Cancel)
        End If

        MyBase.OnClosing(e)
    End Sub

    ''' <summary>
    ''' OK and Cancel pass True so OnClosing does not prompt a second time.
    ''' </summary>
    Public Overloads Sub Close(ByVal QuietClose As Boolean)
        mfQuietClose = QuietClose
        MyBase.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If SaveRecord(False) <> MsgBoxResult.Cancel Then
            Close(True)
        Else
            ' The button sets DialogResult OK, which would end a modal form.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Close(True)
    End Sub

    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        If SaveRecord(False) = MsgBoxResult.Yes Then
            ' The next document is of the type of the one just saved.
            OpenRecord(0, moRecord.DocumentTypeID)
        End If
    End Sub

    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Select Case e.Tool.Key
            Case "FileSave"
                SaveRecord(False)
        End Select
    End Sub

    Private Sub cboDocumentTypeID_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDocumentTypeID.ValueChanged
        If moRecord IsNot Nothing Then ApplyDocumentType()
    End Sub

    ''' <summary>
    ''' Shows the reference fields the chosen document type uses, under the names it gives them,
    ''' and fills its lookup lists.
    ''' </summary>
    Private Sub ApplyDocumentType()
        Dim oType As DocumentTypeRow = Nothing
        If cboDocumentTypeID.SelectedValue IsNot Nothing Then oType = Main.Data.Cache.DocumentType.FindByDocumentTypeID(CShort(cboDocumentTypeID.SelectedValue))
        Dim sTypeFilter As String = "DocumentTypeID = " & If(oType Is Nothing, 0, oType.DocumentTypeID) & " AND (Inactive = False OR Inactive IS NULL)"
        InfragisticsUtil.TableToValueList(cboRefLookup1, Main.Data.Cache.DocumentLookup, "DocumentLookupName", sTypeFilter & " AND RefNum = 1")
        InfragisticsUtil.TableToValueList(cboRefLookup2, Main.Data.Cache.DocumentLookup, "DocumentLookupName", sTypeFilter & " AND RefNum = 2")
        ShowRefField(lblRefText1, txtRefText1, oType IsNot Nothing AndAlso oType.RefText1Use, If(oType Is Nothing, String.Empty, oType.RefText1Name), oType IsNot Nothing AndAlso oType.RefText1Require)
        ShowRefField(lblRefText2, txtRefText2, oType IsNot Nothing AndAlso oType.RefText2Use, If(oType Is Nothing, String.Empty, oType.RefText2Name), oType IsNot Nothing AndAlso oType.RefText2Require)
        ShowRefField(lblRefText3, txtRefText3, oType IsNot Nothing AndAlso oType.RefText3Use, If(oType Is Nothing, String.Empty, oType.RefText3Name), oType IsNot Nothing AndAlso oType.RefText3Require)
        ShowRefField(lblRefLookup1, cboRefLookup1, oType IsNot Nothing AndAlso oType.RefLookup1Use, If(oType Is Nothing, String.Empty, oType.RefLookup1Name), oType IsNot Nothing AndAlso oType.RefLookup1Require)
        ShowRefField(lblRefLookup2, cboRefLookup2, oType IsNot Nothing AndAlso oType.RefLookup2Use, If(oType Is Nothing, String.Empty, oType.RefLookup2Name), oType IsNot Nothing AndAlso oType.RefLookup2Require)
        ShowRefField(lblRefNum1, txtRefNum1, oType IsNot Nothing AndAlso oType.RefNum1Use, If(oType Is Nothing, String.Empty, oType.RefNum1Name), oType IsNot Nothing AndAlso oType.RefNum1Require)
        ShowRefField(lblRefNum2, txtRefNum2, oType IsNot Nothing AndAlso oType.RefNum2Use, If(oType Is Nothing, String.Empty, oType.RefNum2Name), oType IsNot Nothing AndAlso oType.RefNum2Require)
        ShowRefField(lblRefDate1, txtRefDate1, oType IsNot Nothing AndAlso oType.RefDate1Use, If(oType Is Nothing, String.Empty, oType.RefDate1Name), oType IsNot Nothing AndAlso oType.RefDate1Require)
        ShowRefField(lblRefDate2, txtRefDate2, oType IsNot Nothing AndAlso oType.RefDate2Use, If(oType Is Nothing, String.Empty, oType.RefDate2Name), oType IsNot Nothing AndAlso oType.RefDate2Require)
        ShowRefField(lblRefMemo1, txtRefMemo1, oType IsNot Nothing AndAlso oType.RefMemo1Use, If(oType Is Nothing, String.Empty, oType.RefMemo1Name), oType IsNot Nothing AndAlso oType.RefMemo1Require)
        ShowRefField(lblRefMemo2, txtRefMemo2, oType IsNot Nothing AndAlso oType.RefMemo2Use, If(oType Is Nothing, String.Empty, oType.RefMemo2Name), oType IsNot Nothing AndAlso oType.RefMemo2Require)
        txtRefDate1.DateFormat = If(oType IsNot Nothing AndAlso oType.RefDate1Time, "M/d/yyyy h:mm tt", "M/d/yyyy")
        txtRefDate2.DateFormat = If(oType IsNot Nothing AndAlso oType.RefDate2Time, "M/d/yyyy h:mm tt", "M/d/yyyy")
        lblTitle.Text = " " & If(oType Is Nothing, "Document", oType.DocumentTypeName)
    End Sub

    Private Sub ShowRefField(ByVal oLabel As Control, ByVal oField As Control, ByVal fUse As Boolean, ByVal sName As String, ByVal fRequire As Boolean)
        oLabel.Visible = fUse
        oField.Visible = fUse
        oLabel.Text = sName
        ' A field the type does not use is never required.
        CType(oField, FormValidator).RequiredField = fUse AndAlso fRequire
    End Sub

    ''' <summary>
    ''' The main window's task pane shows this document in its Details group.
    ''' </summary>
    Public Sub GetDetailInfo(ByRef Title As String, ByRef Info As String)
        If moRecord Is Nothing Then Return
        Main.App.SummarizeDocument(moRecord, Title, Info)
    End Sub

    Private Sub lnkFileBrowse_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFileBrowse.LinkClicked
        ofdBrowse.Title = "Select the File"
        If ofdBrowse.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            msNewFilePath = ofdBrowse.FileName
            ShowFile()
        End If
    End Sub

    Private Sub lnkFileOpen_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFileOpen.LinkClicked
        Try
            If msNewFilePath IsNot Nothing Then
                Process.Start(msNewFilePath)
            ElseIf moRecord IsNot Nothing AndAlso Not moRecord.IsFileFormatNull Then
                ' The cached copy is opened through a temporary copy named with the file's format.
                Process.Start(Main.Data.CreateTempFile(moRecord.FileFormat, Nothing, Main.Data.GetCachedFilePath(M2Common.DataFileType.DocumentFile, moRecord.DocumentID)))
            End If
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Opening File")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the file chosen for saving, or else the one the record holds.
    ''' </summary>
    Private Sub ShowFile()
        If msNewFilePath IsNot Nothing Then
            lblFileName.Text = IO.Path.GetFileName(msNewFilePath)
        ElseIf moRecord IsNot Nothing AndAlso Not moRecord.IsFileFormatNull Then
            lblFileName.Text = moRecord.FileFormat.ToUpper & " file" & If(moRecord.IsFileUpdatedNull, String.Empty, ", updated " & moRecord.FileUpdated.ToString("g"))
        Else
            lblFileName.Text = "(no file)"
        End If
        lnkFileOpen.Enabled = msNewFilePath IsNot Nothing OrElse (moRecord IsNot Nothing AndAlso Not moRecord.IsFileFormatNull)
        lnkFileBrowse.Enabled = Not Me.ReadOnly
    End Sub

#End Region

#Region "Fetch"

    ''' <summary>
    ''' Fills the drop-down lists from the data cache.
    ''' </summary>
    Private Sub LoadLists()
        InfragisticsUtil.TableToValueList(cboDocumentTypeID, Main.Data.Cache.DocumentType, "DocumentTypeName", "Inactive = False")
    End Sub

    Private Sub LoadFields()
        LoadLists()

        cboDocumentTypeID.SelectedValue = If(moRecord.IsDocumentTypeIDNull, Nothing, CObj(moRecord.DocumentTypeID))
        txtTitle.Value = If(moRecord.IsTitleNull, String.Empty, moRecord.Title)
        txtRefText1.Value = If(moRecord.IsRefText1Null, String.Empty, moRecord.RefText1)
        txtRefText2.Value = If(moRecord.IsRefText2Null, String.Empty, moRecord.RefText2)
        txtRefText3.Value = If(moRecord.IsRefText3Null, String.Empty, moRecord.RefText3)
        cboRefLookup1.SelectedValue = If(moRecord.IsRefLookup1Null, Nothing, CObj(moRecord.RefLookup1))
        cboRefLookup2.SelectedValue = If(moRecord.IsRefLookup2Null, Nothing, CObj(moRecord.RefLookup2))
        If moRecord.IsRefNum1Null Then
            txtRefNum1.Value = String.Empty
        Else
            txtRefNum1.ValueInt64 = moRecord.RefNum1
        End If
        If moRecord.IsRefNum2Null Then
            txtRefNum2.Value = String.Empty
        Else
            txtRefNum2.ValueInt64 = moRecord.RefNum2
        End If
        If moRecord.IsRefDate1Null Then
            txtRefDate1.Value = String.Empty
        Else
            txtRefDate1.ValueDateTime = moRecord.RefDate1
        End If
        If moRecord.IsRefDate2Null Then
            txtRefDate2.Value = String.Empty
        Else
            txtRefDate2.ValueDateTime = moRecord.RefDate2
        End If
        txtRefMemo1.Value = If(moRecord.IsRefMemo1Null, String.Empty, moRecord.RefMemo1)
        txtRefMemo2.Value = If(moRecord.IsRefMemo2Null, String.Empty, moRecord.RefMemo2)
        ApplyDocumentType()

        ' A read-only document type is kept by managers only.
        Dim oType As DocumentTypeRow = Main.Data.Cache.DocumentType.FindByDocumentTypeID(moRecord.DocumentTypeID)
        ' The record's summary in the task pane names its type.
        If oType IsNot Nothing AndAlso dsMain.DocumentType.FindByDocumentTypeID(oType.DocumentTypeID) Is Nothing Then dsMain.DocumentType.ImportRow(oType)
        Me.ReadOnly = oType IsNot Nothing AndAlso oType.ReadOnly AndAlso Not M2Common.Main.Master.CurrentUser.IsManager()
        ' The type of a saved document stays as it is.
        cboDocumentTypeID.Enabled = moRecord.RowState = DataRowState.Added
        ShowFile()

        ' Save && New is offered only while a new record is being entered.
        cmdNext.Visible = moRecord.RowState = DataRowState.Added
        cmdOK.Enabled = CanSave
        cmdNext.Enabled = CanSave
        tbForm.Tools("FileSave").SharedProps.Enabled = CanSave

        ' Clearing AcceptButton stops Enter from triggering OK when saving is not allowed.
        Me.AcceptButton = If(Me.ReadOnly, Nothing, cmdOK)
        lblReadOnly.Visible = Me.ReadOnly
    End Sub

    Public Sub OpenRecord(ByVal DocumentID As Integer, Optional ByVal DocumentTypeID As Integer = 0)
        ' Pending changes on the current record are offered for saving first; Cancel keeps it.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return

        dsMain.Document.Clear()
        ' An ID of 0 means a new record.
        If DocumentID <> 0 Then
            dsMain.Merge(Main.Data.DocumentGet(DocumentID))
            moRecord = dsMain.Document.FindByDocumentID(DocumentID)
            If moRecord Is Nothing Then
                MsgBox("The Document with ID " & DocumentID & " could not be found." & vbNewLine & _
                    "It is possible that the Document was deleted.", MsgBoxStyle.Exclamation, "Document not Found")
                Close(True)
                Return
            End If
        Else
            moRecord = dsMain.Document.NewDocumentRow
            If DocumentTypeID <> 0 Then moRecord.DocumentTypeID = CShort(DocumentTypeID)
            dsMain.Document.AddDocumentRow(moRecord)
        End If
        msNewFilePath = Nothing

        LoadFields()
        ' A saved document is listed under Recent Documents.
        If moRecord.RowState <> DataRowState.Added Then Main.App.AddMRU(moRecord)
    End Sub

#End Region

#Region "Validation"


#End Region

#Region "Save"

    ''' <summary>
    ''' Saves the record through the data layer, which updates the data cache and tells the lists.
    ''' Yes when saved or unchanged, No when there is nothing to save, Cancel when the user
    ''' cancels or the record is not valid.
    ''' </summary>
    Public Function SaveRecord(ByVal Prompt As Boolean) As MsgBoxResult
        If moRecord Is Nothing OrElse Me.ReadOnly Then Return MsgBoxResult.No
        ' A new record left blank is not offered for saving when the form closes.
        If Prompt AndAlso moRecord.RowState = DataRowState.Added AndAlso txtTitle.IsEmpty Then Return MsgBoxResult.No

        ' The edits are copied into the row before the change check, because HasChanges looks at
        ' the row, not the controls.
        If cboDocumentTypeID.SelectedValue Is Nothing Then
            moRecord.SetDocumentTypeIDNull()
        Else
            moRecord.DocumentTypeID = cboDocumentTypeID.SelectedValue
        End If
        If txtTitle.IsEmpty Then
            moRecord.SetTitleNull()
        Else
            moRecord.Title = txtTitle.Text.Trim
        End If
        If txtRefText1.IsEmpty Then
            moRecord.SetRefText1Null()
        Else
            moRecord.RefText1 = txtRefText1.Text.Trim
        End If
        If txtRefText2.IsEmpty Then
            moRecord.SetRefText2Null()
        Else
            moRecord.RefText2 = txtRefText2.Text.Trim
        End If
        If txtRefText3.IsEmpty Then
            moRecord.SetRefText3Null()
        Else
            moRecord.RefText3 = txtRefText3.Text.Trim
        End If
        If cboRefLookup1.SelectedValue Is Nothing Then
            moRecord.SetRefLookup1Null()
        Else
            moRecord.RefLookup1 = cboRefLookup1.SelectedValue
        End If
        If cboRefLookup2.SelectedValue Is Nothing Then
            moRecord.SetRefLookup2Null()
        Else
            moRecord.RefLookup2 = cboRefLookup2.SelectedValue
        End If
        If txtRefNum1.IsEmpty Then
            moRecord.SetRefNum1Null()
        Else
            moRecord.RefNum1 = txtRefNum1.ValueInt64
        End If
        If txtRefNum2.IsEmpty Then
            moRecord.SetRefNum2Null()
        Else
            moRecord.RefNum2 = txtRefNum2.ValueInt64
        End If
        If txtRefDate1.IsEmpty Then
            moRecord.SetRefDate1Null()
        Else
            moRecord.RefDate1 = txtRefDate1.ValueDateTime
        End If
        If txtRefDate2.IsEmpty Then
            moRecord.SetRefDate2Null()
        Else
            moRecord.RefDate2 = txtRefDate2.ValueDateTime
        End If
        If txtRefMemo1.IsEmpty Then
            moRecord.SetRefMemo1Null()
        Else
            moRecord.RefMemo1 = txtRefMemo1.Text.Trim
        End If
        If txtRefMemo2.IsEmpty Then
            moRecord.SetRefMemo2Null()
        Else
            moRecord.RefMemo2 = txtRefMemo2.Text.Trim
        End If
        If msNewFilePath IsNot Nothing Then
            moRecord.FileData = M2Common.Util.ReadBinaryFile(msNewFilePath)
            moRecord.FileFormat = M2Common.Util.GetFileFormat(msNewFilePath)
            moRecord.FileUpdated = Now
        End If

        If Not M2Common.Util.HasChanges(dsMain.Document) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Document Record", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        If Not ValidateAll(True) Then Return MsgBoxResult.Cancel

        Try
            Dim dsResult As M2Common.DB = Main.Data.DocumentUpdate(CType(dsMain.GetChanges, M2Common.DB))
            dsMain.Document.Clear()
            dsMain.Merge(dsResult)

            ' Clear discards the old row, so moRecord is pointed at the saved row.
            moRecord = dsMain.Document(0)
            dsMain.AcceptChanges()
            msNewFilePath = Nothing

            LoadFields()
            Main.App.AddMRU(moRecord)
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes

        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Document")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

End Class
