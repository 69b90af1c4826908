' Keeps the attachment form's controls in step with the current attachment row (moRecord), the
' shared data cache and the licence data. Each Refresh method recomputes one group of controls
' from that state and can be run again whenever the state changes: read-only and lock state,
' type-specific layout, include and security options, file and PDF links, reviewer lists and
' history panels. Several of them read shared members such as CurrentPath, CanSave,
' IsESignatureLocked and mESignatureFolderModel. The link refreshes reflect an eSignature folder
' only after RefreshESignatureFolder has stored it. Option Compare Text makes every string = and
' <> in this class case-insensitive, so "PDF" equals "pdf".
Option Compare Text

Imports System.ComponentModel
Imports System.IO
Imports System.Net.Mail
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports log4net
Imports M2Common
Imports MinuteTraq.GarnoDor
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil
Imports MinuteTraq.wField
Imports MinuteTraq.frmData
Imports AccountantNotes = ElteVia.Models.AccountantNotes
Imports AccountantNotesLogic = MinuteTraq.AccountantNotesPresentationController
Imports ESignature = MinuteTraq.ESignaturePresentationController
Imports ESignatureFolderConstants = ElteVia.Models.PresentationModels.AttachmentModels.ESignatureFolderConstants
Imports ESignatureFolderModel = ElteVia.Models.PresentationModels.AttachmentModels.ESignatureFolderModel
Imports AddFoldersToESignatureArguments = ElteVia.Models.PresentationModels.AttachmentModels.AddFoldersToESignatureArguments
Imports FolderResponse = ElteVia.Models.PresentationModels.AttachmentModels.FolderResponse

Partial Public Class frmAttachment
    Inherits GarnoDor.Controls.Form
    ''' <summary>
    ''' Determines whether the file has been changed beyond just the Description and comments.
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Private ReadOnly Property HasFileChanges() As Boolean
        Get
            ' A row that has never been saved always counts as a file change, whatever its type.
            If moRecord.RowState = DataRowState.Added Then Return True
            ' Any type not listed below falls out of the Select and the property returns False,
            ' the Boolean default.
            Select Case AttachType
                Case AttachmentType.FileBased
                    If mfWorkFileChanged Then Return True
                    ' With no path there is no file to compare. File.GetLastWriteTime does not throw for a
                    ' missing file: it returns a fixed early date, which differs from the stored time and so reports a change.
                    If CurrentPath Is Nothing Then Return False
                    ' The comparison is to the second. A file that was saved again without
                    ' changing its content still reports a change because its write time moved.
                    Dim modifiedTime As DateTime = File.GetLastWriteTime(CurrentPath)
                    Dim originalModifiedTime As New DateTime
                    ' Only rows loaded from the database have an Original version. Without one,
                    ' the baseline stays at the DateTime default, so any real file on disk reports
                    ' a change.
                    If moRecord.HasVersion(DataRowVersion.Original) Then originalModifiedTime = Util.Nz(moRecord("FileUpdated", DataRowVersion.Original), New DateTime)
                    Return (modifiedTime <> originalModifiedTime)
                Case AttachmentType.Link
                    ' Link and Photo rows compare the text box with the stored path. Because of
                    ' Option Compare Text, a change in letter case alone is not treated as a
                    ' change.
                    Return (txtPath.Text <> moRecord.Path)
                Case AttachmentType.[Editor]
                    Return fragEditor.HasChanges
                Case AttachmentType.Photo
                    Return (txtPath.Text <> moRecord.Path)
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Determines whether changes should be saved to the history tables.
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Private ReadOnly Property TrackingChanges() As Boolean
        Get
            ' History is written only for saved attachments whose parent resolution row is
            ' available and has TrackChanges set. New rows and orphaned rows never track.
            If moRecord.RowState = DataRowState.Added Then
                Return False
            ElseIf moRecord.ResolutionRow Is Nothing Then
                Return False
            Else
                Return moRecord.ResolutionRow.TrackChanges
            End If
        End Get
    End Property
    ''' <summary>
    ''' Creates at most one ResLog row per form instance and reuses it on later calls. Each call
    ''' overwrites the comment with the current title, so the log shows the title as it is at the
    ''' last call.
    ''' </summary>
    Public Sub CreateLogEntry()
        'Create Log.
        If moLog Is Nothing Then
            moLog = dsMain.ResLog.NewResLogRow
            moLog.ResolutionID = moRecord.ResolutionID
            moLog.Created = Now()
            moLog.UserID = Main.Master.CurrentUser.UserID
            dsMain.ResLog.AddResLogRow(moLog)
        End If
        moLog.Comment = "Attachment Added: " & moRecord.Title
    End Sub
    Private ReadOnly Property HasESignature() As Boolean
        Get
            ' Read from the startup licence data on every access rather than cached in a field.
            Return mAgencyService.StartupData().LicenseInfo.HasESignatures
        End Get
    End Property
#Region "File Management"
    ''' <summary>
    ''' Returns an extended version of the OpenSaveAs dialog box, which
    ''' contains additional options.
    ''' </summary>
    ''' <param name="title"></param>
    ''' <param name="defaultFileName"></param>
    ''' <param name="defaultExtension"></param>
    ''' <param name="extensionFilters"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function OpenSaveDialog(ByVal title As String, ByVal defaultFileName As String, _
         ByVal defaultExtension As String, ByVal extensionFilters As String) _
          As String
        ' Returns the chosen file name, or String.Empty when the user cancels, so callers test for
        ' an empty result. Any result other than Cancel is accepted.
        Dim frm As New SaveFileDialog()
        frm.DefaultExt = Path.GetExtension(CurrentPath).TrimStart(".")
        frm.AddExtension = True
        frm.RestoreDirectory = True
        frm.Title = title

        frm.OverwritePrompt = True
        ' The extension passed in replaces the one taken from CurrentPath two assignments earlier.
        frm.DefaultExt = defaultExtension
        frm.FileName = defaultFileName & defaultExtension
        frm.Filter = extensionFilters
        If frm.ShowDialog() <> DialogResult.Cancel Then
            Return frm.FileName
        Else
            Return String.Empty
        End If
    End Function

#End Region
    Private Sub RefreshReadOnly()
        ' The lock is read from the shared cache rather than dsMain, so it reflects the cache's
        ' last refresh, not this form's edits.
        Dim locked As DB_1_0.AttachmentRow = CType(Main.Data.Cache, DB_1_0).Attachment.FindByAttachmentID(moRecord.AttachmentID)
        ' The form is read-only if it was opened that way, or if the cached row carries a lock
        ' owned by another user. A lock held by the current user leaves the form editable.
        Me.ReadOnly = (mfOpenReadOnly OrElse ((Not locked Is Nothing) AndAlso (Not locked.IsLockedUserIDNull) AndAlso locked.LockedUserID <> Main.Master.CurrentUser.UserID))

        ' The OK button follows the eSignature lock and save permission, not the read-only flag
        ' computed above.
        cmdOK.Enabled = Me.IsESignatureLocked = False AndAlso Me.CanSave
        If Me.ReadOnly Then
            ' Clearing AcceptButton stops the Enter key from triggering a button while the form is
            ' read-only.
            Me.AcceptButton = Nothing
        End If
        lblReadOnly.Visible = Me.ReadOnly
        cmdBrowse.Enabled = Me.IsESignatureLocked = False AndAlso Me.CanSave

        Me.RefreshOpenButtons()
    End Sub
    Private Sub RefreshLockedInfo()
        ' New attachments cannot be locked yet, so the lock group is hidden.
        If moRecord.RowState = DataRowState.Added Then
            grpLocked.Visible = False
        Else
            Dim locked As DB_1_0.AttachmentRow = CType(Main.Data.Cache, DB_1_0).Attachment.FindByAttachmentID(moRecord.AttachmentID)
            ' When there is no lock, every field is blanked so that values left from an earlier
            ' lock do not linger, and the button offers "Lock".
            If (locked Is Nothing) OrElse (locked.IsLockedNull) Then
                txtLockedUserName.Text = String.Empty
                txtLockedUserPhone.Text = String.Empty
                lnkLockedUserEmail.Text = String.Empty
                txtLocked.Text = String.Empty
                txtLockedDuration.Text = String.Empty
                cmdLockUnlock.Text = "Lock"
                lblAutoUnlock.Visible = False
                grpLocked.Visible = False
            Else
                ' Missing user details fall back to "Unknown" for the name and an empty string for
                ' phone and email.
                txtLockedUserName.Text = Main.Data.Cache.Util.GetUserFullName(locked.LockedUserID, "Unknown")
                txtLockedUserPhone.Text = Main.Data.Cache.Util.GetUserPhone(locked.LockedUserID, "")
                lnkLockedUserEmail.Text = Main.Data.Cache.Util.GetUserEmail(locked.LockedUserID, "")
                txtLocked.Text = locked.Locked.ToString("dddd, MMMM d, yyyy h:mm:ss tt")
                ' The elapsed time is appended with " ago". Util.Duration is given the lock time
                ' and the current time.
                txtLockedDuration.Text = Util.Duration(locked.Locked, Now, False) & " ago"
                cmdLockUnlock.Text = "Unlock"
                lblAutoUnlock.Visible = mfAutoUnlock
                ' Even when locked, the group stays hidden while the attachment is
                ' eSignature-locked.
                grpLocked.Visible = Me.IsESignatureLocked = False
            End If
        End If
    End Sub
    Private Sub RefreshDepartments(ByVal Action As MTDataAction, ByVal dsReturn As DB)
        Dim departmentID As Long
        If Not moRecord Is Nothing Then
            ' A null DepartmentID leaves departmentID at 0, which means no extra department is
            ' added to the filter.
            If Not moRecord.IsNull("DepartmentID") Then departmentID = moRecord.DepartmentID
        End If

        Dim filter As String = "((Inactive = False) AND (DepartmentID IN (" & Main.Master.CurrentUserDepartmentsCSV & ")))"
        ' The record's own department is added even when it is inactive or not one of the user's
        ' departments, so the saved value still displays. With department 7 and user departments
        ' "1,2" the filter is ((Inactive = False) AND (DepartmentID IN (1,2))) OR (DepartmentID =
        ' 7).
        If departmentID <> 0 Then filter &= " OR (DepartmentID = " & departmentID & ")"

        InfragisticsUtil.TableToValueList(cboDepartmentID, CType(Main.Data.Cache, DB_1_0).Department, "DepartmentName", filter, "DepartmentName", Nothing, False)
    End Sub
    Private Sub RefreshUsers()
        ' Each history grid gets a UserAccount value list from the cache, so user ID cells show
        ' user names.
        InfragisticsUtil.TableToValueList(gridHistory.DisplayLayout.ValueLists("UserAccount"), CType(Main.Data.Cache, DB_1_0).UserAccount, "UserName", Nothing, Nothing)
        InfragisticsUtil.TableToValueList(gridAccessLog.DisplayLayout.ValueLists("UserAccount"), CType(Main.Data.Cache, DB_1_0).UserAccount, "UserName", Nothing, Nothing)
        InfragisticsUtil.TableToValueList(gridRevisions.DisplayLayout.ValueLists("UserAccount"), CType(Main.Data.Cache, DB_1_0).UserAccount, "UserName", Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Fills in eSignature status fields from the given folder model
    ''' </summary>
    Private Sub RefreshESignatureFolder(ByVal folder As ESignatureFolderModel)

        If HasESignature Then

            ' The folder is applied only when it belongs to this attachment. A folder for another
            ' attachment, or none at all, resets the status controls instead. Without the
            ' eSignature licence nothing is touched.
            If folder IsNot Nothing AndAlso moRecord IsNot Nothing AndAlso folder.Attachment.ID = moRecord.AttachmentID Then
                mESignatureFolderModel = folder
                FillESignatureStatus()
            Else
                SetESignatureStatusControls(False)
            End If

        End If
    End Sub
    Private Sub RefreshESignatureFolder()
        ' New rows are skipped. The fetched model is stored before the check, so a Nothing result
        ' clears mESignatureFolderModel and re-enables the conversion links that test it.
        If HasESignature AndAlso moRecord.RowState <> DataRowState.Added Then
            mESignatureFolderModel = mESignaturePresentationService.GetESignatureFolder(moRecord.AttachmentID)
            RefreshESignatureFolder(mESignatureFolderModel)
        End If
    End Sub
    Private Sub lnkESignatureTab_RefresESignature_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkESignatureTab_RefresESignature.LinkClicked
        ' Manual refresh: fetches the folder state again from the eSignature service.
        RefreshESignatureFolder()
    End Sub
    Private Sub RefreshAttachmentTypeFields()
        ' Lays out the form for the attachment type. An unlisted type leaves the controls as they
        ' were.
        Select Case CType(moRecord.AttachmentTypeID, AttachmentType)
            Case AttachmentType.FileBased
                pgeEditor.Tab.Visible = False
                fragEditor.RequiredField = False
                pgeGeneral.Tab.Visible = True
                grpPath.Visible = True
                grpPath.Text = "File Path"
                lblPath.Text = "Path:"
                txtPath.ReadOnly = True
                cmdBrowse.Enabled = Me.IsESignatureLocked = False AndAlso Me.CanSave
                cmdOpen.Visible = True
                cmdLockAndOpen.Visible = moRecord.RowState <> DataRowState.Added
                cmdLockUnlock.Visible = moRecord.RowState <> DataRowState.Added
                lblSize.Visible = True
                optFileUpload.Visible = True
                ' Option index 0 is used for file-based and editor attachments, and index 1 for
                ' links and photos.
                optFileUpload.CheckedIndex = 0
                grpSecurity.Enabled = Me.IsESignatureLocked = False
                lnkConvertToNote.Visible = True
                lnkConvertToPDF.Visible = True
                lnkSaveAs.Visible = True
                If Me.HasESignature Then
                    ' This sits inside the licence check, so the tab is shown whenever this branch
                    ' runs. Only file-based attachments show it.
                    tabMain.Tabs("eSignature").Visible = mAgencyService.StartupData().LicenseInfo.HasESignatures
                End If
            Case AttachmentType.Link
                pgeEditor.Tab.Visible = False
                fragEditor.RequiredField = False
                pgeGeneral.Tab.Visible = True
                grpPath.Visible = True
                grpPath.Text = "File Path"
                lblPath.Text = "Path:"
                txtPath.ReadOnly = True
                cmdBrowse.Enabled = Me.IsESignatureLocked = False AndAlso Me.CanSave
                cmdOpen.Visible = True
                cmdLockAndOpen.Visible = moRecord.RowState <> DataRowState.Added
                cmdLockUnlock.Visible = moRecord.RowState <> DataRowState.Added
                lblSize.Visible = True
                optFileUpload.Visible = True
                optFileUpload.CheckedIndex = 1
                grpSecurity.Enabled = Me.IsESignatureLocked = False
                lnkConvertToNote.Visible = True
                lnkConvertToPDF.Visible = True
                lnkSaveAs.Visible = True
                If Me.HasESignature Then
                    tabMain.Tabs("eSignature").Visible = False
                End If
            Case AttachmentType.[Editor]
                pgeEditor.Tab.Visible = True
                fragEditor.RequiredField = True
                pnlTitle.BackColor = pnlEditorBorder.BackColor
                pgeGeneral.Tab.Visible = False
                optFileUpload.CheckedIndex = 0
                grpSecurity.Enabled = Me.IsESignatureLocked = False
                cmdBrowse.Enabled = Me.IsESignatureLocked = False AndAlso Me.CanSave
                cmdOpen.Visible = False
                cmdLockAndOpen.Visible = False
                cmdLockUnlock.Visible = False
                lnkConvertToNote.Visible = False
                lnkConvertToPDF.Visible = False
                ' Editor attachments keep their content in the editor fragment, so any path is
                ' cleared. The editor tab replaces the General tab, and its content becomes
                ' required.
                If Not txtPath.IsEmpty Then
                    txtPath.Text = String.Empty
                End If
                lnkSaveAs.Visible = True
                If Me.HasESignature Then
                    tabMain.Tabs("eSignature").Visible = False
                End If
            Case AttachmentType.Photo
                pgeEditor.Tab.Visible = False
                fragEditor.RequiredField = False
                pgeGeneral.Tab.Visible = True
                grpPath.Visible = True
                grpPath.Text = "Web Address"
                lblPath.Text = "URL:"
                ' Photos take a typed web address: the path becomes editable, browsing, locking
                ' and the size label are hidden, and security options are disabled.
                txtPath.ReadOnly = False
                cmdBrowse.Visible = False
                cmdOpen.Visible = True
                cmdLockAndOpen.Visible = False
                cmdLockUnlock.Visible = False
                lblSize.Visible = False
                optFileUpload.Visible = False
                optFileUpload.CheckedIndex = 1
                grpSecurity.Enabled = False
                lnkConvertToNote.Visible = False
                lnkConvertToPDF.Visible = False
                lnkSaveAs.Visible = False

                If Me.HasESignature Then
                    Me.tabMain.Tabs("eSignature").Visible = False
                End If
        End Select
    End Sub
    Private Sub RefreshIncludeOptions()
        chkIncludeRange.Enabled = IsIncluded
        ' The handler is called directly with no sender so that controls depending on the range
        ' checkbox follow the new Enabled state.
        chkIncludeRange_CheckedChanged(Nothing, Nothing)
        If optIncludeAgenda.Items.Count >= 3 Then
            ' Item 2 is greyed when the attachment cannot be included. Nothing restores the
            ' default color. The count checks avoid an index error when the option set has fewer
            ' items.
            optIncludeAgenda.Items(2).Appearance.ForeColor = IIf(CanBeIncluded, Nothing, Color.Gray)
        End If
        If optIncludeLetter.Items.Count >= 3 Then
            optIncludeLetter.Items(2).Appearance.ForeColor = IIf(CanBeIncluded, Nothing, Color.Gray)
        End If
    End Sub
    Private Sub RefreshSecurityOptions()
        ' Being included in an agenda or letter rules out the Private and Departmental security
        ' levels. This method only changes the labels and colors of options 0 and 1.
        Dim notAvailable As Boolean = IsIncluded
        lblSecurityPrivate.Text = IIf(notAvailable, "Not available when Included in Agenda or Letters.", "Only Me")
        lblSecurityPrivate.Appearance.ForeColor = IIf(notAvailable, Color.Gray, Color.DarkOliveGreen)
        If optSecurity.Items.Count >= 1 Then
            optSecurity.Items(0).Appearance.ForeColor = IIf(notAvailable, Color.Gray, Nothing)
        End If

        lblSecurityDepartmental.Text = IIf(notAvailable, "Not available when Included in Agenda or Letters.", "Only users from the owner group.")
        lblSecurityDepartmental.Appearance.ForeColor = IIf(notAvailable, Color.Gray, Color.DarkOliveGreen)
        If optSecurity.Items.Count >= 2 Then
            optSecurity.Items(1).Appearance.ForeColor = IIf(notAvailable, Color.Gray, Nothing)
        End If
    End Sub
    Private Sub RefreshFileInfo()
        Dim tempPath As String = CurrentPath
        Dim fi As FileInfo = Nothing
        ' Size and the PDF icon apply only to file-based attachments whose file exists. Any other
        ' case blanks the size and hides the icon.
        If tempPath IsNot Nothing AndAlso AttachType = AttachmentType.FileBased Then fi = New FileInfo(tempPath)
        If Not fi Is Nothing AndAlso fi.Exists Then
            lblSize.Text = "Size: " & Util.FileSizeString(fi.Length, "n2")
            ' Thanks to Option Compare Text, both "report.PDF" and "report.pdf" show the PDF icon.
            picPDF.Visible = (fi.Extension.TrimStart(".") = "pdf")
        Else
            lblSize.Text = String.Empty
            picPDF.Visible = False
        End If
    End Sub
    Private Sub RefreshConvertToNoteLink()
        ' Conversion to a note needs an editable path and no eSignature folder. The tooltip is
        ' chosen from the resulting Enabled state only.
        lnkConvertToNote.Enabled = CanEditPath AndAlso mESignatureFolderModel Is Nothing
        tipMain.SetToolTip(lnkConvertToNote, CType(IIf(lnkConvertToNote.Enabled,
                                              "Click to convert this document into a note that can be edited within MinuteTraq.",
                                              "Only Text and Rich-Text documents can be converted into Notes."), String))
    End Sub
    Private Sub RefreshWatermarkLink()
        ' Or evaluates both sides. A stored format of "PDF" is lowered before comparing, and a
        ' work path such as minutes.PDF is lowered before the EndsWith check, so either source can
        ' enable watermarking.
        lnkWatermark.Enabled = (Not moRecord.IsFileFormatNull AndAlso moRecord.FileFormat.ToLower = "pdf") Or
            Util.Ne(msWorkPath, "").ToString.ToLower.EndsWith("pdf")
    End Sub
    Private Sub RefreshConvertToPDFLink(Optional isConvertingNow As Boolean = False)
        If isConvertingNow Then
            ' While a conversion runs, the spinner is placed 4 pixels to the right of the measured
            ' width of "Please wait", and the link is disabled so it cannot be clicked twice.
            imgConverting.Left = lnkConvertToPDF.Left + InfragisticsUtil.MeasureText(lnkConvertToPDF, "Please wait", True).Width + 4
            imgConverting.Visible = True
            lnkConvertToPDF.Text = "Please wait"
            lnkConvertToPDF.Enabled = False
        Else
            imgConverting.Visible = False

            Dim filePath As String = CurrentPath
            If filePath Is Nothing Then
                lnkConvertToPDF.Enabled = False
                tipMain.SetToolTip(lnkConvertToPDF,
                                   "Please select a file before converting to PDF.")
            Else
                Dim format As String = Path.GetExtension(filePath).TrimStart(".")
                If Not Main.App.CanUsePDFPrinter Then
                    lnkConvertToPDF.Enabled = False
                    tipMain.SetToolTip(lnkConvertToPDF,
                                       "The PDF Printer is not installed on this PC.")
                ElseIf Not Main.App.CanSendFormatToPDFPrinter(format) Then
                    lnkConvertToPDF.Enabled = False
                    tipMain.SetToolTip(lnkConvertToPDF,
                                       "The PDF Printer cannot convert this file format to PDF automatically.")
                Else
                    ' Even when the printer can handle the format, an existing eSignature folder
                    ' blocks conversion.
                    lnkConvertToPDF.Enabled = mESignatureFolderModel Is Nothing
                End If

                ' The label and tooltip chosen below replace any tooltip set above, but keep the
                ' Enabled state decided above. "Send through PDF Printer" is the one case that
                ' also forces the link off.
                If format.ToLower = "pdf" Then
                    If TalraLix.BelleTorUtilPublic.CanAppendPDFToMergeDocument(CurrentPath) Then
                        lnkConvertToPDF.Text = "Repair PDF"
                        tipMain.SetToolTip(lnkConvertToPDF,
                                           "Click to repair this document by sending it through the PDF Printer.")
                    Else
                        lnkConvertToPDF.Text = "Send through PDF Printer"
                        lnkConvertToPDF.Enabled = False
                    End If
                Else
                    lnkConvertToPDF.Text = "Convert to PDF"
                    tipMain.SetToolTip(lnkConvertToPDF,
                                       "Click to convert this document into PDF format.")
                End If
            End If
        End If

        ' The link text may have changed, so its width is measured again with 4 pixels of padding.
        ' The four links are then restacked 8 pixels apart, starting from the note link's left
        ' edge, so they do not overlap.
        lnkConvertToPDF.Width = InfragisticsUtil.MeasureText(lnkConvertToPDF, "", True).Width + 4
        StandardUtil.StackItemsHorizontally(8, lnkConvertToNote.Left, lnkConvertToNote, lnkConvertToPDF, lnkSaveAs, lnkWatermark)
    End Sub
    Private Sub RefreshOpenButtons()
        cmdOpen.Enabled = (CurrentPath IsNot Nothing)
        ' Lock-and-open needs a file, save permission, no eSignature lock, and either no lock or a
        ' lock held by the current user.
        cmdLockAndOpen.Enabled = (Not Me.IsESignatureLocked) AndAlso
            (CurrentPath IsNot Nothing) AndAlso Me.CanSave AndAlso
            ((Not Me.IsLocked) OrElse (Me.LockedUserID = Main.Master.CurrentUser.UserID))
    End Sub
    Private Sub RefreshSaveAsLink()
        lnkSaveAs.Enabled = (CurrentPath IsNot Nothing)
    End Sub
    Private Sub RefreshReviewedButton()
        ' Enabled only when MyReviews holds at least one entry.
        cmdReviewed.Enabled = (Me.MyReviews.Length > 0)
    End Sub
    Private Sub RefreshHeadings()
        Dim typeName As String
        If Not moRecord Is Nothing Then
            ' Without a record, the generic word "Attachment" is used as the type name.
            typeName = Main.Data.Cache.Util.GetAttachmentTypeName(CType(moRecord.AttachmentTypeID, AttachmentTypeX))
        Else
            typeName = "Attachment"
        End If
        If txtTitle.IsEmpty Then
            Me.Text = typeName
            lblHeading.Text = typeName
        Else
            ' The window caption shows the title alone, while the heading prefixes the type name.
            ' A title of "Budget" gives "<type name>: Budget". The editor fragment receives the
            ' same heading.
            Me.Text = txtTitle.Text
            lblHeading.Text = typeName & ": " & txtTitle.Text
        End If

        fragEditor.Title = lblHeading.Text
    End Sub
    Private Sub RefreshToolbar()
        ' Save and Delete use the same eSignature-lock and CanSave test as the OK and Browse
        ' buttons.
        tbForm.Tools("FileSave").SharedProps.Enabled = Me.IsESignatureLocked = False AndAlso Me.CanSave
        tbForm.Tools("EditDelete").SharedProps.Enabled = Me.IsESignatureLocked = False AndAlso Me.CanSave
    End Sub
    Private Sub RefreshReviewersList()
        Dim vItems As ValueListItemsCollection = cboReviewer.Items
        If vItems Is Nothing Then Exit Sub
        Try
            ' The list is rebuilt inside BeginUpdate and EndUpdate, which Finally always pairs
            ' even if a query throws. The previous selection is saved first so it can be restored
            ' after Clear.
            cboReviewer.BeginUpdate()
            Dim selectedValue As Object = cboReviewer.Value
            vItems.Clear()

            'Departments
            Dim vDeptHeading As ValueListItem = vItems.Add(DBNull.Value, " *** Departments & Groups ***")
            vDeptHeading.Appearance.FontData.Bold = DefaultableBoolean.True
            vDeptHeading.Appearance.ForeColor = Color.RoyalBlue
            ' Inactive departments are kept when dsMain.AttachmentReview already references them,
            ' so existing reviews still show a name.
            Dim dRows() As DataRow = CType(Main.Data.Cache, DB_1_0).Department.Select("Inactive=False OR " & Util.SQLIn("DepartmentID", dsMain.AttachmentReview), "DepartmentName")
            For Each drow As DB_1_0.DepartmentRow In dRows
                ' The "D" and "U" prefixes keep department and user IDs apart in one list.
                ' Department 5 becomes "D5" and user 5 becomes "U5".
                vItems.Add("D" & drow.DepartmentID, drow.DepartmentName)
            Next

            'Users
            Dim vUserHeading As ValueListItem = vItems.Add(DBNull.Value, " *** Users ***")
            vUserHeading.Appearance.FontData.Bold = DefaultableBoolean.True
            vUserHeading.Appearance.ForeColor = Color.RoyalBlue
            ' Only active accounts of the plain User type are offered, plus any account already
            ' referenced by a review.
            dRows = CType(Main.Data.Cache, DB_1_0).UserAccount.Select("(UserTypeID=" & CInt(M2Common.UserType.User) & " AND Inactive=False) OR " & Util.SQLIn("UserID", dsMain.AttachmentReview), "UserName")
            For Each urow As DB_1_0.UserAccountRow In dRows
                vItems.Add("U" & urow.UserID, urow.UserName)
            Next

            cboReviewer.Value = selectedValue
            cboReviewer.DoAutoComplete()

            ' A previous value that no longer matches an item is replaced by an empty string, so
            ' the combo never holds a stale key.
            If cboReviewer.SelectedIndex < 0 Then
                cboReviewer.Value = String.Empty
            End If
        Finally
            cboReviewer.EndUpdate()
        End Try
    End Sub
    Private Sub RefreshReviewDescriptions()
        'First, clear the current items:
        cboReviewDescription.Items.Clear()

        Dim descriptions As String = Main.Master.AgencySettings.WorkItemDescriptions
        If descriptions IsNot Nothing Then
            ' Line feeds are removed before splitting. Each resulting piece is added as-is, with
            ' no trimming and no dropping of empty pieces. A null setting leaves the list empty.
            descriptions = descriptions.Replace(vbLf, String.Empty)
            For Each d As String In descriptions.Split(vbCrLf)
                cboReviewDescription.Items.Add(d)
            Next
        End If
    End Sub
    Private Sub RefreshAccessLog()
        ' The history splitters and panels appear only when their tables have rows.
        splitHistory.Visible = dsMain.AccessLog.Count > 0
        pnlAccessLog.Visible = dsMain.AccessLog.Count > 0
    End Sub
    Private Sub RefreshRevision()
        splitHistory2.Visible = dsMain.DocRevision.Count > 0
        pnlRevisions.Visible = dsMain.DocRevision.Count > 0
    End Sub
    Private Sub RefreshSnapshots()
        ' Unlike the access log and revisions, snapshots are filtered to this attachment's ID
        ' before counting.
        splitHistorySnapshots.Visible = dsMain.Snapshot.Select("AttachmentID=" & moRecord.AttachmentID).Length > 0
        pnlSnapshots.Visible = dsMain.Snapshot.Select("AttachmentID=" & moRecord.AttachmentID).Length > 0
    End Sub
    Private Sub RefreshParentInfo()
        If Not moRecord Is Nothing Then
            Dim row As DB_1_0.ResolutionRow = CType(Main.Data.Cache, DB_1_0).Resolution.FindByResolutionID(moRecord.ResolutionID)
            ' If the parent resolution is not in the cache, the confidential markers keep their
            ' current visibility.
            If Not row Is Nothing Then
                picParentConfidential.Visible = row.Confidential
                lblParentConfidential.Visible = row.Confidential
            End If
        End If
    End Sub
    ''' <summary>
    ''' Checks for PDF repair if a PDF is specified. Returns False if the user wants to 
    ''' cancel or if the file was repaired. If a file was repaired, the path is updated.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ValidateCurrentFile() As Boolean
        Dim validated = False

        ' The extension test lowers the text and strips the dot, so "report.PDF" is checked like
        ' "report.pdf". Missing or non-PDF files pass without a prompt.
        If Util.Empty(CurrentPath) OrElse Not File.Exists(CurrentPath) OrElse
                Not Path.GetExtension(CurrentPath).TrimStart("."c).ToLower = "pdf" Then

            'Skip if no file, file does not exist, or file is not a PDF:
            validated = True
        Else

            Dim result = frmPromptRepairPDF.ValidateFile(CurrentPath)
            If result.WasCancelled Then
                validated = False
            Else

                If result.SkippedRepair Then
                    ' Skipping the repair still lets validation pass, but the skip is logged
                    ' against the record first.
                    frmPromptRepairPDF.AddSkipRepairLogEntry(Me.moRecord)
                End If

                If result.PerformedRepair Then
                    ' OnPDFRepaired receives the repaired file's name before False is returned, so
                    ' the caller stops with the new file already in place.
                    OnPDFRepaired(result.Filename)
                    validated = False
                Else
                    validated = True
                End If
            End If
        End If

        Return validated
    End Function

End Class
