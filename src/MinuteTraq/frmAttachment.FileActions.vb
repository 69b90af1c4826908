' Handles the attachment form's file: it checks the include and security options against each
' other and against the file's extension, resolves which path the attachment currently uses,
' copies files into a local work area, converts them to a note or PDF, opens or saves copies, and
' locks or unlocks the record. moRecord is the attachment row, and msWorkPath, mfWorkFileChanged,
' mfAutoUnlock, ph and mESignatureFolderModel are form state shared across these methods.
' CreateWorkFile must set msWorkPath before CurrentPath can resolve uploaded copies, and a lock
' taken by OpenFile(True) sets mfAutoUnlock so AutoUnlock can release it later. Lock state is
' always read from the cached attachment row, never from moRecord. Option Compare Text makes every
' = and <> between strings here case-insensitive.
Option Compare Text

Imports M2Common
Imports M2Common.M2LogEnums
Imports MinuteTraq.Objects
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports MinuteTraq.Args
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.Reports
Imports MinuteTraqMisc
Imports AttachmentIncludeOptionEnum = M2Common.AttachmentIncludeOption
Imports AttachmentVisibilityEnum = MinuteTraq.AttachmentVisibility
Imports AttachmentTypeEnum = M2Common.AttachmentType


Partial Public Class frmAttachment
  Inherits MinuteTraq.GarnoDor.Controls.Form

#Region " Menu Option Handlers "
  'Menu Options that occur when an event completes.
  Private Sub OnPDFRepaired(ByVal newFilename As String)
    ' The new file is copied into the work area first so msWorkPath points at it. Switching the
    ' type to UplinkFile then makes CurrentPath resolve to that work copy, which the refreshes and
    ' OpenFile below depend on.
    CreateWorkFile(newFilename)
    moRecord.AttachmentTypeID = AttachmentType.UplinkFile
    RefreshAttachmentTypeFields()
    RefreshHeadings()
    RefreshFileInfo()
    RefreshConvertToPDFLink(False)
    RefreshWatermarkLink()

    MsgBox("The operation was successful." & vbNewLine _
           & vbNewLine _
           & "Please review the PDF, close it and then press OK again.", MsgBoxStyle.Exclamation)
    ' Opens without locking, so the user only reviews the converted file.
    Me.OpenFile(False)
  End Sub
#End Region

#Region " Field Change Event Handlers "
  ''' <summary>
  ''' Runs only outside loading. When the attachment is appended to the Agenda or Letters and the
  ''' chosen security blocks inclusion, the conflict is resolved on the security side. Security is
  ''' forced to Internal and the include choice is kept; ValidateIncludeOptions does the opposite.
  ''' </summary>
  Private Sub ValidateSecurityOptions()
    'If the Attachment becomes Private or Departmental but it is still Included then cancel the operation.

    If Not mbLoading _
        AndAlso Me.IsIncluded _
        AndAlso Not Me.CanIncludeSecurity Then
      'The Security can no be made Private or Departmental because this is Included so default it to Internal
      MsgBox("Attachments that are Included in the Agenda or Letters can NOT be Private or Departmental." & vbNewLine _
             & "Your selection will be set to Internal security." & vbNewLine _
             & vbNewLine _
             & "If you wish to make this attachment private please change the Include options first.", MsgBoxStyle.Exclamation, "Security Conflict")
      Me.optSecurity.Value = AttachmentVisibilityEnum.Internal
    End If
  End Sub
  Private Sub ValidateIncludeOptions()
    'If the attachment is included the make sure it is a valid format.

    If ph OrElse mbLoading Then Exit Sub ' Bypasses first change

    Try
      ph = True
      ' CanBeIncluded fails for a security conflict or for an extension that is not includable;
      ' the inner If picks which message explains it.
      If Me.IsIncluded AndAlso Not Me.CanBeIncluded Then
        'The option selected can be included but the extension is not in the includable file formats.  Default to Reference Only.
        If Not Me.CanIncludeSecurity Then
          MsgBox("Attachments that are Private or Departmental can NOT be included in the Agenda or Letters." & vbNewLine _
                 & "Your selection will be set to Reference Only." & vbNewLine _
                 & vbNewLine _
                 & "If you wish to Include this attachment please change the Security option first.", MsgBoxStyle.Exclamation, "Security Conflict")
        Else
          MsgBox("Only certain file formats can be included in the Agenda or Letters." & vbNewLine _
                 & "Your selection will be set to Reference Only." & vbNewLine _
                 & vbNewLine _
                 & "If you wish to Include this attachment you will need to convert it into a compatible file format first" & vbNewLine _
                 & "or have the administrator add the file extension as an Includable file format.", MsgBoxStyle.Exclamation, "Format Conflict")
        End If
        ' Only AsAppended is downgraded, and any other include option is left as chosen. Example:
        ' Agenda=AsAppended and Letter=DoNotInclude ends with both set to DoNotInclude.
        If Me.optIncludeAgenda.Value = AttachmentIncludeOptionEnum.AsAppended Then
          Me.optIncludeAgenda.Value = AttachmentIncludeOptionEnum.DoNotInclude
        End If
        If Me.optIncludeLetter.Value = AttachmentIncludeOptionEnum.AsAppended Then
          Me.optIncludeLetter.Value = AttachmentIncludeOptionEnum.DoNotInclude
        End If
      End If
    Finally
      ' Cleared in Finally so a throwing MsgBox or assignment cannot leave the guard stuck and
      ' silence every later validation.
      ph = False
    End Try
  End Sub
  Private ReadOnly Property IsIncluded() As Boolean
    Get
      ' If either option group has no selection (CheckedIndex -1) the result is False, even when
      ' the other group is AsAppended. Otherwise either group set to AsAppended counts as
      ' included.
      If Me.optIncludeAgenda.CheckedIndex < 0 OrElse Me.optIncludeLetter.CheckedIndex < 0 Then
        Return False
      Else
        Return Me.optIncludeAgenda.Value = AttachmentIncludeOption.AsAppended _
           OrElse Me.optIncludeLetter.Value = AttachmentIncludeOption.AsAppended
      End If
    End Get
  End Property
  Private ReadOnly Property CanBeIncluded() As Boolean 'Includable
    Get  'Can be included if the security is: Public, Internal, or Adhoc, and the extension is in the "Includable (can be appended to...)" database setting.
      Return Me.CanIncludeSecurity AndAlso Me.CanIncludePath
    End Get
  End Property
  Private ReadOnly Property CanIncludeSecurity() As Boolean
    Get  'Can be included if the security is: Public, Internal, or Adhoc.
      ' No selected security counts as includable; otherwise every visibility except
      ' DepartmentOnly and InternalOnly is allowed.
      If Me.optSecurity.CheckedIndex < 0 Then
        'Undefined so technically this can be included. 
        'That situation should only occur when adding either a new record or a new category to the database.
        Return True
      Else
        Return (Me.optSecurity.CheckedItem.DataValue <> AttachmentVisibility.DepartmentOnly _
            AndAlso Me.optSecurity.CheckedItem.DataValue <> AttachmentVisibility.InternalOnly)
      End If
    End Get
  End Property
  Private ReadOnly Property CanIncludePath() As Boolean
    Get
      Dim Path = Me.CurrentPath
      ' Note-type attachments and empty paths reach here as Nothing, so they are never includable.
      If Path Is Nothing Then Return False
      ' Example: "C:\Docs\Report.PDF" gives "pdf". The leading dot is stripped and the text
      ' lowered to match the lowered agency setting.
      Dim Extension As String = System.IO.Path.GetExtension(Path).TrimStart(".".ToCharArray()).ToLower()
      ' htm, xps and html are refused even when the agency's includable list names them.
      Return M2Common.Util.IsInCSV(Main.Master.AgencySettings.AgendaIncludableFileFormats.ToLower(), Extension) _
          AndAlso Not M2Common.Util.IsInCSV("htm, xps, html", Extension)
    End Get
  End Property
  Private ReadOnly Property CanEditPath() As Boolean
    Get  'Can be edited if it is text or Rich Text.
      ' GetExtension keeps the dot. Option Compare Text lets ".TXT" match, and a Nothing path
      ' gives Nothing, which VB compares as an empty string, so the result is False.
      Dim Extension As String = System.IO.Path.GetExtension(Me.CurrentPath)
      Return Extension = ".txt" OrElse Extension = ".rtf"
    End Get
  End Property
#End Region

  Private ReadOnly Property AttachType() As AttachmentType
    Get
      Return CType(moRecord.AttachmentTypeID, AttachmentType)
    End Get
  End Property
  ''' <summary>
  ''' Copied types (UplinkFile, FileCopy) use the local work copy, and Link and ExternalFile use the
  ''' path box. Any other type, such as a Note, yields Nothing.
  ''' </summary>
  Private ReadOnly Property CurrentPath() As String
    Get
      Dim Path As String = Nothing
      Select Case Me.AttachType
        Case AttachmentType.UplinkFile
          Path = Me.msWorkPath
        Case AttachmentType.Link
          Path = Me.txtPath.Text
        Case AttachmentType.FileCopy
          Path = Me.msWorkPath
        Case AttachmentType.ExternalFile
          Path = Me.txtPath.Text
      End Select
      ' An empty string is turned into Nothing so callers need only one test for "no file".
      If Path IsNot Nothing AndAlso Path.Length = 0 Then Path = Nothing
      Return Path
    End Get
  End Property
  Private ReadOnly Property IsLocked() As Boolean
    Get
      ' True only when the cached row exists and its Locked timestamp is set. A stale cache gives
      ' stale results until RequeryLockInfo or LockUnlock refreshes the display.
      Dim Record As DB_1_0.AttachmentRow = Me.LockedRecord
      Return Record IsNot Nothing AndAlso Not Record.IsLockedNull
    End Get
  End Property
  Private ReadOnly Property IsLockedByMe() As Boolean
    Get
      ' LockedUserID falls back to 0 when the cached row or its user ID is null.
      Return Me.IsLocked AndAlso Me.LockedUserID = Main.Master.CurrentUser.UserID
    End Get
  End Property
  Private ReadOnly Property IsLockedByOther() As Boolean
    Get
      Return Me.IsLocked AndAlso Me.LockedUserID <> Main.Master.CurrentUser.UserID
    End Get
  End Property
  Private ReadOnly Property LockedRecord() As DB_1_0.AttachmentRow
    Get
      Return Main.Data.Cache.Attachment.FindByAttachmentID(moRecord.AttachmentID)
    End Get
  End Property
  Private ReadOnly Property LockedDate() As Date
    Get
      Dim Record As DB_1_0.AttachmentRow = Me.LockedRecord
      If Record Is Nothing OrElse Record.IsLockedNull Then
        ' Nothing here becomes the Date default value, so callers must test IsLocked rather than
        ' the date.
        Return Nothing
      Else
        Return Record.Locked
      End If
    End Get
  End Property
  Private ReadOnly Property LockedUserID() As Integer
    Get
      Dim Record As DB_1_0.AttachmentRow = Me.LockedRecord
      If Record Is Nothing OrElse Record.IsLockedUserIDNull Then
        Return 0
      Else
        Return Record.LockedUserID
      End If
    End Get
  End Property
  Private Sub CreateWorkFile(ByVal Path As String)
    ' Copy the attached file to our local work area, and set msWorkPath to this location to avoid local file deletion.
    Dim sExtension As String
    ' The work file name is built from the attachment ID and the source format. Repeated calls for
    ' the same attachment and format therefore write to the same file.
    sExtension = M2Common.Util.GetFileFormat(Path)

    Dim sNewFile As String = Main.Data.GetWorkFilePath(M2Common.DataFileType.Attachment, moRecord.AttachmentID, sExtension)
    'Protect the minutes folder from accidentally creating read only docs by accident.
    Try
      ' File.Copy with overwrite throws on a read-only target, so the flag is cleared first. Any
      ' error while clearing it is ignored and the copy is still attempted.
      If System.IO.File.Exists(sNewFile) Then
        Dim fi As New IO.FileInfo(sNewFile)
        If fi.IsReadOnly Then
          fi.IsReadOnly = False
        End If
      End If
    Catch ex As Exception

    End Try
    ' Skips copying a file onto itself when the source already is the work file; the comparison is
    ' case-insensitive under Option Compare Text.
    If Path <> sNewFile Then System.IO.File.Copy(Path, sNewFile, True)  ' Could be already in same directory.
    msWorkPath = sNewFile
    ' Marks the work file as changed for the rest of the form.
    mfWorkFileChanged = True
  End Sub
  Private ReadOnly Property IsESignatureLocked() As Boolean
    Get
      ' E-signature locking depends only on whether a folder model has been loaded.
      Return mESignatureFolderModel IsNot Nothing
    End Get
  End Property
  Private ReadOnly Property ESignatureSignedStatus() As String
    Get
      ' No folder gives an empty string. Completed gives "Completed", and InProgress gives the
      ' Signed user-status name. Any other folder status falls through to the Waiting_for_others
      ' resource text.
      If mESignatureFolderModel IsNot Nothing Then
        If mESignatureFolderModel.FolderStatus = MinuteTraqMisc.Enums.FolderStatus.Completed Then
          Return MinuteTraqMisc.Enums.FolderStatus.Completed.ToString()
        ElseIf mESignatureFolderModel.FolderStatus = MinuteTraqMisc.Enums.FolderStatus.InProgress Then
          Return MinuteTraqMisc.Enums.UserStatus.Signed.ToString()
        End If
      Else
        Return String.Empty
      End If
      Return My.Resources.Waiting_for_others
    End Get
  End Property

  Private Function BrowseForFile() As DialogResult
    ' With the editor tab shown, the attachment is edited as a note and fragEditor does its own
    ' file picking. None of the refreshes in the Else branch run in that case.
    If pgeEditor.Tab.Visible Then
      If fragEditor.OpenFile() = DialogResult.Cancel Then Return DialogResult.Cancel
    Else
      If ofdBrowse.ShowDialog() = DialogResult.Cancel Then Return DialogResult.Cancel

      ' Uploaded attachments are copied into the work area right away, so CurrentPath points at
      ' the copy before the refreshes below run.
      If Me.AttachType = AttachmentType.UplinkFile Then CreateWorkFile(ofdBrowse.FileName)
      ' The old path is kept so the title check can tell whether the title was still the old file
      ' name.
      Dim Path As String = txtPath.Text
      txtPath.Text = ofdBrowse.FileName
      ' A custom title survives. Example: old path "C:\x\Budget.docx" with title "Budget", and
      ' "Plan.pdf" picked, gives the title "Plan". With the title "FY Budget" it stays unchanged.
      If txtTitle.IsEmpty OrElse txtTitle.Text = System.IO.Path.GetFileNameWithoutExtension(Path) Then
        txtTitle.Text = System.IO.Path.GetFileNameWithoutExtension(txtPath.Text)
      End If
      RefreshFileInfo()
      RefreshConvertToNoteLink()
      RefreshConvertToPDFLink(False)
      RefreshWatermarkLink()
      RefreshSaveAsLink()
      ' A new extension may no longer be includable, so the include options are checked again.
      Me.ValidateIncludeOptions()
    End If
    Return DialogResult.OK
  End Function
  Private Sub ConvertToNote()
    Try
      ' Read before any change. For a Link the file is loaded from this original path even after
      ' the work copy is made.
      Dim Path = Me.CurrentPath
      If Me.AttachType = AttachmentType.Link Then
        'Use the original file if it still exists in it's original location
        Me.CreateWorkFile(Path)
      End If

      Dim Extension As String = System.IO.Path.GetExtension(Path).TrimStart(".")
      ' The third argument is True only for a record not yet saved.
      Me.fragEditor.LoadFile(Path, Extension, moRecord.RowState = DataRowState.Added)
      ' Set only after LoadFile succeeds, so a failed load leaves the attachment type unchanged.
      ' Afterwards CurrentPath returns Nothing, because Note is not one of its cases.
      moRecord.AttachmentTypeID = AttachmentTypeEnum.Note
      Me.txtPath.Text = String.Empty

      Me.RefreshAttachmentTypeFields()
      Me.RefreshHeadings()
      tabMain.SelectedTab = pgeEditor.Tab
      ActiveControl = fragEditor
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Converting Attachment to Note")
    End Try
  End Sub
  Private Function ConvertToPDF() As Boolean
    Try
      ' Called with True before the conversion starts. OnPDFRepaired calls it again with False
      ' once the new file is in place.
      RefreshConvertToPDFLink(True)
      Dim targetPath = Main.App.PDFPrintManager.ConvertToPDF(Me.CurrentPath)
      ' The converted file goes through the same path as a repaired PDF: it becomes the uploaded
      ' work file and is opened for review.
      OnPDFRepaired(targetPath)

    Catch ex As Exception
      M2Common.ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Converting Attachment to PDF")
      ' Any exception, including one from OnPDFRepaired, makes the result False.
      Return False
    End Try
    Return True
  End Function
  Public Sub OpenFile(ByVal LockFile As Boolean)
    Try
      ' With no file this returns silently, with no message.
      If Me.CurrentPath Is Nothing Then Exit Sub
      ' A lock the user already holds is reused. If locking fails or is refused, the file is not
      ' opened.
      If LockFile AndAlso Not Me.IsLockedByMe Then
        If Not Me.LockUnlock(True) Then Exit Sub
        ' Records that this open took the lock, so AutoUnlock releases only locks taken here.
        mfAutoUnlock = True
        Me.lblAutoUnlock.Visible = True
      End If
      ' Opens the file with the application Windows associates with its type.
      System.Diagnostics.Process.Start(Me.CurrentPath)
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Opening Attachment")
    End Try
  End Sub
  Private Sub SaveAs()
    Try
      ' File.Exists is also False when the account cannot see the file, which the message
      ' reflects.
      If Not System.IO.File.Exists(CurrentPath) Then
        MsgBox("The file does not exist or your user account can not view the file.", MsgBoxStyle.Exclamation, "File Not Found")
        Return
      End If
      ' The default name comes from the record's stored path, while the extension comes from the
      ' file actually on hand.
      Dim sTitle As String = System.IO.Path.GetFileNameWithoutExtension(moRecord.Path)
      Dim sCopy As String = Me.OpenSaveDialog("Save Attachment As...", sTitle, System.IO.Path.GetExtension(CurrentPath), "Any types | *.*")

      ' An empty or whitespace result means the dialog was cancelled.
      If M2Common.Util.IsNullOrEmptyOrWhitespace(sCopy) Then Return
      ' Overwrites an existing file at the chosen location.
      System.IO.File.Copy(CurrentPath, sCopy, True)
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Resources.Error_Copying_File)
    End Try
  End Sub
  Private Function CheckForNewerFile() As MsgBoxResult
    ' Only saved UplinkFile records with a stored source path are checked; every other case
    ' answers No without asking.
    If Me.AttachType <> AttachmentType.UplinkFile _
        OrElse moRecord.RowState = DataRowState.Added _
        OrElse moRecord.IsPathNull Then Return MsgBoxResult.No

    Dim File As New System.IO.FileInfo(moRecord.Path)
    ' Compares the source file's time on disk with the time recorded at the last upload. Example:
    ' FileUpdated 3/1 10:00 and LastWriteTime 3/2 09:00 prompts the user. A missing source file
    ' answers No.
    If File.Exists AndAlso File.LastWriteTime > moRecord.FileUpdated Then
      ' DefaultButton2 makes No the default, so pressing Enter keeps the current attachment.
      Return MsgBox("The file you have attached has been updated since the last upload." & vbNewLine _
                    & "Do you want to update the attachment with the new file?" & vbNewLine _
                    & vbNewLine _
                    & "Current: " & (moRecord.FileUpdated.ToString("MM/dd/yyyy hh:mm:ss tt")) & vbNewLine _
                    & "Newer:   " & (File.LastWriteTime.ToString("MM/dd/yyyy hh:mm:ss tt")), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "Update File Attachment?")
    Else
      Return MsgBoxResult.No
    End If
  End Function

#Region " Menu Option Methods "
  Public Sub GetDetailInfo(ByRef Title As String, ByRef Info As String)
    ' Title and Info are ByRef outputs; a new or absent record gets a fixed title and empty info.
    If moRecord Is Nothing OrElse moRecord.RowState = DataRowState.Added Then
      Title = "New Attachment"
      Info = String.Empty
    Else
      Main.App.SummarizeAttachment(moRecord, Title, Info)
    End If
  End Sub
  Public Sub DeleteRecord()
    If MinuteTraq.MTCUtil.StandardUtil.PromptDelete("Attachment", "") = MsgBoxResult.Ok Then
      Try
        ' A record never saved has nothing to delete in the database, so the form just closes.
        If moRecord.RowState = DataRowState.Added Then
          Me.Close(True)
          Return
        End If
        Dim AttachmentID As Long = moRecord.AttachmentID
        Main.Data.AttachmentDelete(AttachmentID)
        MinuteTraq.MTCUtil.StandardUtil.PlaySound(ApplicationSound.Delete)
        ' "T" is the recent-list key passed along with the attachment ID.
        Main.App.RemoveMRU("T", AttachmentID)
        Me.Close(True)
      Catch ex As Exception
        ' On failure the form stays open and the record is kept.
        M2Common.ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Deleting Attachment")
      End Try
    End If
  End Sub
  Private Function ConfirmSaveChanges(Optional ByVal Action As String = Nothing) As MsgBoxResult
    ' The user is never asked to save here. Pending changes always produce Cancel, and Action
    ' finishes the sentence, e.g. "lock the file" gives "...and then lock the file.".
    If Me.HasChanges Then
      ' If the action associated with the prompt is null then, call the prompt with the default action.
      MsgBox("This Attachment has unsaved changes. Please save the Attachment first or close and re-open the Attachment and then " & IIf(Action Is Nothing, "try again.", Action) & ".", MsgBoxStyle.Information, "Unsaved Changes")
      Return MsgBoxResult.Cancel
    End If
    Return MsgBoxResult.Ok
  End Function
  Private Sub AddComment()
    Dim Text As String = InputBox("Enter your Comment and it will be Date and Time stamped with your User information when you save." & vbNewLine _
                                  & "NOTE: Comments can NOT be edited later.", "Add Comment")
    ' A Cancel in the InputBox returns an empty string, so Cancel and blank input both add
    ' nothing.
    If Text Is Nothing OrElse Text.Trim.Length <= 0 Then Return
    Dim Row As DB_1_0.ResLogRow = dsMain.ResLog.NewResLogRow
    Row.ResolutionID = moRecord.ResolutionID
    Row.AttachmentID = moRecord.AttachmentID
    Row.UserID = Main.Master.CurrentUser.UserID
    ' The time is taken now, in memory. The row is only added to the form's dataset here and shown
    ' in the history grid.
    Row.Created = Now()
    Row.Comment = Text
    dsMain.ResLog.AddResLogRow(Row)
    Me.RefreshHistoryGrid()
  End Sub
  Private Function OpenLogEntry() As DialogResult
    Dim frmR As New frmResLog(moRecord)
    ' Modal over this form; the dialog result is passed back to the caller.
    Return frmR.ShowDialog(Me)
  End Function
#End Region

  Private Sub RequeryLockInfo()
    'Used to requery only the row on the form containing the record levelt attributes for locked by and user.
    On Error Resume Next
    ' Starts a fetch without waiting and with a fixed far-future date argument. On Error Resume
    ' Next drops any failure to start it, so the lock display just stays as it was.
    Main.Data.BeginAttachmentGet(moRecord.AttachmentID, #12/30/9999#, AddressOf RefreshLockInfoCallback, Me)

  End Sub
  Private Sub RefreshLockInfoCallback(ByVal ar As IAsyncResult)
    Try
      ' An incomplete result is ignored and no refresh happens.
      If Not ar.IsCompleted Then Exit Sub
      Main.Data.EndAttachmentGet(ar)
      Dim method As New System.Windows.Forms.MethodInvoker(AddressOf Me.RefreshLockAndReadOnly)
      ' The callback may arrive off the UI thread, so Invoke runs the refresh on the form's thread
      ' as control updates require. Any exception, e.g. from a closed form, is swallowed below.
      Me.Invoke(method)

    Catch ex As Exception
      'No effect. Just will not refresh the info. 
    End Try
  End Sub
  Private Sub RefreshLockAndReadOnly()
    ' Lock info first, then read-only state, which may depend on the lock just shown.
    Me.RefreshLockedInfo()
    Me.RefreshReadOnly()
  End Sub

#Region " Menu Option Methods "
  Private Sub PrepareESignatureSubmission()
    ' Only uploaded files can be submitted. The service address and version come from global
    ' settings, looked up by resource-named keys.
    If Me.AttachType = AttachmentType.UplinkFile Then
      Dim currentSettings = mGlobalSettingsService.GetGlobalSettings()
      Dim args As New MinuteTraq.Args.frmEsignatureOpenArgs With {.AttachmentID = moRecord.AttachmentID, .LockAndEdit = True, .OpenReadOnly = False,
                                                                  .EncryptedESignatureAccessToken = mAgencyService.StartupData().LicenseInfo.EncryptedESignatureAccessToken,
                                                                  .ESignatureServiceURI = currentSettings.AllSettings(My.Resources.eSignatureServiceUri),
                                                                  .ESignatureServiceVersion = currentSettings.AllSettings(My.Resources.eSignatureServiceVersion)}
      Main.App.OpenESignature(args)
    End If
  End Sub
  Private Sub VoidESignatureSubmission()
    ' Voids only an uploaded file that has a loaded folder and a confirmed prompt, with No as the
    ' default button.
    If Me.AttachType = AttachmentType.UplinkFile _
      AndAlso Me.mESignatureFolderModel IsNot Nothing _
      AndAlso MessageBox.Show(Me, "Are you sure you wish to void this attachment?", "Void document confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
      Dim result = MinuteTraq.ESignatureVoidHelper.VoidAttachment(mESignatureRemoteService, mESignaturePresentationService,
                                                                  mAttachmentPresentationService, moRecord, mESignatureFolderModel)
      ' The returned folder replaces the old model, which changes IsESignatureLocked and
      ' ESignatureSignedStatus.
      mESignatureFolderModel = result.UpdatedFolder
    End If
  End Sub
#End Region

  Private Function LockUnlock(ByVal Lock As Boolean) As Boolean
    ' Also builds the error title: "Lock" & "ing" gives "Locking".
    Dim msFunction As String = IIf(Lock, "Lock", "Unlock")
    Try
      If Lock Then     ' Lock it in the database, then disable the form.
        ' Returns True when the wanted state already holds, True after a successful change, and
        ' False when refused, cancelled or failed.
        If Me.IsLockedByMe Then Return True
        ' Another user's lock always blocks locking; it must be unlocked first.
        If Me.IsLockedByOther Then
          MsgBox("You can not Lock an attachment while it is locked by another user." & vbNewLine _
                 & "Please try back later or use the un-lock button first.", MsgBoxStyle.Exclamation, "Attachment Already Locked")
          Return False
        End If

        Main.Data.AttachmentLock(moRecord.AttachmentID)

      Else            ' Unlock it in the database.
        If Not Me.IsLocked Then Return True
        ' Releasing one's own lock needs no prompt. Only another user's lock asks for
        ' confirmation, and Cancel returns False.
        If Me.IsLockedByOther AndAlso MsgBox("Warning: Unlocking an attachment could cause another user to loose their work." & vbNewLine _
                                             & "Are you sure you want to unlock this attachment?", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, "Unlock Attachment") = MsgBoxResult.Cancel _
            Then Return False
        Main.Data.AttachmentUnlock(moRecord.AttachmentID)
        ' Any unlock, manual or automatic, clears the auto-unlock flag, so a later AutoUnlock does
        ' nothing.
        mfAutoUnlock = False
      End If
      Me.RefreshLockAndReadOnly()
      ' The e-signature folder is refreshed after any lock change.
      Me.RefreshESignatureFolder()
      Return True
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error " & msFunction & "ing Attachment")
      ' After a failure the lock state is fetched again without waiting, so the display catches up
      ' with the database.
      Me.RequeryLockInfo()
    End Try
    Return False
  End Function

  Private Sub AutoUnlock()
    ' Errors are ignored so closing or leaving the form is not blocked by a failed unlock.
    On Error Resume Next
    If Not mfAutoUnlock Then Exit Sub
    Me.LockUnlock(False)
  End Sub

  Private Sub gridAttachmentReview_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridAttachmentReview.InitializeRow
    ' A null ID becomes 0, and rows not found in the dataset show "Unknown" with no further
    ' formatting.
    Dim AttachmentReviewID As Long = M2Common.Util.Nz(e.Row.Cells("AttachmentReviewID").Value, 0)
    Dim Row As DB_1_0.AttachmentReviewRow = dsMain.AttachmentReview.FindByAttachmentReviewID(AttachmentReviewID)
    If Row Is Nothing Then
      e.Row.Cells("Approver").Value = "Unknown"
      Return
    End If

    Dim fIsOutdated As Boolean
    ' Outdated means a saved review whose status was set before the file's last update, by a user
    ' other than the file's last updater. Example: file updated 3/2 by user 7 and review signed
    ' 3/1 by user 9 is outdated; if user 7 signed, it is not.
    fIsOutdated = Row.RowState <> DataRowState.Added _
        AndAlso Not Row.IsStatusUpdatedNull _
        AndAlso Not moRecord.IsFileUpdatedNull _
        AndAlso moRecord.FileUpdated > Row.StatusUpdated _
        AndAlso Not Row.IsStatusUpdatedUserIDNull _
        AndAlso Row.StatusUpdatedUserID <> moRecord.UpdatedUserID

    e.Row.Cells("Approver").Value = Main.Data.Cache.Util.GetAttachmentReviewName(Row, "Not Available")
    e.Row.Cells("Approver").Appearance.ForeColor = IIf(fIsOutdated, Color.DarkRed, Nothing)

    e.Row.Cells("Status").Value = Main.Data.Cache.Util.GetAttachmentReviewStatusName(Row)
    e.Row.Cells("Status").Appearance.Image = Main.App.GetImage_WorkItemStatus(Row.AttachmentReviewStatusID)
    If Row.IsCommentNull Then
      e.Row.Cells("Status").ToolTipText = String.Empty
    Else
      e.Row.Cells("Status").ToolTipText = Util.WordWrap(Row.Comment, 60, 10)
    End If

    ' The current user's own review items get status coloring on the whole row and a bold
    ' approver.
    If Main.Master.CurrentUser.CanApprove(Row) Then
      'Cell Appearance formatting for the current user's assignment item
      e.Row.Appearance.ForeColor = Main.App.ResolutionApprovalStatusColor(Row.AttachmentReviewStatusID)
      e.Row.Cells("Approver").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
    End If

    ' No due date, or status ID 100 or more, means no due color. Past due is red, and due within
    ' two days is purple. Example: due Friday 17:00 and now Wednesday 18:00 gives Friday 18:00 >=
    ' due, so purple.
    If Row.IsDueDateNull OrElse Row.AttachmentReviewStatusID >= 100 Then
      e.Row.Cells("DueDate").Appearance.ForeColor = Nothing
    ElseIf Now >= Row.DueDate Then
      e.Row.Cells("DueDate").Appearance.ForeColor = Color.Red
    ElseIf Now.AddDays(2) >= Row.DueDate Then
      e.Row.Cells("DueDate").Appearance.ForeColor = Color.Purple
    Else
      e.Row.Cells("DueDate").Appearance.ForeColor = Nothing
    End If

    e.Row.Cells("Status").Appearance.ForeColor = Main.App.ResolutionApprovalStatusColor(Row.AttachmentReviewStatusID)

    If Not Row.IsInstructionsNull Then
      ' Instructions show as a wrapped tooltip plus a pin icon on both description columns.
      e.Row.Cells("Description").ToolTipText = Util.WordWrap(Row.Instructions, 60, 10)
      e.Row.Cells("Description").Appearance.ImageHAlign = HAlign.Right
      e.Row.Cells("Description").Appearance.Image = MinuteTraq.MTCUtil.StandardUtil.GetEmbeddedImage("note_pinned.png")
      e.Row.Cells("TypeDescription").ToolTipText = Util.WordWrap(Row.Instructions, 60, 10)
      e.Row.Cells("TypeDescription").Appearance.ImageHAlign = HAlign.Right
      e.Row.Cells("TypeDescription").Appearance.Image = MinuteTraq.MTCUtil.StandardUtil.GetEmbeddedImage("note_pinned.png")
    End If

    ' Info builds the UpdatedInfo tooltip: who set the status, on whose behalf, when, from which
    ' connection, and any later change. New rows leave it empty.
    Dim Info As String = String.Empty
    If Row.RowState <> DataRowState.Added Then
      If Not Row.IsStatusUpdatedUserIDNull Then
        Info = Main.Data.Cache.Util.GetUserName(Row.StatusUpdatedUserID, "Unknown") & vbNewLine
        If Not Row.IsUserIDNull AndAlso Row.UserID <> Row.StatusUpdatedUserID Then
          Info &= "On behalf of: " & Main.Data.Cache.Util.GetUserName(Row.UserID, "Unknown") & vbNewLine
        End If
      End If
      If Not Row.IsStatusUpdatedNull Then
        Info &= Row.StatusUpdated.ToString("dddd, MMMM d, yyyy  @  h:mm tt") & vbNewLine
      End If
      If Not Row.IsStatusUpdatedConnectionIDNull Then
        Info &= "From: " & Main.Data.Cache.Util.GetUserConnectionIPAndSource(Row.StatusUpdatedConnectionID, "Unkown") & vbNewLine
      End If
      ' The review record counts as modified after signing when Updated is later than
      ' StatusUpdated and a different user made that change.
      If Not Row.IsStatusUpdatedNull AndAlso Row.Updated > Row.StatusUpdated AndAlso Not Row.IsStatusUpdatedUserIDNull AndAlso Row.StatusUpdatedUserID <> Row.UpdatedUserID Then
        Info &= "*** Record modified since Signature ***" & vbNewLine
        Info &= Main.Data.Cache.Util.GetUserName(Row.UpdatedUserID, "Unknown") & " on " & Row.Updated.ToString("M/d/yyyy h:mm tt")
      End If
      If fIsOutdated Then
        Info &= "*** File modified since Signature ***" & vbNewLine
        Info &= Main.Data.Cache.Util.GetUserName(moRecord.UpdatedUserID, "Unknown") & " on " & moRecord.FileUpdated.ToString("M/d/yyyy h:mm tt")
      End If
    End If
    ' The icon shows only when there is info. It is the warning image for outdated rows, otherwise
    ' the column header's own image.
    If Info.Length > 0 Then
      e.Row.Cells("UpdatedInfo").ToolTipText = Info
      If fIsOutdated Then
        e.Row.Cells("UpdatedInfo").Appearance.Image = MinuteTraq.MTCUtil.StandardUtil.GetEmbeddedImage("eSignature_Warning.png")
      Else
        e.Row.Cells("UpdatedInfo").Appearance.Image = e.Row.Cells("UpdatedInfo").Column.Header.Appearance.Image
      End If
    Else
      e.Row.Cells("UpdatedInfo").ToolTipText = Nothing
      e.Row.Cells("UpdatedInfo").Appearance.Image = Nothing
    End If
  End Sub
  Private Sub gridAttachmentReview_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles gridAttachmentReview.MouseDown
      ' Mouse handling is left to the shared grid helper.
      MinuteTraq.MTCUtil.InfragisticsUtil.Grid_MouseDown(gridAttachmentReview, e, True)
  End Sub

  Private Sub gridAttachmentReview_DoubleClickRow(sender As Object, e As DoubleClickRowEventArgs) Handles gridAttachmentReview.DoubleClickRow
      ' Double-clicking any row opens the review item with no argument.
      ReviewItemOpen(Nothing)
  End Sub

End Class
