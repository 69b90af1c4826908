Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Edits one Public Hearing row (PublicHearing in the data cache): opened from File > New and from the Public Hearing list
''' through Main.App.OpenPublicHearing, which calls OpenRecord with the ID (0 for a new record).
''' </summary>
Public Class frmPublicHearing

    Private moRecord As PublicHearingRow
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

#End Region

#Region "Fetch"

    ''' <summary>
    ''' Fills the drop-down lists from the data cache.
    ''' </summary>
    Private Sub LoadLists()
        InfragisticsUtil.TableToValueList(cboMeetingID, Main.Data.Cache.Meeting, "{MeetingDate:M/d/yyyy h:mm tt}", Nothing, "MeetingDate DESC")
        InfragisticsUtil.TableToValueList(cboPublicHearingStatusID, Main.Data.Cache.PublicHearingStatus, "PublicHearingStatusName", Nothing, "Sort")
    End Sub

    Private Sub LoadFields()
        LoadLists()

        txtShortTitle.Value = If(moRecord.IsShortTitleNull, String.Empty, moRecord.ShortTitle)
        txtTitle.Value = If(moRecord.IsTitleNull, String.Empty, moRecord.Title)
        cboMeetingID.SelectedValue = If(moRecord.IsMeetingIDNull, Nothing, CObj(moRecord.MeetingID))
        cboPublicHearingStatusID.SelectedValue = If(moRecord.IsPublicHearingStatusIDNull, Nothing, CObj(moRecord.PublicHearingStatusID))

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

    Public Sub OpenRecord(ByVal PublicHearingID As Integer)
        ' Pending changes on the current record are offered for saving first; Cancel keeps it.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return

        dsMain.PublicHearing.Clear()
        ' An ID of 0 means a new record.
        If PublicHearingID <> 0 Then
            dsMain.Merge(Main.Data.PublicHearingGet(PublicHearingID, Nothing, Nothing, Nothing, 0))
            moRecord = dsMain.PublicHearing.FindByPublicHearingID(PublicHearingID)
            If moRecord Is Nothing Then
                MsgBox("The Public Hearing with ID " & PublicHearingID & " could not be found." & vbNewLine & _
                    "It is possible that the Public Hearing was deleted.", MsgBoxStyle.Exclamation, "Public Hearing not Found")
                Close(True)
                Return
            End If
        Else
            moRecord = dsMain.PublicHearing.NewPublicHearingRow
            dsMain.PublicHearing.AddPublicHearingRow(moRecord)
        End If

        LoadFields()
    End Sub

#End Region

#Region "Validation"


#End Region

#Region "Row"

    ''' <summary>
    ''' Opens the given hearing: a saved one is loaded from the server; one not yet saved is
    ''' copied in and saved from here.
    ''' </summary>
    Public Sub New(ByVal oPublicHearing As PublicHearingRow)
        Me.New()
        If oPublicHearing.RowState <> DataRowState.Added AndAlso oPublicHearing.PublicHearingID > 0 Then
            OpenRecord(oPublicHearing.PublicHearingID)
        Else
            dsMain.PublicHearing.ImportRow(oPublicHearing)
            moRecord = dsMain.PublicHearing(dsMain.PublicHearing.Count - 1)
            LoadFields()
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
        If Prompt AndAlso moRecord.RowState = DataRowState.Added AndAlso txtShortTitle.IsEmpty Then Return MsgBoxResult.No

        ' The edits are copied into the row before the change check, because HasChanges looks at
        ' the row, not the controls.
        If txtShortTitle.IsEmpty Then
            moRecord.SetShortTitleNull()
        Else
            moRecord.ShortTitle = txtShortTitle.Text.Trim
        End If
        If txtTitle.IsEmpty Then
            moRecord.SetTitleNull()
        Else
            moRecord.Title = txtTitle.Text.Trim
        End If
        If cboMeetingID.SelectedValue Is Nothing Then
            moRecord.SetMeetingIDNull()
        Else
            moRecord.MeetingID = cboMeetingID.SelectedValue
        End If
        If cboPublicHearingStatusID.SelectedValue Is Nothing Then
            moRecord.SetPublicHearingStatusIDNull()
        Else
            moRecord.PublicHearingStatusID = cboPublicHearingStatusID.SelectedValue
        End If

        If Not M2Common.Util.HasChanges(dsMain.PublicHearing) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Public Hearing Record", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        If Not ValidateAll(True) Then Return MsgBoxResult.Cancel

        Try
            Dim dsResult As M2Common.DB = Main.Data.PublicHearingUpdate(CType(dsMain.GetChanges, M2Common.DB))
            dsMain.PublicHearing.Clear()
            dsMain.Merge(dsResult)

            ' Clear discards the old row, so moRecord is pointed at the saved row.
            moRecord = dsMain.PublicHearing(0)
            dsMain.AcceptChanges()

            LoadFields()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes

        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Public Hearing")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

End Class
