Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Edits one MediaEvent row (MediaEvent in the data cache), an event other than a meeting that
''' media can belong to: opened from the Media Event list through Main.App.OpenMediaEvent, which
''' calls OpenRecord with the ID (0 for a new record).
''' </summary>
Public Class frmMediaEvent

    Private moRecord As MediaEventRow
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
        InfragisticsUtil.TableToValueList(cboMediaEventTypeID, Main.Data.Cache.MediaEventType, "MediaEventTypeName", Nothing, "Sort, MediaEventTypeName")
    End Sub

    Private Sub LoadFields()
        LoadLists()

        cboMediaEventTypeID.SelectedValue = If(moRecord.IsMediaEventTypeIDNull, Nothing, CObj(moRecord.MediaEventTypeID))
        txtTitle.Value = If(moRecord.IsTitleNull, String.Empty, moRecord.Title)
        If moRecord.IsEventDateNull Then
            txtEventDate.Value = String.Empty
        Else
            txtEventDate.ValueDateTime = moRecord.EventDate
        End If
        txtContentURL.Value = If(moRecord.IsContentURLNull, String.Empty, moRecord.ContentURL)
        txtDescription.Value = If(moRecord.IsDescriptionNull, String.Empty, moRecord.Description)

        ' Only media managers may edit; everyone else gets the read-only view.
        Me.ReadOnly = Not M2Common.Main.Master.CurrentUserAccount.MediaManager

        ' Save && New is offered only while a new record is being entered.
        cmdNext.Visible = moRecord.RowState = DataRowState.Added
        cmdOK.Enabled = CanSave
        cmdNext.Enabled = CanSave
        tbForm.Tools("FileSave").SharedProps.Enabled = CanSave

        ' Clearing AcceptButton stops Enter from triggering OK when saving is not allowed.
        Me.AcceptButton = If(Me.ReadOnly, Nothing, cmdOK)
        lblReadOnly.Visible = Me.ReadOnly
    End Sub

    Public Sub OpenRecord(ByVal MediaEventID As Integer)
        ' Pending changes on the current record are offered for saving first; Cancel keeps it.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return

        dsMain.MediaEvent.Clear()
        ' An ID of 0 means a new record.
        If MediaEventID <> 0 Then
            dsMain.Merge(Main.Data.MediaEventGet(MediaEventID))
            moRecord = dsMain.MediaEvent.FindByMediaEventID(MediaEventID)
            If moRecord Is Nothing Then
                MsgBox("The Media Event with ID " & MediaEventID & " could not be found." & vbNewLine & _
                    "It is possible that the Media Event was deleted.", MsgBoxStyle.Exclamation, "Media Event not Found")
                Close(True)
                Return
            End If
        Else
            moRecord = dsMain.MediaEvent.NewMediaEventRow
            dsMain.MediaEvent.AddMediaEventRow(moRecord)
        End If

        LoadFields()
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
        If cboMediaEventTypeID.SelectedValue Is Nothing Then
            moRecord.SetMediaEventTypeIDNull()
        Else
            moRecord.MediaEventTypeID = cboMediaEventTypeID.SelectedValue
        End If
        If txtTitle.IsEmpty Then
            moRecord.SetTitleNull()
        Else
            moRecord.Title = txtTitle.Text.Trim
        End If
        If txtEventDate.IsEmpty Then
            moRecord.SetEventDateNull()
        Else
            moRecord.EventDate = txtEventDate.GetDateTime()
        End If
        If txtContentURL.IsEmpty Then
            moRecord.SetContentURLNull()
        Else
            moRecord.ContentURL = txtContentURL.Text.Trim
        End If
        If txtDescription.IsEmpty Then
            moRecord.SetDescriptionNull()
        Else
            moRecord.Description = txtDescription.Text.Trim
        End If

        If Not M2Common.Util.HasChanges(dsMain.MediaEvent) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Media Event Record", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        If Not ValidateAll(True) Then Return MsgBoxResult.Cancel

        Try
            Dim dsResult As M2Common.DB = Main.Data.MediaEventUpdate(CType(dsMain.GetChanges, M2Common.DB))
            dsMain.MediaEvent.Clear()
            dsMain.Merge(dsResult)

            ' Clear discards the old row, so moRecord is pointed at the saved row.
            moRecord = dsMain.MediaEvent(0)
            dsMain.AcceptChanges()

            LoadFields()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes

        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Media Event")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

End Class
