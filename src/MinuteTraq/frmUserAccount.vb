' Runs the user-account editor: OpenRecord loads an existing account or creates a new row in
' dsMain, and LoadFields copies it into the controls and sets what the current user may edit.
' Department, delegate, portrait and signature data live in child tables of the same dataset, kept
' in step by grid, list and picture-box handlers. Every path that leaves the record goes through
' SaveRecord, and its Cancel result aborts the move. Option Compare Text makes every string = and
' <> comparison and Select Case match in this file ignore case.
Option Compare Text

Imports System.IO
Imports System.Drawing.Imaging
Imports MinuteTraq.GarnoDor.Controls
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTree

Imports MinuteTraq.Win

Imports M2Common
Imports M2Common.DB_1_0
Imports M2Common.Util
Imports M2Common.Main
Imports MinuteTraq.MTCUtil

Imports MinutetraqData
Imports UserType = M2Common.UserType

Partial Public Class frmUserAccount
    Inherits MinuteTraq.GarnoDor.Controls.Form

#Region " Auto Generated Variables "
    Friend WithEvents Panel3 As MinuteTraq.GarnoDor.Controls.Panel
    Friend WithEvents chkClerkBoardsAndCommissions As Infragistics.Win.UltraWinEditors.UltraCheckEditor
#End Region

#Region " Declarations "
    Public Property AdminMode() As Boolean
        Get
            Return mfAdminMode
        End Get
        Private Set(ByVal Value As Boolean)
            If Value <> mfAdminMode Then
                mfAdminMode = Value
            End If
        End Set
    End Property
#End Region

#Region " Record Handling "
    ''' <summary>
    ''' Runs the designer constructor, then opens a blank record (ID 0) and puts the given name in
    ''' the user name box.
    ''' </summary>
    Public Sub New(ByVal Name As String)
        'Create the Default user

        Me.New()
        ' Must be set before OpenRecord(0) because LoadFields reads it. It hides the Next button
        ' and makes the Close button close without going through SaveRecord.
        mfOnTheFly = True
        OpenRecord(0)
        txtUserName.Text = Name
    End Sub

    ''' <summary>
    ''' Unless Close(True) was used, SaveRecord(True) runs first, and a Cancel result keeps the form
    ''' open.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        If Not mfQuietClose Then
            e.Cancel = (SaveRecord(True) = MsgBoxResult.Cancel)
        End If

        MyBase.OnClosing(e)
    End Sub

    ''' <summary>
    ''' The flag is read in OnClosing, so Close(True) skips the save step entirely.
    ''' </summary>
    Public Overloads Sub Close(ByVal QuietClose As Boolean)
        mfQuietClose = QuietClose
        MyBase.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' The form closes quietly after a successful save, so OnClosing does not run SaveRecord a
        ' second time.
        If SaveRecord(False) <> MsgBoxResult.Cancel Then Close(True)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Only on-the-fly forms close quietly. Otherwise OnClosing routes the close through
        ' SaveRecord(True).
        Close(mfOnTheFly)
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Close(True)
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' A blank record is opened only on Yes. OpenRecord then calls SaveRecord(True) again
        ' before it clears the tables.
        If SaveRecord(False) = MsgBoxResult.Yes Then
            OpenRecord(0)
        End If
    End Sub

    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Select Case e.Tool.Key
            Case "FileSave"
                SaveRecord(False)
            Case "PictureBoxClear"
                ClearUserPortrait()
            Case "PictureBoxSelect"
                ' The click handlers ignore their arguments, so passing Nothing reuses the same
                ' browse-and-load path as clicking the picture.
                pbPortrait_Click(Nothing, Nothing)
            Case "SignatureClear"
                ClearUserSignature()
            Case "SignatureSelect"
                pbSignature_Click(Nothing, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Has the signature of the Main.Data.RefreshDepartments event it is attached to in OnLoad, and
    ''' ignores both arguments. The department list holds active departments plus any department
    ''' already in this user's rows, so an inactive one the user is assigned to still shows its
    ''' name. The meeting-group combo holds active meeting groups plus the record's current group.
    ''' moRecord must already be set.
    ''' </summary>
    Public Sub RefreshDepartments(ByVal Action As MTDataAction, ByVal dsReturn As M2Common.DB)
        'Add all Departments that aren'e already on the list.
        TableToValueList(gridUserDepartment.DisplayLayout.ValueLists("Department"), Main.Data.Cache.Department, "DepartmentName", "Inactive = False OR " & SQLIn("DepartmentID", dsMain.UserDepartment), "DepartmentName")

        'Load the Meeting Groups
        TableToValueList(cboMeetingGroupID, Main.Data.Cache.Department, "DepartmentName", "(MeetingGroup = True AND Inactive = False) OR (DepartmentID = " & moRecord.MeetingGroupID & ")", "DepartmentName")

        'Add a None Item to the list.
        cboMeetingGroupID.Items.Insert(0, 0, "None")
    End Sub

    Private Sub LoadFields()
        ' True both when there is no record and when the row was created by OpenRecord and never
        ' saved.
        Dim mfIsNewRecord As Boolean = moRecord Is Nothing OrElse moRecord.RowState = DataRowState.Added

        Try
            ' The flag stays set for the whole load, and the Finally block clears it even if a
            ' step throws.
            mfIsLoading = True
            RefreshDepartments(Nothing, Nothing)

            If mfIsNewRecord Then
                'Name
                txtUserName.Value = String.Empty
                txtUserLogin.Value = String.Empty

                'Password
                txtPassword.Value = String.Empty
                txtPasswordConfirm.Value = String.Empty

                'Personal
                cboSalutation.Value = String.Empty
                txtFirstName.Value = String.Empty
                txtMiddleName.Value = String.Empty
                txtLastName.Value = String.Empty
                cboTitle.Value = String.Empty

                'Communications
                txtEmail.Value = String.Empty
                txtPhone.Value = String.Empty
                chkRecipientAutoUpdate.Checked = True

                'Permissions General
                chkClerkMinutes.CheckedValue = False
                chkClerkAgenda.CheckedValue = False
                chkClerkLetterFactory.CheckedValue = False
                chkClerkBoardsAndCommissions.CheckedValue = False
                chkSponsor.CheckedValue = False
                chkAdmin.CheckedValue = False
                chkManager.CheckedValue = False
                chkMediaManager.CheckedValue = False
                chkNoApprovals.CheckedValue = False
                chkNoEmailNotices.Checked = False
                chkNoEmailDashboard.Checked = False

                'Roles
                cboMeetingGroupID.SelectedValue = moRecord.MeetingGroupID

                'Security Status
                chkDisabled.CheckedValue = False
                chkInactive.CheckedValue = False

                'Security Authentication
                chkSecurityLock.CheckedValue = False
                chkSecurityUserMustChangePW.Checked = False
                txtSecurityExpires.Value = String.Empty

                ' The previous record's portrait and signature rows stay with it (after Next).
                moPortrait = Nothing
                moSignature = Nothing
                ' moPortrait was cleared just before, so this call only disposes the shown picture
                ' and neither deletes the previous record's content row nor touches moRecord.
                ClearUserPortrait()
                ' ClearUserSignature is not called here, because it would delete a row and render
                ' a preview. The box is simply emptied.
                pbSignature.Image = Nothing
            Else
                'Name
                txtUserName.Value = moRecord.UserName
                txtUserLogin.Value = moRecord.UserLogin

                'Password
                txtPassword.Value = String.Empty
                txtPasswordConfirm.Value = String.Empty

                'Personal
                cboSalutation.Value = moRecord.Salutation
                txtFirstName.Value = moRecord.FirstName
                If moRecord.IsMiddleNameNull Then
                    txtMiddleName.Value = String.Empty
                Else
                    txtMiddleName.Value = moRecord.MiddleName
                End If
                txtLastName.Value = moRecord.LastName
                If moRecord.IsTitleNull Then
                    cboTitle.Value = String.Empty
                Else
                    cboTitle.Value = moRecord.Title
                End If

                'Communications
                If moRecord.IsEmailNull Then
                    txtEmail.Value = String.Empty
                Else
                    txtEmail.Value = moRecord.Email
                End If
                If moRecord.IsPhoneNull Then
                    txtPhone.Value = String.Empty
                Else
                    txtPhone.Value = moRecord.Phone
                End If
                chkRecipientAutoUpdate.Checked = moRecord.RecipientAutoUpdate

                'Permissions General
                chkClerkMinutes.CheckedValue = Main.Data.Cache.Util.IsUserClerkFor(moRecord, ClerkPermissions.ClerkMinutes)
                chkClerkAgenda.CheckedValue = Main.Data.Cache.Util.IsUserClerkFor(moRecord, ClerkPermissions.ClerkAgenda)
                chkClerkLetterFactory.CheckedValue = Main.Data.Cache.Util.IsUserClerkFor(moRecord, ClerkPermissions.ClerkLetterFactory)
                chkClerkBoardsAndCommissions.CheckedValue = Main.Data.Cache.Util.IsUserClerkFor(moRecord, ClerkPermissions.ClerkBoardsAndCommissions)
                ' The summary Clerk box is checked when any of the four clerk boxes is checked.
                chkClerk.Checked = chkClerkMinutes.Checked OrElse chkClerkAgenda.Checked OrElse chkClerkLetterFactory.Checked OrElse chkClerkBoardsAndCommissions.Checked

                chkSponsor.CheckedValue = moRecord.Sponsor
                chkAdmin.CheckedValue = moRecord.Admin
                chkManager.CheckedValue = moRecord.Manager
                chkMediaManager.CheckedValue = moRecord.MediaManager
                chkNoApprovals.CheckedValue = moRecord.NoApprovals
                chkNoEmailNotices.Checked = moRecord.NoEmailNotices
                chkNoEmailDashboard.Checked = moRecord.NoEmailDashboard

                'Roles
                cboMeetingGroupID.SelectedValue = moRecord.MeetingGroupID

                'Security Status
                chkDisabled.CheckedValue = moRecord.Disabled
                chkInactive.CheckedValue = moRecord.Inactive

                ' A null content-file ID clears the picture. Otherwise the content row is merged
                ' in and shown from its cached file.
                If moRecord.IsPortraitCFIDNull Then
                    ClearUserPortrait()
                Else
                    LoadUserPortrait(moRecord.PortraitCFID)
                End If

                If moRecord.IsSignatureCFIDNull Then
                    ClearUserSignature()
                Else
                    LoadUserSignature(moRecord.SignatureCFID)
                End If

                'Security Authentication
                If Not moRecord.IsSecurityLockOutIDNull Then
                    chkSecurityLock.CheckedValue = True
                    chkSecurityLock.Visible = True
                    Dim tipInfo As New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo
                    Dim LockOutInfo As String
                    LockOutInfo = Main.Data.Cache.Util.GetSecurityLockOutIDDesc(moRecord.SecurityLockOutID, "Security Violation")
                    tipInfo.ToolTipTitle = "Security Lockout"
                    tipInfo.ToolTipText = "This Account had been locked out due to:" & vbNewLine & LockOutInfo
                    tipMain.SetUltraToolTip(chkSecurityLock, tipInfo)
                End If
                chkSecurityUserMustChangePW.Checked = moRecord.ChangePW
                If Not moRecord.IsExpiresNull Then
                    txtSecurityExpires.Value = moRecord.Expires
                Else
                    txtSecurityExpires.Value = String.Empty
                End If
                ' The expiry box mirrors whether an Expires date is stored.
                chkSecurityAccountExpires.Checked = Not moRecord.IsExpiresNull
            End If

            ' The lists are filtered using the rows and record loaded, so they are refreshed after
            ' loading (the departments and meeting groups first, before the combo's value is set).
            RefreshDelegates(Nothing, Nothing)
            SetDefault(dsMain.UserDepartment, "UserID", moRecord.UserID)
            SetDefault(dsMain.UserDelegate, "UserID", moRecord.UserID)
            ' Read-only is decided by DBUtil.IsUserProtected, which is also told whether this
            ' account is the signed-in user's own.
            [ReadOnly] = DBUtil.IsUserProtected(moRecord, moRecord.UserID = M2Common.Main.Master.CurrentUser.UserID)
            ' Any Admin state other than InActive counts as admin mode for the person using the
            ' form.
            AdminMode = M2Common.Main.Master.CurrentUser.Admin <> ActiveState.InActive

            ' Next (save, then start another blank account) is offered only for new records and
            ' never in on-the-fly mode. The Enter key follows whichever button is shown.
            cmdNext.Visible = If(mfOnTheFly, False, mfIsNewRecord)
            Me.AcceptButton = IIf(cmdNext.Visible, cmdNext, cmdOK)

            ' A password is required only when creating an account. Existing accounts keep theirs
            ' when the box is left empty.
            txtPassword.RequiredField = mfIsNewRecord

            'Administrator Options
            chkAdmin.Enabled = Not (moRecord.UserID = M2Common.Main.Master.CurrentUser.UserID)
            chkDisabled.Enabled = AdminMode AndAlso (Not (moRecord.UserID = M2Common.Main.Master.CurrentUser.UserID))
            chkInactive.Enabled = AdminMode AndAlso (Not (moRecord.UserID = M2Common.Main.Master.CurrentUser.UserID))
            lnkEditRecipient.Enabled = Not moRecord.IsRecipientIDNull

            tabMain.Tabs("tabPermissions").Visible = AdminMode

            'The Security tab
            chkSecurityAccountExpires.Enabled = AdminMode
            chkSecurityUserMustChangePW.Enabled = AdminMode
            chkSecurityLock.Enabled = AdminMode
            txtPassword.Enabled = AdminMode

            txtUserName.Focus()

            ' All three save entry points share the same CanSave result.
            cmdOK.Enabled = CanSave
            cmdNext.Enabled = CanSave
            tbForm.Tools("FileSave").SharedProps.Enabled = CanSave

            ' With no accept button in read-only mode, Enter cannot trigger a save.
            If [ReadOnly] Then AcceptButton = Nothing
            lblReadOnly.Visible = [ReadOnly]

            'Handle Custom Fields
            moCustomFieldsHelper = New CustomFieldsHelper(moRecord, Me, 5, "RefText", "lblRefText", "txtRefText", "")
            Dim HasFields As Boolean = moCustomFieldsHelper.LoadLabels
            moCustomFieldsHelper.LoadTextBoxes(True)
            lblCustomFields.Visible = HasFields
            linCustomFields.Visible = HasFields

        Finally
            mfIsLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Pending edits go through SaveRecord(True) first. A Cancel result leaves the current record
    ''' and controls untouched.
    ''' </summary>
    Public Sub OpenRecord(ByVal UserAccountID As Integer)
        If SaveRecord(True) <> MsgBoxResult.Cancel Then
            Try
                Main.App.MainForm.ProgressTimedStart("Loading User")
                ' The three tables are cleared so that rows from the previous record cannot mix
                ' with the next one.
                dsMain.UserAccount.Clear()
                dsMain.UserDepartment.Clear()
                dsMain.UserDelegate.Clear()

                ' An Integer compared with Nothing is compared with 0, so OpenRecord(0) creates a
                ' new account.
                If UserAccountID <> Nothing Then 'Load Record
                    miRecordID = UserAccountID

                    ' The fetched dataset is merged in, then the row is looked up by key. An empty
                    ' result leaves moRecord as Nothing.
                    dsMain.Merge(Main.Data.UserAccountGet(UserAccountID))
                    moRecord = dsMain.UserAccount.FindByUserID(UserAccountID)

                    If moRecord Is Nothing Then
                        MsgBox("The User Account with ID " & UserAccountID & " could not be found." & vbNewLine & _
                        "It is possible that the User Account was deleted.", MsgBoxStyle.Exclamation, "User Account not Found")
                        ' The form closes quietly and the method exits. The Finally block still
                        ' stops the progress indicator.
                        Close(True)
                        Exit Sub
                    End If
                Else  'Create New Record
                    ' The row is added to the table before LoadFields runs, so its RowState is
                    ' Added and it is treated as new.
                    moRecord = dsMain.UserAccount.NewUserAccountRow
                    moRecord.MeetingGroupID = M2Common.Main.Master.CurrentMeetingGroupID 'Will be defaulted in the save process.
                    moRecord.RecipientAutoUpdate = True 'Will be defaulted in the save process.
                    dsMain.UserAccount.AddUserAccountRow(moRecord)
                    CopyRowValuesToDefaults(moRecord)
                End If

                LoadFields()
            Finally
                Main.App.MainForm.ProgressTimedStop()
            End Try
        End If
    End Sub
#End Region

    Private Sub txtPasswordConfirm_Validate(ByVal sender As Object, ByVal e As GarnoDor.Controls.FormValidationEventArgs) Handles txtPasswordConfirm.Validate
        If Not txtPasswordConfirm.Text = txtPassword.Text Then
            e.SetError("Confirmation Password does not match the main password field.")
        End If
    End Sub

    Private Sub gridUserDepartment_BeforeRowEditTemplateDisplayed(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowEditTemplateDisplayedEventArgs) Handles gridUserDepartment.BeforeRowEditTemplateDisplayed
    End Sub

    ''' <summary>
    ''' Blank grid rows are removed before the checks. Select ignores deleted rows by default, so
    ''' they do not count below. Then each department may appear only once, and if any rows remain,
    ''' exactly one must be Prime. For example, no rows passes; two rows with no Prime fails; two
    ''' Prime rows fails.
    ''' </summary>
    Private Sub gridUserDepartment_Validate(ByVal sender As System.Object, ByVal e As GarnoDor.Controls.FormValidationEventArgs) Handles gridUserDepartment.Validate
        'Delete all rows that don't have a meeting group ID.
        Dim rowsPRIME() As DataRow

        ' The filter tests DepartmentID, not a meeting group ID, so only rows with no department
        ' chosen are deleted.
        For Each Row As UserDepartmentRow In dsMain.UserDepartment.Select("DepartmentID IS NULL AND UserID=" & moRecord.UserID)
            Row.Delete()
        Next Row

        If Not IsValidUniqueConstraint(dsMain.UserDepartment) Then
            e.SetError("You can only use a Department once in this list.")
            Exit Sub
        End If

        'Validate that each user has only ONE primary department.
        rowsPRIME = dsMain.UserDepartment.Select("Prime = True")

        If rowsPRIME Is Nothing OrElse rowsPRIME.Length < 1 Then
            If dsMain.UserDepartment.Select().Length > 0 Then
                e.SetError("A User must have at least one Primary Department.")
            End If
        Else
            If rowsPRIME.Length > 1 Then
                e.SetError("A User can only have ONE Primary Department.")
            End If
        End If
    End Sub

    Private Sub gridUserDepartment_BeforeEnterEditMode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridUserDepartment.BeforeEnterEditMode
        ' Only turning Voter on is blocked; a checked box can still be edited and cleared. A
        ' missing DepartmentID becomes 0 through Nz, finds no department, and is allowed.
        If gridUserDepartment.ActiveCell.Column.Key = "Voter" Then
            If Not gridUserDepartment.ActiveCell.Value = True Then
                Dim drDepartment As DepartmentRow = Main.Data.Cache.Department.FindByDepartmentID(Nz(gridUserDepartment.ActiveRow.Cells("DepartmentID").Value, 0))
                If drDepartment IsNot Nothing AndAlso drDepartment.MeetingGroup = False Then
                    MsgBox("The Voter option is not valid for Non-Meeting Groups.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Invalid Option")
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub gridUserDepartment_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridUserDepartment.InitializeRow
        ' For departments that are not meeting groups, the Voter and ClerkPermissions cells are
        ' hidden. If no department is found, both cells keep their current visibility.
        Dim drDepartment As DepartmentRow = Main.Data.Cache.Department.FindByDepartmentID(Nz(e.Row.Cells("DepartmentID").Value, 0))
        If drDepartment IsNot Nothing Then
            e.Row.Cells("Voter").Hidden = Not drDepartment.MeetingGroup
            e.Row.Cells("ClerkPermissions").Hidden = Not drDepartment.MeetingGroup
        End If
    End Sub

    Protected Overrides Sub OnClosed(ByVal e As EventArgs)
        MyBase.OnClosed(e)
        ' These RemoveHandler calls pair with the AddHandler calls in OnLoad, so the form stops
        ' getting refresh events once it is closed.
        RemoveHandler Main.Data.RefreshDepartments, AddressOf RefreshDepartments
        RemoveHandler Main.Data.RefreshUserAccounts, AddressOf RefreshDelegates
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        AddHandler Main.Data.RefreshDepartments, AddressOf RefreshDepartments
        AddHandler Main.Data.RefreshUserAccounts, AddressOf RefreshDelegates
        ErrorProvider.SetIconAlignment(gridUserDepartment, ErrorIconAlignment.TopRight)
    End Sub

#Region " Portrait "
    Private Sub pbPortrait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPortrait.Click
        ' LoadUserPortrait ignores a path that is Nothing or does not exist, so cancelling the
        ' browse leaves the portrait unchanged.
        Dim sFileName As String = StandardUtil.BrowseImage("Choose User Portrait") 'Browse for the file
        LoadUserPortrait(sFileName, True)
    End Sub

    ''' <summary>
    ''' Merges the stored content row and keeps a reference to it, then shows the cached file with
    ''' Update False so the row's data is not rewritten.
    ''' </summary>
    Private Sub LoadUserPortrait(ByVal ContentFileID As Integer)
        dsMain.Merge(Main.Data.ContentFileGet(ContentFileID))
        moPortrait = dsMain.ContentFile.FindByContentFileID(ContentFileID)
        LoadUserPortrait(Main.Data.GetCachedContentFilePath(ContentFileID), False)
    End Sub

    ''' <summary>
    ''' With Update True, a content row is created on first use and linked to the account through
    ''' PortraitCFID. The file's bytes, format and write time are then stored in it. The picture is
    ''' built from bytes in memory rather than opened straight from the file.
    ''' </summary>
    Private Sub LoadUserPortrait(ByVal sPath As String, ByVal Update As Boolean)
        'Apply the new picture to the PictureBox
        If sPath IsNot Nothing AndAlso System.IO.File.Exists(sPath) Then
            If Update Then
                If moPortrait Is Nothing Then
                    moPortrait = dsMain.ContentFile.NewContentFileRow
                    moPortrait.ContentFileTypeID = M2Common.ContentFileType.UserPortrait
                    moPortrait.ContentFileTitle = Path.GetFileNameWithoutExtension(sPath)
                    dsMain.ContentFile.AddContentFileRow(moPortrait)
                    ' The link uses whatever ContentFileID the row holds once it has been added to
                    ' the table.
                    moRecord.PortraitCFID = moPortrait.ContentFileID()
                End If
                moPortrait.FileData = ReadBinaryFile(sPath)
                moPortrait.FileFormat = GetFileFormat(sPath)
                moPortrait.FileUpdated = File.GetLastWriteTime(sPath)
            End If
            Dim i As Image = Image.FromStream(New MemoryStream(ReadBinaryFile(sPath), False))
            pbPortrait.Image = i
        End If
    End Sub

    ''' <summary>
    ''' Unlinks the account, marks the content row deleted and disposes the shown image. Each step
    ''' is skipped when there is nothing to clear.
    ''' </summary>
    Public Sub ClearUserPortrait()
        If moPortrait IsNot Nothing Then
            moRecord.SetPortraitCFIDNull()
            moPortrait.Delete()
            moPortrait = Nothing
        End If

        If pbPortrait.Image IsNot Nothing Then
            pbPortrait.Image.Dispose()
            pbPortrait.Image = Nothing
        End If
    End Sub
#End Region

#Region " Signature "
    ''' <summary>
    ''' Works like the portrait loader, but fills moSignature and shows a rendered signature
    ''' preview.
    ''' </summary>
    Private Sub LoadUserSignature(ByVal ContentFileID As Integer)
        dsMain.Merge(Main.Data.ContentFileGet(ContentFileID))
        moSignature = dsMain.ContentFile.FindByContentFileID(ContentFileID)
        LoadUserSignature(Main.Data.GetCachedContentFilePath(ContentFileID), False)
    End Sub

    ''' <summary>
    ''' Besides storing the file as in the portrait loader, this overload renders a preview.
    ''' Word_PreviewSignature builds it from the record and the image, and returns a file whose
    ''' bytes become the shown picture.
    ''' </summary>
    Private Sub LoadUserSignature(ByVal sPath As String, ByVal Update As Boolean)
        'Apply the new picture to the PictureBox
        If sPath IsNot Nothing AndAlso File.Exists(sPath) Then
            If Update Then
                If moSignature Is Nothing Then
                    moSignature = dsMain.ContentFile.NewContentFileRow
                    moSignature.ContentFileTypeID = M2Common.ContentFileType.UserSignature
                    moSignature.ContentFileTitle = Path.GetFileNameWithoutExtension(sPath)
                    dsMain.ContentFile.AddContentFileRow(moSignature)
                    moRecord.SignatureCFID = moSignature.ContentFileID
                End If
                moSignature.FileData = ReadBinaryFile(sPath)
                moSignature.FileFormat = GetFileFormat(sPath)
                moSignature.FileUpdated = File.GetLastWriteTime(sPath)
            End If

            Dim i As Image = Image.FromStream(New MemoryStream(ReadBinaryFile(sPath), False))

            'Apply dbdata to the template so we can use the preview function
            moRecord.UserName = txtUserName.Text
            moRecord.UserLogin = txtUserLogin.Text
            moRecord.Salutation = cboSalutation.Text
            moRecord.FirstName = txtFirstName.Text
            If txtMiddleName.IsEmpty Then
                moRecord.SetMiddleNameNull()
            Else
                moRecord.MiddleName = txtMiddleName.Text
            End If
            moRecord.LastName = txtLastName.Text
            If cboTitle.IsEmpty Then
                moRecord.SetTitleNull()
            Else
                moRecord.Title = cboTitle.Text
            End If
            Dim m As Image = Image.FromStream(New MemoryStream(ReadBinaryFile(WordUtil.Word_PreviewSignature(moRecord, i)), False))
            pbSignature.Image = m

        End If
    End Sub

    ''' <summary>
    ''' Unlike ClearUserPortrait, the box is never left empty. A preview with no image is rendered,
    ''' passed through SignatureCleanImage and shown. The form's name fields are not copied first,
    ''' so the preview uses the names already stored in the record.
    ''' </summary>
    Public Sub ClearUserSignature()
        If moSignature IsNot Nothing Then
            moRecord.SetSignatureCFIDNull()
            moSignature.Delete()
            moSignature = Nothing
        End If

        'Update the signature with no data.
        Dim o As Object = WordUtil.Word_PreviewSignature(moRecord, Nothing)
        o = SignatureCleanImage(o, False)
        Dim i As Image = Image.FromStream(New MemoryStream(ReadBinaryFile(o), False))
        pbSignature.Image = i
    End Sub
#End Region

    ''' <summary>
    ''' Has the signature of the Main.Data.RefreshUserAccounts event it is attached to in OnLoad. It
    ''' rebuilds the list of every User-type account, sorted by name, and checks those with a
    ''' delegate row for this record. Inactive accounts appear only when already checked.
    ''' </summary>
    Public Sub RefreshDelegates(ByVal Action As MTDataAction, ByVal dsReturn As M2Common.DB)
        Try
            txtUserDelegate.BeginUpdate()
            txtUserDelegate.ListBox.Items.Clear()

            For Each drUser As UserAccountRow In Main.Data.Cache.UserAccount.Select("UserTypeID=" & UserType.User, "UserName")
                Dim ListChecked As Boolean = False
                ' A detached record has no delegate rows to look up, so every item stays
                ' unchecked.
                If moRecord IsNot Nothing AndAlso Not moRecord.RowState = DataRowState.Detached Then 'Boolean allowed to process an empty record.
                    ListChecked = dsMain.UserDelegate.FindByUserIDDelegateUserID(moRecord.UserID, drUser.UserID) IsNot Nothing
                End If
                If Not drUser.Inactive OrElse ListChecked Then
                    'Exclude inactive users.  Inactive users (that are checked) will automatically be removed when this form is saved
                    txtUserDelegate.ListBox.Items.Add(drUser.UserName, ListChecked)
                End If
            Next drUser
        Finally
            txtUserDelegate.EndUpdate()
        End Try
    End Sub

    ''' <summary>
    ''' Resolves typed text in three tiers and takes the first match. The tiers are an exact user
    ''' name (inactive accounts included), then an active user name containing the text, then an
    ''' active first or last name beginning with it. On success the display text becomes the user
    ''' name and the value becomes the UserID.
    ''' </summary>
    Private Sub txtUserDelegate_ValidateItem(ByVal sender As CSVBox, ByVal e As GarnoDor.Controls.CSVBoxItem) Handles txtUserDelegate.ValidateItem
        'Try to find a User Account by the User Name
        Dim drUsers As UserAccountRow() = Main.Data.Cache.UserAccount.Select("UserTypeID=" & UserType.User & " AND UserName=" & Quote(e.DisplayText))

        If drUsers Is Nothing OrElse drUsers.Length <= 0 Then
            drUsers = Main.Data.Cache.UserAccount.Select("(UserTypeID=" & UserType.User & ") AND (Inactive = False) AND " & SQLLike("UserName", e.DisplayText, SQLWildcardMatching.Contains))
        End If

        If drUsers Is Nothing OrElse drUsers.Length <= 0 Then
            drUsers = Main.Data.Cache.UserAccount.Select("(UserTypeID=" & UserType.User & ") AND (Inactive = False) AND (" & SQLLike("FirstName", e.DisplayText, SQLWildcardMatching.BeginsWith) & " OR " & SQLLike("LastName", e.DisplayText, SQLWildcardMatching.BeginsWith) & ")")
        End If

        If drUsers Is Nothing OrElse drUsers.Length <= 0 Then
            e.Valid = False
        Else
            Dim drUser As UserAccountRow = drUsers(0)
            e.DisplayText = drUser.UserName
            e.Value = drUser.UserID
            e.Valid = True
        End If
    End Sub

    ''' <summary>
    ''' Ensures there is one delegate row for the item's UserID. A current row is left alone. A row
    ''' deleted in this session is restored with RejectChanges instead of adding a second row with
    ''' the same key. Otherwise a new row is added.
    ''' </summary>
    Private Sub txtUserDelegate_UpdatedItem(ByVal sender As CSVBox, ByVal e As GarnoDor.Controls.CSVBoxItem) Handles txtUserDelegate.UpdatedItem
        Dim drUserDelegates As UserDelegateRow() = dsMain.UserDelegate.Select("UserID=" & moRecord.UserID & " AND DelegateUserID=" & e.Value)

        If drUserDelegates IsNot Nothing AndAlso drUserDelegates.Length > 0 Then
            'Don't do anything
        Else
            'Try to undelete the row.  Otherwise, create a new one.
            Dim drUserDelegateDeleted As UserDelegateRow() = dsMain.UserDelegate.Select("UserID=" & moRecord.UserID & " AND DelegateUserID=" & e.Value, String.Empty, DataViewRowState.Deleted)
            If drUserDelegateDeleted.Length > 0 Then
                drUserDelegateDeleted(0).RejectChanges()
            Else
                Dim drUserDelegate As UserDelegateRow = dsMain.UserDelegate.NewUserDelegateRow
                drUserDelegate.UserID = moRecord.UserID
                drUserDelegate.DelegateUserID = e.Value
                dsMain.UserDelegate.AddUserDelegateRow(drUserDelegate)
            End If
        End If
    End Sub

End Class
