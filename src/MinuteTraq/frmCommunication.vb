Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Edits one Communication row (Communication in the data cache): a letter, petition or other item
''' received for a meeting, with its file. Opened through Main.App.OpenCommunication with an ID
''' (OpenRecord, 0 for a new record) or with a row of the cache (the constructor taking the row).
''' </summary>
Public Class frmCommunication

    Private moRecord As CommunicationRow
    Private mfQuietClose As Boolean
    ' The record a window made for a row of the cache opens when it loads.
    Private mdInitialID As Integer?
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
            ' Saved: shown as a dialog, it ends with OK (the button carries none, so a refusal keeps it open).
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Close(True)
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
                Process.Start(Main.Data.CreateTempFile(moRecord.FileFormat, Nothing, Main.Data.GetCachedCommunicationPath(moRecord.CommunicationID)))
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
        InfragisticsUtil.TableToValueList(cboCommunicationTypeID, Main.Data.Cache.CommunicationType, "CommunicationTypeName", "Inactive = False OR Inactive IS NULL")
        InfragisticsUtil.TableToValueList(cboCommunicationStatusID, Main.Data.Cache.CommunicationStatus, "CommunicationStatusName")
        InfragisticsUtil.TableToValueList(cboMeetingID, Main.Data.Cache.Meeting, "{MeetingDate:M/d/yyyy h:mm tt}", Nothing, "MeetingDate DESC")
    End Sub

    Private Sub LoadFields()
        LoadLists()

        txtSubject.Value = If(moRecord.IsSubjectNull, String.Empty, moRecord.Subject)
        cboCommunicationTypeID.SelectedValue = If(moRecord.IsCommunicationTypeIDNull, Nothing, CObj(moRecord.CommunicationTypeID))
        cboCommunicationStatusID.SelectedValue = If(moRecord.IsCommunicationStatusIDNull, Nothing, CObj(moRecord.CommunicationStatusID))
        If moRecord.IsReceivedNull Then
            txtReceived.Value = String.Empty
        Else
            txtReceived.ValueDateTime = moRecord.Received
        End If
        cboMeetingID.SelectedValue = If(moRecord.IsMeetingIDNull, Nothing, CObj(moRecord.MeetingID))
        If moRecord.IsCalendarStartNull Then
            txtCalendarStart.Value = String.Empty
        Else
            txtCalendarStart.ValueDateTime = moRecord.CalendarStart
        End If
        If moRecord.IsCalendarEndNull Then
            txtCalendarEnd.Value = String.Empty
        Else
            txtCalendarEnd.ValueDateTime = moRecord.CalendarEnd
        End If
        txtDetails.Value = If(moRecord.IsDetailsNull, String.Empty, moRecord.Details)

        ' Only clerks or managers may edit; everyone else gets the read-only view.
        Me.ReadOnly = Not M2Common.Main.Master.CurrentUser.Clerk AndAlso Not M2Common.Main.Master.CurrentUser.Manager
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

    Public Sub OpenRecord(ByVal CommunicationID As Integer)
        ' Pending changes on the current record are offered for saving first; Cancel keeps it.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return

        dsMain.Communication.Clear()
        ' An ID of 0 means a new record.
        If CommunicationID <> 0 Then
            dsMain.Merge(Main.Data.CommunicationGet(CommunicationID))
            moRecord = dsMain.Communication.FindByCommunicationID(CommunicationID)
            If moRecord Is Nothing Then
                MsgBox("The Communication with ID " & CommunicationID & " could not be found." & vbNewLine & _
                    "It is possible that the Communication was deleted.", MsgBoxStyle.Exclamation, "Communication not Found")
                Close(True)
                Return
            End If
        Else
            moRecord = dsMain.Communication.NewCommunicationRow
            moRecord.Received = Now
            dsMain.Communication.AddCommunicationRow(moRecord)
        End If
        msNewFilePath = Nothing

        LoadFields()
    End Sub

#End Region

#Region "Validation"

    Private Sub txtCalendarEnd_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtCalendarEnd.Validate
        If txtCalendarEnd.IsEmpty OrElse txtCalendarStart.IsEmpty Then Return
        If txtCalendarEnd.ValueDateTime < txtCalendarStart.ValueDateTime Then e.SetError("The calendar end must not be before its start.")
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
        If Prompt AndAlso moRecord.RowState = DataRowState.Added AndAlso txtSubject.IsEmpty Then Return MsgBoxResult.No

        ' The edits are copied into the row before the change check, because HasChanges looks at
        ' the row, not the controls.
        If txtSubject.IsEmpty Then
            moRecord.SetSubjectNull()
        Else
            moRecord.Subject = txtSubject.Text.Trim
        End If
        If cboCommunicationTypeID.SelectedValue Is Nothing Then
            moRecord.SetCommunicationTypeIDNull()
        Else
            moRecord.CommunicationTypeID = cboCommunicationTypeID.SelectedValue
        End If
        If cboCommunicationStatusID.SelectedValue Is Nothing Then
            moRecord.SetCommunicationStatusIDNull()
        Else
            moRecord.CommunicationStatusID = cboCommunicationStatusID.SelectedValue
        End If
        If txtReceived.IsEmpty Then
            moRecord.SetReceivedNull()
        Else
            moRecord.Received = txtReceived.ValueDateTime
        End If
        If cboMeetingID.SelectedValue Is Nothing Then
            moRecord.SetMeetingIDNull()
        Else
            moRecord.MeetingID = cboMeetingID.SelectedValue
        End If
        If txtCalendarStart.IsEmpty Then
            moRecord.SetCalendarStartNull()
        Else
            moRecord.CalendarStart = txtCalendarStart.ValueDateTime
        End If
        If txtCalendarEnd.IsEmpty Then
            moRecord.SetCalendarEndNull()
        Else
            moRecord.CalendarEnd = txtCalendarEnd.ValueDateTime
        End If
        If txtDetails.IsEmpty Then
            moRecord.SetDetailsNull()
        Else
            moRecord.Details = txtDetails.Text.Trim
        End If
        If msNewFilePath IsNot Nothing Then
            moRecord.FileData = M2Common.Util.ReadBinaryFile(msNewFilePath)
            moRecord.FileFormat = M2Common.Util.GetFileFormat(msNewFilePath)
            moRecord.FileUpdated = Now
        End If

        If Not M2Common.Util.HasChanges(dsMain.Communication) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Communication Record", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        If Not ValidateAll(True) Then Return MsgBoxResult.Cancel

        Try
            Dim dsResult As M2Common.DB = Main.Data.CommunicationUpdate(CType(dsMain.GetChanges, M2Common.DB))
            dsMain.Communication.Clear()
            dsMain.Merge(dsResult)

            ' Clear discards the old row, so moRecord is pointed at the saved row.
            moRecord = dsMain.Communication(0)
            dsMain.AcceptChanges()
            msNewFilePath = Nothing

            LoadFields()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes

        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Communication")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Opens the window on a row of the cache (Main.App.OpenCommunication(row)).
    ''' </summary>
    Public Sub New(ByVal oCommunication As CommunicationRow)
        Me.New()
        mdInitialID = If(oCommunication Is Nothing, 0, oCommunication.CommunicationID)
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        ' A window made for a row loads it once shown; otherwise OpenRecord is called by the opener.
        If mdInitialID.HasValue Then OpenRecord(mdInitialID.Value)
    End Sub

End Class
