Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Edits one Legal Notice row (LegalNotice in the data cache): opened from File > New and from the Legal Notice list
''' through Main.App.OpenLegalNotice, which calls OpenRecord with the ID (0 for a new record).
''' </summary>
Public Class frmLegalNotice

    Friend moRecord As LegalNoticeRow
    Private mfQuietClose As Boolean
    Private mfOnTheFly As Boolean
    Private mfExternalRow As Boolean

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
        InfragisticsUtil.TableToValueList(cboLegalNoticeTypeID, Main.Data.Cache.LegalNoticeType, "LegalNoticeTypeName")
        InfragisticsUtil.TableToValueList(cboLegalNoticeStatusID, Main.Data.Cache.LegalNoticeStatus, "LegalNoticeStatusName", Nothing, "Sort")
    End Sub

    Private Sub LoadFields()
        LoadLists()

        txtShortTitle.Value = If(moRecord.IsShortTitleNull, String.Empty, moRecord.ShortTitle)
        cboLegalNoticeTypeID.SelectedValue = If(moRecord.IsLegalNoticeTypeIDNull, Nothing, CObj(moRecord.LegalNoticeTypeID))
        If moRecord.IsPublishNull Then
            txtPublish.Value = String.Empty
        Else
            txtPublish.ValueDateTime = moRecord.Publish
        End If
        cboLegalNoticeStatusID.SelectedValue = If(moRecord.IsLegalNoticeStatusIDNull, Nothing, CObj(moRecord.LegalNoticeStatusID))
        txtDescription.Value = If(moRecord.IsDescriptionNull, String.Empty, moRecord.Description)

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

    Public Sub OpenRecord(ByVal LegalNoticeID As Integer)
        ' Pending changes on the current record are offered for saving first; Cancel keeps it.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return

        mfExternalRow = False
        dsMain.LegalNotice.Clear()
        ' An ID of 0 means a new record.
        If LegalNoticeID <> 0 Then
            dsMain.Merge(Main.Data.LegalNoticeGet(CLng(LegalNoticeID)))
            moRecord = dsMain.LegalNotice.FindByLegalNoticeID(LegalNoticeID)
            If moRecord Is Nothing Then
                MsgBox("The Legal Notice with ID " & LegalNoticeID & " could not be found." & vbNewLine & _
                    "It is possible that the Legal Notice was deleted.", MsgBoxStyle.Exclamation, "Legal Notice not Found")
                Close(True)
                Return
            End If
            ' The server's row holds no change: its file, which the data layer moved to its cache
            ' (FileData cleared), is none.
            moRecord.AcceptChanges()
        Else
            moRecord = dsMain.LegalNotice.NewLegalNoticeRow
            dsMain.LegalNotice.AddLegalNoticeRow(moRecord)
        End If

        LoadFields()
        ' A saved notice is listed under Recent Documents.
        If moRecord.RowState <> DataRowState.Added Then Main.App.AddMRU(moRecord)
    End Sub

#End Region

#Region "Validation"


#End Region

#Region "Row"

    ''' <summary>
    ''' Edits a notice row that another window holds (the minutes maker); that window saves it.
    ''' </summary>
    Public Sub OpenRecord(ByVal oLegalNotice As LegalNoticeRow)
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return
        moRecord = oLegalNotice
        mfExternalRow = True
        LoadFields()
        If moRecord.RowState <> DataRowState.Added Then Main.App.AddMRU(moRecord)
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
        If Prompt AndAlso moRecord.RowState = DataRowState.Added AndAlso txtShortTitle.IsEmpty Then Return MsgBoxResult.No

        ' The edits are copied into the row before the change check, because HasChanges looks at
        ' the row, not the controls.
        If txtShortTitle.IsEmpty Then
            moRecord.SetShortTitleNull()
        Else
            moRecord.ShortTitle = txtShortTitle.Text.Trim
        End If
        If cboLegalNoticeTypeID.SelectedValue Is Nothing Then
            moRecord.SetLegalNoticeTypeIDNull()
        Else
            moRecord.LegalNoticeTypeID = cboLegalNoticeTypeID.SelectedValue
        End If
        If txtPublish.IsEmpty Then
            moRecord.SetPublishNull()
        Else
            ' The date as the box shows it: typed text is read before the box is left (a toolbar Save).
            moRecord.Publish = txtPublish.GetDateTime()
        End If
        If cboLegalNoticeStatusID.SelectedValue Is Nothing Then
            moRecord.SetLegalNoticeStatusIDNull()
        Else
            moRecord.LegalNoticeStatusID = cboLegalNoticeStatusID.SelectedValue
        End If
        If txtDescription.IsEmpty Then
            moRecord.SetDescriptionNull()
        Else
            moRecord.Description = txtDescription.Text.Trim
        End If

        ' A row handed over by its owner (OpenRecord(row)) is saved by the owner with its own data.
        If mfExternalRow Then Return MsgBoxResult.Yes

        If Not M2Common.Util.HasChanges(dsMain.LegalNotice) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Legal Notice Record", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        If Not ValidateAll(True) Then Return MsgBoxResult.Cancel

        Try
            Dim dsResult As M2Common.DB = Main.Data.LegalNoticeUpdate(CType(dsMain.GetChanges, M2Common.DB))
            dsMain.LegalNotice.Clear()
            dsMain.Merge(dsResult)

            ' Clear discards the old row, so moRecord is pointed at the saved row.
            moRecord = dsMain.LegalNotice(0)
            dsMain.AcceptChanges()

            LoadFields()
            Main.App.AddMRU(moRecord)
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes

        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Legal Notice")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

End Class
