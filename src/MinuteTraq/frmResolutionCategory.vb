Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Edits one Category row (ResolutionCategory in the data cache): opened from File > New and from the Category list
''' through Main.App.OpenResolutionCategory, which calls OpenRecord with the ID (0 for a new record).
''' </summary>
Public Class frmResolutionCategory

    Private moRecord As ResolutionCategoryRow
    Private mfQuietClose As Boolean
    Private mfOnTheFly As Boolean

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
        InfragisticsUtil.TableToValueList(cboFunctionalCategoryID, Main.Data.Cache.FunctionalCategory, "FunctionalCategoryName")
        InfragisticsUtil.TableToValueList(cboVotePassBasisID, Main.Data.Cache.VotePassBasis, "Name")
        InfragisticsUtil.TableToValueList(cboLetterDistributionListID, Main.Data.Cache.DistributionList, "DistributionListName")
        InfragisticsUtil.TableToValueList(cboLegalNoticeTypeID, Main.Data.Cache.LegalNoticeType, "LegalNoticeTypeName")
    End Sub

    Private Sub LoadFields()
        LoadLists()

        txtResolutionCategoryName.Value = If(moRecord.IsResolutionCategoryNameNull, String.Empty, moRecord.ResolutionCategoryName)
        cboFunctionalCategoryID.SelectedValue = If(moRecord.IsFunctionalCategoryIDNull, Nothing, CObj(moRecord.FunctionalCategoryID))
        cboVotePassBasisID.SelectedValue = If(moRecord.IsVotePassBasisIDNull, Nothing, CObj(moRecord.VotePassBasisID))
        cboLetterDistributionListID.SelectedValue = If(moRecord.IsLetterDistributionListIDNull, Nothing, CObj(moRecord.LetterDistributionListID))
        cboLegalNoticeTypeID.SelectedValue = If(moRecord.IsLegalNoticeTypeIDNull, Nothing, CObj(moRecord.LegalNoticeTypeID))
        chkVisibleAllFileTypes.Checked = Not moRecord.IsVisibleAllFileTypesNull AndAlso moRecord.VisibleAllFileTypes
        chkVisibleAllDepartments.Checked = Not moRecord.IsVisibleAllDepartmentsNull AndAlso moRecord.VisibleAllDepartments
        chkCreatePublicHearing.Checked = Not moRecord.IsCreatePublicHearingNull AndAlso moRecord.CreatePublicHearing
        chkRequireFinImp.Checked = Not moRecord.IsRequireFinImpNull AndAlso moRecord.RequireFinImp
        chkInactive.Checked = Not moRecord.IsInactiveNull AndAlso moRecord.Inactive

        ' Only clerks or managers may edit; everyone else gets the read-only view.
        Me.ReadOnly = Not M2Common.Main.Master.CurrentUser.Clerk AndAlso Not M2Common.Main.Master.CurrentUser.Manager

        ' Save && New is offered only while a new record is being entered, and not in the
        ' dialog a list box opens.
        cmdNext.Visible = Not mfOnTheFly AndAlso moRecord.RowState = DataRowState.Added
        cmdOK.Enabled = CanSave
        cmdNext.Enabled = CanSave
        tbForm.Tools("FileSave").SharedProps.Enabled = CanSave

        ' Clearing AcceptButton stops Enter from triggering OK when saving is not allowed.
        Me.AcceptButton = If(Me.ReadOnly, Nothing, cmdOK)
        lblReadOnly.Visible = Me.ReadOnly
    End Sub

    Public Sub OpenRecord(ByVal ResolutionCategoryID As Integer)
        ' Pending changes on the current record are offered for saving first; Cancel keeps it.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return

        dsMain.ResolutionCategory.Clear()
        ' An ID of 0 means a new record.
        If ResolutionCategoryID <> 0 Then
            dsMain.Merge(Main.Data.ResolutionCategoryGet(ResolutionCategoryID))
            moRecord = dsMain.ResolutionCategory.FindByResolutionCategoryID(ResolutionCategoryID)
            If moRecord Is Nothing Then
                MsgBox("The Category with ID " & ResolutionCategoryID & " could not be found." & vbNewLine & _
                    "It is possible that the Category was deleted.", MsgBoxStyle.Exclamation, "Category not Found")
                Close(True)
                Return
            End If
        Else
            moRecord = dsMain.ResolutionCategory.NewResolutionCategoryRow
            moRecord.VisibleAllFileTypes = False
            moRecord.VisibleAllDepartments = False
            moRecord.CreatePublicHearing = False
            moRecord.RequireFinImp = False
            moRecord.Inactive = False
            dsMain.ResolutionCategory.AddResolutionCategoryRow(moRecord)
        End If

        LoadFields()
    End Sub

#End Region

#Region "Validation"

    Private Sub txtResolutionCategoryName_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtResolutionCategoryName.Validate
        ' Names are unique among the ResolutionCategory rows.
        If moRecord Is Nothing OrElse txtResolutionCategoryName.IsEmpty Then Return
        Dim sFilter As String = "ResolutionCategoryName = " & M2Common.Util.Quote(txtResolutionCategoryName.Text.Trim) & " AND ResolutionCategoryID <> " & moRecord.ResolutionCategoryID
        If Main.Data.Cache.ResolutionCategory.Select(sFilter).Length > 0 Then
            e.SetError("A Category with this name already exists.")
        End If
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
        If Prompt AndAlso moRecord.RowState = DataRowState.Added AndAlso txtResolutionCategoryName.IsEmpty Then Return MsgBoxResult.No

        ' The edits are copied into the row before the change check, because HasChanges looks at
        ' the row, not the controls.
        If txtResolutionCategoryName.IsEmpty Then
            moRecord.SetResolutionCategoryNameNull()
        Else
            moRecord.ResolutionCategoryName = txtResolutionCategoryName.Text.Trim
        End If
        If cboFunctionalCategoryID.SelectedValue Is Nothing Then
            moRecord.SetFunctionalCategoryIDNull()
        Else
            moRecord.FunctionalCategoryID = cboFunctionalCategoryID.SelectedValue
        End If
        If cboVotePassBasisID.SelectedValue Is Nothing Then
            moRecord.SetVotePassBasisIDNull()
        Else
            moRecord.VotePassBasisID = cboVotePassBasisID.SelectedValue
        End If
        If cboLetterDistributionListID.SelectedValue Is Nothing Then
            moRecord.SetLetterDistributionListIDNull()
        Else
            moRecord.LetterDistributionListID = cboLetterDistributionListID.SelectedValue
        End If
        If cboLegalNoticeTypeID.SelectedValue Is Nothing Then
            moRecord.SetLegalNoticeTypeIDNull()
        Else
            moRecord.LegalNoticeTypeID = cboLegalNoticeTypeID.SelectedValue
        End If
        moRecord.VisibleAllFileTypes = chkVisibleAllFileTypes.Checked
        moRecord.VisibleAllDepartments = chkVisibleAllDepartments.Checked
        moRecord.CreatePublicHearing = chkCreatePublicHearing.Checked
        moRecord.RequireFinImp = chkRequireFinImp.Checked
        moRecord.Inactive = chkInactive.Checked

        If Not M2Common.Util.HasChanges(dsMain.ResolutionCategory) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Category Record", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        If Not ValidateAll(True) Then Return MsgBoxResult.Cancel

        Try
            Dim dsResult As M2Common.DB = Main.Data.ResolutionCategoryUpdate(CType(dsMain.GetChanges, M2Common.DB))
            dsMain.ResolutionCategory.Clear()
            dsMain.Merge(dsResult)

            ' Clear discards the old row, so moRecord is pointed at the saved row.
            moRecord = dsMain.ResolutionCategory(0)
            dsMain.AcceptChanges()

            LoadFields()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes

        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Category")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

End Class
