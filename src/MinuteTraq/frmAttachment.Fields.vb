Option Compare Text

Imports System.IO
Imports M2Common
Imports MinuteTraq.MTCUtil
Imports ElteVia.Models.PresentationModels.AttachmentModels

' Opening an attachment and moving its values between the record and the controls, which
' MinuteTraqApp.OpenAttachment, ConfirmSaveChanges and the e-signature refresh call and no piece
' declares.
Partial Class frmAttachment

    ' True while ValidateIncludeOptions resets the include options, so the change events that
    ' reset raises do not validate again.
    Private ph As Boolean

    ' The temporary key of the last new attachment of the session.
    Private Shared miLastNewAttachmentID As Long

    ''' <summary>
    ''' Opens attachment AttachmentID, or with ID 0 a new attachment of the given type on
    ''' Resolution, starting from the file (or address) Path and the Title when given.
    ''' </summary>
    Public Sub OpenRecord(ByVal AttachmentID As Long, ByVal Resolution As DB_1_0.ResolutionRow, ByVal AttachmentType As AttachmentType,
                          ByVal Path As String, ByVal Title As String, ByVal OpenReadOnly As Boolean, ByVal ResConfidential As Boolean)
        mbLoading = True
        Try
            mfOpenReadOnly = OpenReadOnly
            IsResConfidential = ResConfidential
            msWorkPath = Nothing
            mfWorkFileChanged = False

            dsMain.Clear()
            ' An ID of 0 means a new record.
            If AttachmentID <> 0 Then
                Dim dsAttachment As M2Common.DB = Main.Data.AttachmentGet(AttachmentID)
                ' The server's rows hold no changes: the document the data layer moved to its cache (its FileData cleared) is none.
                dsAttachment.AcceptChanges()
                dsMain.Merge(dsAttachment)
                moRecord = dsMain.Attachment.FindByAttachmentID(AttachmentID)
                If Not moRecord.IsFileFormatNull Then
                    msWorkPath = Main.Data.CreateWorkFileFromCached(Main.Data.GetCachedFilePath(DataFileType.Attachment, AttachmentID, Nothing), moRecord.FileFormat, "")
                End If
            Else
                If Resolution IsNot Nothing Then dsMain.Resolution.ImportRow(Resolution)
                ' Each new attachment takes a temporary key of its own (the form's own table numbers each -1), and so its own work file.
                miLastNewAttachmentID -= 1
                dsMain.Attachment.AttachmentIDColumn.AutoIncrementSeed = miLastNewAttachmentID
                moRecord = dsMain.Attachment.NewAttachmentRow
                If Resolution IsNot Nothing Then moRecord.ResolutionID = Resolution.ResolutionID
                moRecord.AttachmentTypeID = AttachmentType
                moRecord.AttachmentVisibilityID = Main.Master.AgencySettings.DefaultAttachmentVisibility
                moRecord.IncludeAgendaID = Main.Master.AgencySettings.DefaultAttachmentIncludeOption
                ' The Letters option, which the designer hides, keeps its None (M2Common.DB's default): IsIncluded counts it.
                If Resolution IsNot Nothing AndAlso Not Resolution.IsDepartmentIDNull Then moRecord.DepartmentID = Resolution.DepartmentID
                If Title IsNot Nothing Then moRecord.Title = Title
                dsMain.Attachment.AddAttachmentRow(moRecord)
            End If

            LoadFields()
            ' A saved attachment is listed under Recent Documents.
            If moRecord.RowState <> DataRowState.Added Then Main.App.AddMRU(moRecord)

            ' A new attachment starts from the file or address it was created with.
            If AttachmentID = 0 AndAlso Not Util.Empty(Path) Then
                If AttachType = AttachmentType.FileBased Then
                    CreateWorkFile(Path)
                    If txtTitle.IsEmpty Then txtTitle.Text = IO.Path.GetFileNameWithoutExtension(Path)
                Else
                    txtPath.Text = Path
                End If
                RefreshFileInfo()
                RefreshOpenButtons()
            End If
        Finally
            mbLoading = False
        End Try
    End Sub

    Private Sub LoadFields()
        txtTitle.Text = If(moRecord.IsTitleNull, String.Empty, moRecord.Title)
        txtPath.Text = If(moRecord.IsPathNull, String.Empty, moRecord.Path)
        RefreshDepartments(MTDataAction.None, Nothing)
        cboDepartmentID.SelectedValue = If(moRecord.IsDepartmentIDNull, Nothing, CObj(moRecord.DepartmentID))
        If Not moRecord.IsAttachmentVisibilityIDNull Then optSecurity.Value = moRecord.AttachmentVisibilityID
        If Not moRecord.IsIncludeAgendaIDNull Then optIncludeAgenda.Value = moRecord.IncludeAgendaID
        If Not moRecord.IsIncludeLetterIDNull Then optIncludeLetter.Value = moRecord.IncludeLetterID
        chkIncludeRange.Checked = Not moRecord.IsIncludeRangeNull
        txtIncludeRange.Text = If(moRecord.IsIncludeRangeNull, String.Empty, moRecord.IncludeRange)

        ' A note is edited in the editor from its work file.
        If AttachType = AttachmentType.Editor Then
            If msWorkPath IsNot Nothing Then
                fragEditor.LoadFile(msWorkPath, moRecord.FileFormat, False)
            Else
                fragEditor.LoadFile(DataFileType.Attachment, moRecord.AttachmentID, Main.Master.AgencySettings.ResolutionDefaultFileFormat, Nothing, True)
            End If
        End If

        RefreshAttachmentTypeFields()
        RefreshReadOnly()
        RefreshLockedInfo()
        RefreshIncludeOptions()
        RefreshSecurityOptions()
        RefreshFileInfo()
        RefreshConvertToNoteLink()
        RefreshConvertToPDFLink()
        RefreshWatermarkLink()
        RefreshSaveAsLink()
        RefreshHeadings()
        RefreshToolbar()
        RefreshParentInfo()
        RefreshReviewersList()
        RefreshReviewGrid()
        RefreshReviewedButton()
        RefreshHistoryGrid()
        RefreshAccessLog()
        RefreshRevision()
        RefreshSnapshots()
        RefreshESignatureFolder()
    End Sub

    ''' <summary>
    ''' Copies the control values, and a changed file or note, into moRecord.
    ''' </summary>
    Private Sub SaveFields()
        If moRecord Is Nothing Then Exit Sub

        If txtTitle.IsEmpty Then
            moRecord.SetTitleNull()
        Else
            moRecord.Title = txtTitle.Text.Trim
        End If
        If cboDepartmentID.SelectedValue Is Nothing Then
            moRecord.SetDepartmentIDNull()
        Else
            moRecord.DepartmentID = cboDepartmentID.SelectedValue
        End If
        If optSecurity.CheckedIndex >= 0 Then moRecord.AttachmentVisibilityID = optSecurity.Value
        If optIncludeAgenda.CheckedIndex >= 0 Then moRecord.IncludeAgendaID = optIncludeAgenda.Value
        If optIncludeLetter.CheckedIndex >= 0 Then moRecord.IncludeLetterID = optIncludeLetter.Value
        If chkIncludeRange.Checked AndAlso Not txtIncludeRange.IsEmpty Then
            moRecord.IncludeRange = txtIncludeRange.Text.Trim
        Else
            moRecord.SetIncludeRangeNull()
        End If

        If HasFileChanges Then
            Select Case AttachType
                Case AttachmentType.FileBased
                    If msWorkPath IsNot Nothing AndAlso File.Exists(msWorkPath) Then
                        moRecord.FileData = MinuteTraqData.BigFileDataFromPath(msWorkPath)
                        moRecord.FileFormat = Util.GetFileFormat(msWorkPath)
                        moRecord.FileUpdated = File.GetLastWriteTime(msWorkPath)
                        moRecord.FileSize = New FileInfo(msWorkPath).Length
                    End If
                Case AttachmentType.Link, AttachmentType.Photo
                    moRecord.Path = txtPath.Text.Trim
                Case AttachmentType.Editor
                    moRecord.FileData = fragEditor.FileData
                    moRecord.FileFormat = fragEditor.FileFormat
                    moRecord.FileUpdated = Now
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Reading this pushes the control values into the rows first.
    ''' </summary>
    Public ReadOnly Property HasChanges() As Boolean
        Get
            If moRecord Is Nothing Then Return False
            Me.Validate()
            SaveFields()
            ' SaveFields writes every field back; a record whose values all stand as loaded is unchanged.
            If moRecord.RowState = DataRowState.Modified AndAlso moRecord.Table.Columns.Cast(Of DataColumn).All(
                    Function(c) Object.Equals(moRecord(c, DataRowVersion.Original), moRecord(c, DataRowVersion.Current))) Then moRecord.AcceptChanges()
            Return dsMain.HasChanges
        End Get
    End Property

#Region " eSignature status "
    ''' <summary>
    ''' Shows the loaded folder's status, the date it was sent and each recipient's progress.
    ''' </summary>
    Private Sub FillESignatureStatus()
        With mESignatureFolderModel
            lblESignatureFolderStatus.Text = ESignatureSignedStatus
            lblSentForSigningOn.Text = .Created.ToString("M/d/yyyy h:mm tt")

            Dim iSigned As Integer = 0
            Dim iTotal As Integer = 0
            pnlRecipientsStatuses.Controls.Clear()
            If .Recipients IsNot Nothing Then
                For Each oRecipient As ElteVia.Models.PresentationModels.ESignatureModels.ESignatureUser In .Recipients.OrderBy(Function(r) r.SigningOrder)
                    iTotal += 1
                    Dim fSigned As Boolean = (oRecipient.Status = MinuteTraqMisc.Enums.UserStatus.Signed OrElse
                                              oRecipient.Status = MinuteTraqMisc.Enums.UserStatus.Completed OrElse
                                              oRecipient.Status = MinuteTraqMisc.Enums.UserStatus.ESigned)
                    If fSigned Then iSigned += 1
                    Dim lblRecipient As New System.Windows.Forms.Label
                    lblRecipient.AutoSize = True
                    lblRecipient.Text = oRecipient.Name & ": " & oRecipient.Status.ToString() &
                                        If(oRecipient.Signed.HasValue, " " & oRecipient.Signed.Value.ToString("M/d/yyyy h:mm tt"), String.Empty)
                    pnlRecipientsStatuses.Controls.Add(lblRecipient)
                Next
            End If
            lblESignatureProgress.Text = iSigned & " of " & iTotal & " signed"

            ' The signed copy and its certificate exist only once the folder is completed.
            Dim fCompleted As Boolean = (.FolderStatus = MinuteTraqMisc.Enums.FolderStatus.Completed OrElse .FolderStatus = MinuteTraqMisc.Enums.FolderStatus.Complete)
            lnkESignature_SaveSignedCopy.Enabled = fCompleted
            lnkESignature_SaveCertificate.Enabled = fCompleted
            btnVoid.Enabled = Not fCompleted AndAlso .FolderStatus <> MinuteTraqMisc.Enums.FolderStatus.Void
        End With
        SetESignatureStatusControls(True)
    End Sub

    ''' <summary>
    ''' HasFolder True shows the status of a submitted document; False shows the not-submitted
    ''' message and the prepare button instead.
    ''' </summary>
    Private Sub SetESignatureStatusControls(ByVal HasFolder As Boolean)
        pnlESignatureStatusInfo.Visible = HasFolder
        btnVoid.Visible = HasFolder
        lnkESignature_SaveCertificate.Visible = HasFolder
        lnkESignature_SaveSignedCopy.Visible = HasFolder
        grpESignatureLocked.Visible = HasFolder
        lblNotSentMessage.Visible = Not HasFolder
        cmbPrepareOptions.Visible = Not HasFolder
        If Not HasFolder Then pnlRecipientsStatuses.Controls.Clear()
    End Sub
#End Region

End Class
