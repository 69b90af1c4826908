Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Edits one DocumentType row (DocumentType in the data cache): a kind of document with the
''' reference fields its documents use. Opened from File > New and from the Document Type list
''' through Main.App.OpenDocumentType, which calls OpenRecord with the ID (0 for a new record).
''' </summary>
Public Class frmDocumentType

    Private moRecord As DocumentTypeRow
    Private mfQuietClose As Boolean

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
            OpenRecord(0)
        End If
    End Sub

    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Select Case e.Tool.Key
            Case "FileSave"
                SaveRecord(False)
        End Select
    End Sub

#End Region

#Region "Fetch"

    ''' <summary>
    ''' Fills the drop-down lists from the data cache.
    ''' </summary>
    Private Sub LoadLists()
    End Sub

    Private Sub LoadFields()
        LoadLists()

        txtDocumentTypeName.Value = moRecord.DocumentTypeName
        txtPluralName.Value = moRecord.PluralName
        txtFileFormat.Value = moRecord.FileFormat
        chkMultipleFileFormats.Checked = moRecord.MultipleFileFormats
        chkPrivate.Checked = moRecord.Private
        chkReadOnly.Checked = moRecord.ReadOnly
        chkRefText1Use.Checked = moRecord.RefText1Use
        txtRefText1Name.Value = moRecord.RefText1Name
        chkRefText1Require.Checked = moRecord.RefText1Require
        chkRefText2Use.Checked = moRecord.RefText2Use
        txtRefText2Name.Value = moRecord.RefText2Name
        chkRefText2Require.Checked = moRecord.RefText2Require
        chkRefText3Use.Checked = moRecord.RefText3Use
        txtRefText3Name.Value = moRecord.RefText3Name
        chkRefText3Require.Checked = moRecord.RefText3Require
        chkRefLookup1Use.Checked = moRecord.RefLookup1Use
        txtRefLookup1Name.Value = moRecord.RefLookup1Name
        chkRefLookup1Require.Checked = moRecord.RefLookup1Require
        chkRefLookup2Use.Checked = moRecord.RefLookup2Use
        txtRefLookup2Name.Value = moRecord.RefLookup2Name
        chkRefLookup2Require.Checked = moRecord.RefLookup2Require
        chkRefNum1Use.Checked = moRecord.RefNum1Use
        txtRefNum1Name.Value = moRecord.RefNum1Name
        chkRefNum1Require.Checked = moRecord.RefNum1Require
        chkRefNum2Use.Checked = moRecord.RefNum2Use
        txtRefNum2Name.Value = moRecord.RefNum2Name
        chkRefNum2Require.Checked = moRecord.RefNum2Require
        chkRefDate1Use.Checked = moRecord.RefDate1Use
        txtRefDate1Name.Value = moRecord.RefDate1Name
        chkRefDate1Require.Checked = moRecord.RefDate1Require
        chkRefDate1Time.Checked = moRecord.RefDate1Time
        chkRefDate2Use.Checked = moRecord.RefDate2Use
        txtRefDate2Name.Value = moRecord.RefDate2Name
        chkRefDate2Require.Checked = moRecord.RefDate2Require
        chkRefDate2Time.Checked = moRecord.RefDate2Time
        chkRefMemo1Use.Checked = moRecord.RefMemo1Use
        txtRefMemo1Name.Value = moRecord.RefMemo1Name
        chkRefMemo1Require.Checked = moRecord.RefMemo1Require
        chkRefMemo2Use.Checked = moRecord.RefMemo2Use
        txtRefMemo2Name.Value = moRecord.RefMemo2Name
        chkRefMemo2Require.Checked = moRecord.RefMemo2Require
        chkInactive.Checked = moRecord.Inactive

        ' Only managers may edit; everyone else gets the read-only view.
        Me.ReadOnly = Not M2Common.Main.Master.CurrentUser.IsManager()

        ' Save && New is offered only while a new record is being entered.
        cmdNext.Visible = moRecord.RowState = DataRowState.Added
        cmdOK.Enabled = CanSave
        cmdNext.Enabled = CanSave
        tbForm.Tools("FileSave").SharedProps.Enabled = CanSave

        ' Clearing AcceptButton stops Enter from triggering OK when saving is not allowed.
        Me.AcceptButton = If(Me.ReadOnly, Nothing, cmdOK)
        lblReadOnly.Visible = Me.ReadOnly
    End Sub

    Public Sub OpenRecord(ByVal DocumentTypeID As Integer)
        ' Pending changes on the current record are offered for saving first; Cancel keeps it.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return

        dsMain.DocumentType.Clear()
        ' An ID of 0 means a new record.
        If DocumentTypeID <> 0 Then
            dsMain.Merge(Main.Data.DocumentTypeGet(DocumentTypeID))
            moRecord = dsMain.DocumentType.FindByDocumentTypeID(DocumentTypeID)
            If moRecord Is Nothing Then
                MsgBox("The Document Type with ID " & DocumentTypeID & " could not be found." & vbNewLine & _
                    "It is possible that the Document Type was deleted.", MsgBoxStyle.Exclamation, "Document Type not Found")
                Close(True)
                Return
            End If
        Else
            moRecord = dsMain.DocumentType.NewDocumentTypeRow
            moRecord.DocumentTypeName = String.Empty
            moRecord.PluralName = String.Empty
            dsMain.DocumentType.AddDocumentTypeRow(moRecord)
        End If

        LoadFields()
    End Sub

#End Region

#Region "Validation"

    Private Sub txtDocumentTypeName_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtDocumentTypeName.Validate
        ' Names are unique among the Document Type rows.
        If moRecord Is Nothing OrElse txtDocumentTypeName.IsEmpty Then Return
        Dim sFilter As String = "DocumentTypeName = " & M2Common.Util.Quote(txtDocumentTypeName.Text.Trim) & " AND DocumentTypeID <> " & moRecord.DocumentTypeID
        If Main.Data.Cache.DocumentType.Select(sFilter).Length > 0 Then
            e.SetError("A Document Type with this name already exists.")
        End If
    End Sub
    Private Sub txtRefText1Name_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtRefText1Name.Validate
        ' A field in use is shown on the documents under its name.
        If chkRefText1Use.Checked AndAlso txtRefText1Name.IsEmpty Then e.SetError("A field that is used needs a name.")
    End Sub
    Private Sub txtRefText2Name_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtRefText2Name.Validate
        ' A field in use is shown on the documents under its name.
        If chkRefText2Use.Checked AndAlso txtRefText2Name.IsEmpty Then e.SetError("A field that is used needs a name.")
    End Sub
    Private Sub txtRefText3Name_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtRefText3Name.Validate
        ' A field in use is shown on the documents under its name.
        If chkRefText3Use.Checked AndAlso txtRefText3Name.IsEmpty Then e.SetError("A field that is used needs a name.")
    End Sub
    Private Sub txtRefLookup1Name_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtRefLookup1Name.Validate
        ' A field in use is shown on the documents under its name.
        If chkRefLookup1Use.Checked AndAlso txtRefLookup1Name.IsEmpty Then e.SetError("A field that is used needs a name.")
    End Sub
    Private Sub txtRefLookup2Name_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtRefLookup2Name.Validate
        ' A field in use is shown on the documents under its name.
        If chkRefLookup2Use.Checked AndAlso txtRefLookup2Name.IsEmpty Then e.SetError("A field that is used needs a name.")
    End Sub
    Private Sub txtRefNum1Name_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtRefNum1Name.Validate
        ' A field in use is shown on the documents under its name.
        If chkRefNum1Use.Checked AndAlso txtRefNum1Name.IsEmpty Then e.SetError("A field that is used needs a name.")
    End Sub
    Private Sub txtRefNum2Name_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtRefNum2Name.Validate
        ' A field in use is shown on the documents under its name.
        If chkRefNum2Use.Checked AndAlso txtRefNum2Name.IsEmpty Then e.SetError("A field that is used needs a name.")
    End Sub
    Private Sub txtRefDate1Name_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtRefDate1Name.Validate
        ' A field in use is shown on the documents under its name.
        If chkRefDate1Use.Checked AndAlso txtRefDate1Name.IsEmpty Then e.SetError("A field that is used needs a name.")
    End Sub
    Private Sub txtRefDate2Name_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtRefDate2Name.Validate
        ' A field in use is shown on the documents under its name.
        If chkRefDate2Use.Checked AndAlso txtRefDate2Name.IsEmpty Then e.SetError("A field that is used needs a name.")
    End Sub
    Private Sub txtRefMemo1Name_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtRefMemo1Name.Validate
        ' A field in use is shown on the documents under its name.
        If chkRefMemo1Use.Checked AndAlso txtRefMemo1Name.IsEmpty Then e.SetError("A field that is used needs a name.")
    End Sub
    Private Sub txtRefMemo2Name_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtRefMemo2Name.Validate
        ' A field in use is shown on the documents under its name.
        If chkRefMemo2Use.Checked AndAlso txtRefMemo2Name.IsEmpty Then e.SetError("A field that is used needs a name.")
    End Sub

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
        If Prompt AndAlso moRecord.RowState = DataRowState.Added AndAlso txtDocumentTypeName.IsEmpty Then Return MsgBoxResult.No

        ' The edits are copied into the row before the change check, because HasChanges looks at
        ' the row, not the controls.
        moRecord.DocumentTypeName = txtDocumentTypeName.Text.Trim
        moRecord.PluralName = txtPluralName.Text.Trim
        moRecord.FileFormat = txtFileFormat.Text.Trim
        moRecord.MultipleFileFormats = chkMultipleFileFormats.Checked
        moRecord.Private = chkPrivate.Checked
        moRecord.ReadOnly = chkReadOnly.Checked
        moRecord.RefText1Use = chkRefText1Use.Checked
        moRecord.RefText1Name = txtRefText1Name.Text.Trim
        moRecord.RefText1Require = chkRefText1Require.Checked
        moRecord.RefText2Use = chkRefText2Use.Checked
        moRecord.RefText2Name = txtRefText2Name.Text.Trim
        moRecord.RefText2Require = chkRefText2Require.Checked
        moRecord.RefText3Use = chkRefText3Use.Checked
        moRecord.RefText3Name = txtRefText3Name.Text.Trim
        moRecord.RefText3Require = chkRefText3Require.Checked
        moRecord.RefLookup1Use = chkRefLookup1Use.Checked
        moRecord.RefLookup1Name = txtRefLookup1Name.Text.Trim
        moRecord.RefLookup1Require = chkRefLookup1Require.Checked
        moRecord.RefLookup2Use = chkRefLookup2Use.Checked
        moRecord.RefLookup2Name = txtRefLookup2Name.Text.Trim
        moRecord.RefLookup2Require = chkRefLookup2Require.Checked
        moRecord.RefNum1Use = chkRefNum1Use.Checked
        moRecord.RefNum1Name = txtRefNum1Name.Text.Trim
        moRecord.RefNum1Require = chkRefNum1Require.Checked
        moRecord.RefNum2Use = chkRefNum2Use.Checked
        moRecord.RefNum2Name = txtRefNum2Name.Text.Trim
        moRecord.RefNum2Require = chkRefNum2Require.Checked
        moRecord.RefDate1Use = chkRefDate1Use.Checked
        moRecord.RefDate1Name = txtRefDate1Name.Text.Trim
        moRecord.RefDate1Require = chkRefDate1Require.Checked
        moRecord.RefDate1Time = chkRefDate1Time.Checked
        moRecord.RefDate2Use = chkRefDate2Use.Checked
        moRecord.RefDate2Name = txtRefDate2Name.Text.Trim
        moRecord.RefDate2Require = chkRefDate2Require.Checked
        moRecord.RefDate2Time = chkRefDate2Time.Checked
        moRecord.RefMemo1Use = chkRefMemo1Use.Checked
        moRecord.RefMemo1Name = txtRefMemo1Name.Text.Trim
        moRecord.RefMemo1Require = chkRefMemo1Require.Checked
        moRecord.RefMemo2Use = chkRefMemo2Use.Checked
        moRecord.RefMemo2Name = txtRefMemo2Name.Text.Trim
        moRecord.RefMemo2Require = chkRefMemo2Require.Checked
        moRecord.Inactive = chkInactive.Checked

        If Not M2Common.Util.HasChanges(dsMain.DocumentType) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Document Type Record", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        If Not ValidateAll(True) Then Return MsgBoxResult.Cancel

        Try
            Dim dsResult As M2Common.DB = Main.Data.DocumentTypeUpdate(CType(dsMain.GetChanges, M2Common.DB))
            dsMain.DocumentType.Clear()
            dsMain.Merge(dsResult)

            ' Clear discards the old row, so moRecord is pointed at the saved row.
            moRecord = dsMain.DocumentType(0)
            dsMain.AcceptChanges()

            LoadFields()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes

        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Document Type")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

End Class
