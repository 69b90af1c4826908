' Loads a media encoder's detail model from the encoder service into the form's controls, writes
' the controls back on save, and keeps the routing grid and replicator list in step with the usage
' checkboxes. OpenRecord first offers to save the open record, then fetches the detail model or a
' new one, refreshes routing and replicator lists, fills the device combos from the data cache and
' service settings, and finally calls LoadFields. SaveRecord copies the controls into Record and,
' when the change tracker sees edits, prompts, sends the update, redisplays the result and starts
' or stops the 24x7 stream if that flag flipped. Option Compare Text makes every string equality
' test here case-insensitive, such as the support alert and channel name checks.
Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors
Imports System.Net
Imports MinuteTraq.MTCUtil
Imports MinuteTraqMisc
Imports ElteVia
Imports ElteVia.PresentationModels.MediaEncoderModels

Partial Public Class frmMediaEncoder
    Inherits GarnoDor.Controls.Form

    ''' <summary>
    ''' Holds the routing panel's original Top once the older-encoder layout has moved it; -1 means
    ''' it has not been captured yet, so there is nothing to restore.
    ''' </summary>
    Private mRoutingPanelTop As Integer = -1

    ''' <summary>
    ''' Pushes Record into the controls. Only name, URL and inactive depend on the record being
    ''' empty; everything after reads Record directly, so Record must be set before this runs.
    ''' </summary>
    Private Sub LoadFields()

        If IWithIDExtensions.IsNullOrEmpty(Record) Then
            txtMediaEncoderName.Value = String.Empty
            Me.txtBroadcastURL.Value = String.Empty
            chkInactive.CheckedValue = False

        Else
            txtMediaEncoderName.Value = Record.Name
            chkInactive.CheckedValue = Record.Inactive
        End If

        txtNetworkName.Text = Util.Ne(Record.NetworkInfo.NetworkName, "")
        ' A port of zero or less shows as a blank box, and SaveRecord writes 0 back when the box
        ' is blank.
        If Record.NetworkInfo.BroadcastPort > 0 Then
            Me.txtBroadcastPort.Value = Record.NetworkInfo.BroadcastPort
        Else
            Me.txtBroadcastPort.Value = Nothing
        End If
        Me.txtBroadcastURL.Value = Util.Ne(Record.NetworkInfo.BroadcastURL, "")
        Me.txtEncoderURL.Value = Util.Ne(Record.NetworkInfo.DirectURL, "")

        Main.App.EncoderRemoteControl.PopulateProfileDropdown(Me.cboEncoderPreset, Record.Preset, IsOldEncoder())

        Me.txtLocalIP.Value = Util.Ne(Record.NetworkInfo.LocalURI, "Not Set")

        Me.txtPublicIP.Value = Util.Ne(Record.NetworkInfo.PublicIP, "Not Set")

        ' Next shows only for an unsaved record when the form is not in on-the-fly mode, and Enter
        ' is routed to whichever of Next or OK is visible.
        Me.cmdNext.Visible = IIf(mfOnTheFly, False, IWithIDExtensions.IsNullOrEmpty(Record))

        AcceptButton = IIf(Me.cmdNext.Visible, Me.cmdNext, Me.cmdOK)

        txtMediaEncoderName.Focus()
        ' 99999 stands for "Always On" and a null value for "No Alert"; any other value shows as
        ' its number, so 15 appears as "15". SaveRecord maps these texts back the same way.
        If Record.SupportAlert.HasValue Then
            If Record.SupportAlert.Value = 99999 Then
                cboSupportAlert.Value = "Always On"
            Else
                cboSupportAlert.Value = CStr(Record.SupportAlert.Value)
            End If

        Else
            cboSupportAlert.Value = "No Alert"
        End If

        [ReadOnly] = Not M2Common.Main.Master.CurrentUser.MediaManager

        Me.cmdOK.Enabled = CanSave
        cmdNext.Enabled = CanSave
        tbForm.Tools("FileSave").SharedProps.Enabled = CanSave

        ' Read-only users get no default button, so Enter does not try to save.
        If [ReadOnly] Then AcceptButton = Nothing

        lblReadOnly.Visible = [ReadOnly]

        chkUsageEncoder.Checked = Record.Abilities.IsEncoder

        chkUsageReplicator.Checked = Record.Abilities.IsReplicator

        chkUsageVault.Checked = Record.Abilities.IsVault

        chk24x7.Checked = Record.Abilities.CanStream24x7

        txtChannelName.Text = Record.ChannelName
        RefreshChannelNameTextbox()

        ' G3 encoders lock usage and routing. When the service returns the device list with HTTP
        ' OK, the name is locked and both device combos are rebuilt from the encoder's own
        ' components; otherwise they keep the values OpenRecord loaded.
        If IsG3Encoder() Then
            Me.chkUsageEncoder.Enabled = False
            Me.chkUsageReplicator.Enabled = False
            Me.chkUsageVault.Enabled = False
            Me.pnlRouting.Enabled = False

            Dim g3DeviceList = EncoderService.GetG3DeviceList(Record.ID)
            If g3DeviceList.StatusCode = Net.HttpStatusCode.OK Then
                Me.txtMediaEncoderName.Enabled = False

                ' DropDown style lets a value be typed as well as picked from the list.
                Me.cboVideoDevice.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
                Me.cboAudioDevice.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
                Me.cboAudioDevice.ValueList.ValueListItems.Clear()
                Me.cboVideoDevice.ValueList.ValueListItems.Clear()
                Dim audioDeviceList = g3DeviceList.Components.Where(Function(c) c.IsVideo = False).ToList()
                Dim videoDeviceList = g3DeviceList.Components.Where(Function(c) c.IsVideo = True).ToList()
                ' The leading blank item is what SetAVComboBoxItem falls back to when the stored
                ' device is missing or "(default)".
                Me.cboAudioDevice.ValueList.ValueListItems.Add(New ValueListItem(""))
                Me.cboVideoDevice.ValueList.ValueListItems.Add(New ValueListItem(""))
                audioDeviceList.ForEach(Sub(d) Me.cboAudioDevice.ValueList.ValueListItems.Add(New ValueListItem(d.Name, d.Name)))
                videoDeviceList.ForEach(Sub(d) Me.cboVideoDevice.ValueList.ValueListItems.Add(New ValueListItem(d.Name, d.Name)))

                SetAVComboBoxItem(Me.cboAudioDevice, audioDeviceList, Record.DefaultAudioDevice)
                SetAVComboBoxItem(Me.cboVideoDevice, videoDeviceList, Record.DefaultVideoDevice)
            End If

        Else
            If Util.NotNullOrEmpty(Record.DefaultAudioDevice) Then
                Me.cboAudioDevice.Value = Record.DefaultAudioDevice
            Else
                Me.cboAudioDevice.Value = Nothing
            End If
            If Util.NotNullOrEmpty(Record.DefaultVideoDevice) Then
                Me.cboVideoDevice.Value = Record.DefaultVideoDevice
            Else
                Me.cboVideoDevice.Value = Nothing
            End If
        End If

        ' The network name is asked for on the older encoders' page only, which a newer one does not show.
        txtNetworkName.RequiredField = Me.IsOldEncoder
        ' Older encoders hide both security panels and move the routing panel up to the publish
        ' panel's top while keeping its bottom edge, so it grows. For example, top 300 and bottom
        ' 500 with the publish panel at 200 gives top 200 and height 300.
        If Me.IsOldEncoder Then
            Me.pgeG1Settings.Tab.Selected = True
            Me.pnlSecurityPublish.Visible = False
            Me.pnlSecurityStream.Visible = False

            Dim prevBottom As Integer = Me.pnlRouting.Bottom
            ' The original top is captured only on the first move, so loading another older
            ' encoder does not overwrite it with the already moved position.
            If mRoutingPanelTop < 0 Then mRoutingPanelTop = Me.pnlRouting.Top
            Me.pnlRouting.Top = Me.pnlSecurityPublish.Top
            Me.pnlRouting.Height = prevBottom - Me.pnlRouting.Top
        Else
            Me.pgeG2Settings.Tab.Selected = True
            Me.pnlSecurityPublish.Visible = True
            Me.pnlSecurityStream.Visible = True
            ' Restores the saved top with the bottom edge kept, shrinking the panel back; nothing
            ' happens if it was never moved.
            If mRoutingPanelTop >= 0 Then
                Dim prevBottom As Integer = Me.pnlRouting.Bottom
                Me.pnlRouting.Top = mRoutingPanelTop
                Me.pnlRouting.Height = prevBottom - Me.pnlRouting.Top
            End If
        End If

        Me.rdoSecurityPublic.Checked = Record.AutoPublish
        Me.rdoSecurityPrivate.Checked = Not Record.AutoPublish

        ' LiveStream takes precedence, so a live-streaming replicator shows as publicly available,
        ' not private.
        If Record.Abilities.LiveStream Then
            Me.rdoAvailablePublic.Checked = True
        ElseIf Record.Abilities.IsReplicator Then
            Me.rdoAvailablePrivate.Checked = True
        Else
            Me.rdoNoLiveStream.Checked = True
        End If

        Me.rdoAudioLevelOn.Checked = Record.NormalizeAudio
        Me.rdoAudioLevelOff.Checked = Not Record.NormalizeAudio
        ' The list is "Default" then 0.0 to 10.0. A fractional stored gain is inserted just after
        ' its whole-number entry, so 3.5 lands between "3.0" and "4.0"; a whole-number gain
        ' matches an existing entry and adds nothing.
        cboAudioGain.Items.Clear()
        cboAudioGain.Items.Add("Default")

        For gain = 0 To 10
            cboAudioGain.Items.Add(gain & ".0")
            If Record.AudioGainLevel.HasValue AndAlso Record.AudioGainLevel > gain AndAlso Record.AudioGainLevel < gain + 1 Then
                cboAudioGain.Items.Add(Record.AudioGainLevel.Value.ToString("0.0"))
            End If

        Next

        If Record.AudioGainLevel IsNot Nothing Then
            cboAudioGain.Text = Record.AudioGainLevel.Value.ToString("0.0")
        Else
            cboAudioGain.Text = "Default"
        End If


    End Sub

    ''' <summary>
    ''' Selects the stored device by exact text. A null, empty or "(default)" value in any case, or
    ''' a name not in the list, selects the blank item, or index 0 when there is none. comps is only
    ''' checked for null.
    ''' </summary>
    Public Sub SetAVComboBoxItem(cbo As GarnoDor.Controls.ComboTextBox, comps As List(Of ElteVia.G3Component), dbStr As String)
        If cbo Is Nothing OrElse comps Is Nothing Then Return
        Dim idx = -1
        If Not String.IsNullOrEmpty(dbStr) AndAlso dbStr.ToLower <> "(default)" Then
            idx = cbo.FindStringExact(dbStr)
        End If

        If idx < 0 Then
            idx = cbo.FindStringExact("")
            If idx < 0 Then idx = 0
        End If

        cbo.SelectedIndex = idx
    End Sub

    ''' <summary>
    ''' An empty record that is not being created as an old encoder counts as a newer one; otherwise
    ''' the record's IsG2Encoder flag decides.
    ''' </summary>
    Private Function IsOldEncoder() As Boolean
        If IWithIDExtensions.IsNullOrEmpty(Record) AndAlso CreateOldEncoder = False Then
            Return False
        End If
        Return Not Record.IsG2Encoder
    End Function

    ''' <summary>
    ''' Same empty-record guard as IsOldEncoder, then compares the record's version with the minimum
    ''' G3 version.
    ''' </summary>
    Private Function IsG3Encoder() As Boolean
        If IWithIDExtensions.IsNullOrEmpty(Record) AndAlso CreateOldEncoder = False Then
            Return False
        End If

        Return Record.Version.ToSystemVersion >= CMinG3Version
    End Function

    ''' <summary>
    ''' Offers to save first; Cancel from validation, the prompt or a failed save keeps the current
    ''' record open. An ID of 0 creates a new record.
    ''' </summary>
    Public Sub OpenRecord(MediaEncoderID As Integer)

        If SaveRecord(True) = MsgBoxResult.Cancel Then
            Return
        End If

        DirectCast(dsMain, DB_1_0).MediaEncoder.Clear()
        mDefaults = SettingsService.GetGlobalSettings()


        If MediaEncoderID <> 0 Then
            mRecord = New ChangeTracked(Of ElteVia.PresentationModels.MediaEncoderModels.EncoderDetailModel)(EncoderService.GetDetails(MediaEncoderID))
        Else
            mRecord = New ChangeTracked(Of ElteVia.PresentationModels.MediaEncoderModels.EncoderDetailModel)(EncoderService.CreateNewRecord(CreateOldEncoder))
        End If

        ' mRecord must be replaced before these refreshes, and mEncoderList must be fetched before
        ' RefreshReplicatorDropdown, which reads it.
        RefreshRoutingGrid()
        mEncoderList = EncoderService.GetList()
        RefreshReplicatorDropdown()

        ' Device combos get the distinct stored values from the cache, then the comma-separated
        ' lists from two service settings are added without duplicates.
        InfragisticsUtil.TableToValueList(cboVideoDevice.ValueList.ValueListItems, DirectCast(Main.Data.Cache, DB_1_0).MediaEncoder.DefaultVideoDeviceColumn, "DefaultVideoDevice", "DefaultVideoDevice is not null", "DefaultVideoDevice", Nothing, False, True)
        InfragisticsUtil.TableToValueList(cboAudioDevice.ValueList.ValueListItems, DirectCast(Main.Data.Cache, DB_1_0).MediaEncoder.DefaultAudioDeviceColumn, "DefaultAudioDevice", "DefaultAudioDevice is not null", "DefaultAudioDevice", Nothing, False, True)
        ' Any exception here is swallowed; one from the video setting also skips the audio
        ' setting.
        Try
            Dim result As ServiceSettingRow = Util.FindRow(DirectCast(Main.Data.Cache, DB_1_0).ServiceSetting, "SettingName = 'DefaultMediaTraqVideoDevices'", Nothing, DataViewRowState.CurrentRows)

            For Each v In result.SettingValue.Split(",")
                InfragisticsUtil.AddDistinct(Me.cboVideoDevice.ValueList, v, v)
            Next

            result = Util.FindRow(DirectCast(Main.Data.Cache, DB_1_0).ServiceSetting, "SettingName = 'DefaultMediaTraqAudioDevices'", Nothing, DataViewRowState.CurrentRows)

            For Each v In result.SettingValue.Split(",")
                InfragisticsUtil.AddDistinct(Me.cboAudioDevice.ValueList, v, v)
            Next


        Catch ex As Exception

        End Try
        ' LoadFields runs last so a G3 encoder's own device lists replace the ones built above.
        LoadFields()

    End Sub

    ''' <summary>
    ''' Lists every replicator plus this encoder when it appears in the encoder list, even if it is
    ''' not a replicator, as ID and name items in the grid's "Replicators" value list.
    ''' </summary>
    Private Sub RefreshReplicatorDropdown()
        Dim reps As New List(Of ElteVia.PresentationModels.MediaEncoderModels.EncoderSummaryView)
        reps.AddRange(mEncoderList.Where(Function(e) e.Abilities.IsReplicator))

        If Not reps.Any(Function(e) e.ID = Record.ID) Then
            Dim thisEncSum = Me.mEncoderList.FirstOrDefault(Function(e) e.ID = Record.ID)
            If thisEncSum IsNot Nothing Then
                reps.Add(thisEncSum)
            End If
        End If

        Dim vals = Me.gridMediaRouting.DisplayLayout.ValueLists("Replicators").ValueListItems
        vals.Clear()

        vals.AddRange(reps.Select(Function(rep) New ValueListItem(rep.ID, rep.Name)).ToArray())
    End Sub

    ''' <summary>
    ''' Returns No when there is nothing to save (no record or read-only), Cancel on failed
    ''' validation, a declined prompt or a service error, and Yes when saved or unchanged.
    ''' restartStream holds the 24x7 flag as it was before the controls are copied in.
    ''' </summary>
    Public Function SaveRecord(Prompt As Boolean) As MsgBoxResult

        Dim restartStream As Boolean = Record IsNot Nothing AndAlso Record.Abilities.CanStream24x7


        If Record Is Nothing OrElse [ReadOnly] Then Return MsgBoxResult.No
        If ValidateAll() = False Then Return MsgBoxResult.Cancel

        Record.Name = txtMediaEncoderName.Text
        Record.NetworkInfo.NetworkName = Util.NullIfEmpty(txtNetworkName.Text)
        If txtBroadcastPort.IsEmpty Then
            Record.NetworkInfo.BroadcastPort = 0
        Else
            Record.NetworkInfo.BroadcastPort = CInt(txtBroadcastPort.ValueInt32)
        End If
        Record.NetworkInfo.BroadcastURL = Util.NullIfEmpty(txtBroadcastURL.Text)
        Record.NetworkInfo.DirectURL = Util.NullIfEmpty(txtEncoderURL.Text)

        ' Publishing is automatic for public security, and also when the encoder is available
        ' privately.
        Record.AutoPublish = (Me.rdoSecurityPublic.Checked OrElse Me.rdoAvailablePrivate.Checked)
        Record.Abilities.LiveStream = rdoAvailablePublic.Checked

        If cboSupportAlert.Value = "No Alert" Then
            Record.SupportAlert = Nothing
        ElseIf cboSupportAlert.Value = "Always On" Then
            Record.SupportAlert = 99999
        Else
            Record.SupportAlert = CInt(cboSupportAlert.Value)
        End If

        Record.Abilities.IsEncoder = Me.chkUsageEncoder.Checked
        Record.Abilities.IsReplicator = Me.chkUsageReplicator.Checked
        Record.Abilities.IsVault = Me.chkUsageVault.Checked
        Record.Inactive = chkInactive.Checked

        Record.Abilities.CanStream24x7 = Me.chk24x7.Checked


        ' The channel name is written only with 24x7 on; text matching the global default
        ' (case-insensitive) is stored as Nothing.
        If Me.chk24x7.Checked Then
            If txtChannelName.Text = mDefaults.DefaultChannelName Then
                Record.ChannelName = Nothing
            Else
                Record.ChannelName = txtChannelName.Text
            End If
        End If

        Record.Preset = CInt(Me.cboEncoderPreset.Value)
        Record.DefaultVideoDevice = Util.NullIfEmpty(Me.cboVideoDevice.Value)
        Record.DefaultAudioDevice = Util.NullIfEmpty(Me.cboAudioDevice.Value)
        Record.NormalizeAudio = rdoAudioLevelOn.Checked
        If cboAudioGain.Text = "Default" Then
            Record.AudioGainLevel = Nothing
        Else
            Record.AudioGainLevel = CDec(cboAudioGain.Text)
        End If


        ' Unchanged records return Yes without prompting or calling the service.
        If mRecord.HasChanges = False Then Return MsgBoxResult.Yes

        Dim Result = StandardUtil.PromptSave("Media Encoder Record", Prompt)

        If Result <> MsgBoxResult.Yes Then Return Result

        ' Validation runs again after the prompt has been answered.
        If ValidateAll() = False Then Return MsgBoxResult.Cancel

        Try
            ' The service's returned model becomes the new tracked record, so later change checks
            ' start from the saved state.
            mRecord = New ChangeTracked(Of ElteVia.PresentationModels.MediaEncoderModels.EncoderDetailModel)(EncoderService.UpdateEncoder(Record))

            LoadFields()
            StandardUtil.PlaySound(ApplicationSound.Success)

            ' The stream is stopped when 24x7 went from on to off and started when it went from
            ' off to on; an unchanged flag touches neither.
            If restartStream AndAlso Record.Abilities.CanStream24x7 = False Then
                Main.App.EncoderRemoteControl.Stop24x7Stream(Record.ID)
            ElseIf restartStream = False AndAlso Record.Abilities.CanStream24x7 Then
                Main.App.EncoderRemoteControl.Start24x7Stream(Record.ID)
            End If
            Main.App.EncoderRemoteControl.ReloadData()
            ' The lists show the data cache's encoders, which the service call leaves as they were.
            Main.Data.MediaEncoderGet(Record.ID)

        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Media Encoder")
            ' Cancel tells OpenRecord not to switch away from the unsaved record.
            Return MsgBoxResult.Cancel
        End Try

        Return MsgBoxResult.Yes

    End Function

    Private Sub frmMediaEncoder_Fill_Panel_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs)

    End Sub

    ''' <summary>
    ''' At least one of the three usages must be ticked.
    ''' </summary>
    Private Sub chkUsageEncoder_Validate(sender As Object, e As GarnoDor.Controls.FormValidationEventArgs) Handles chkUsageEncoder.Validate
        If Not chkUsageEncoder.Checked AndAlso Not chkUsageReplicator.Checked AndAlso Not chkUsageVault.Checked Then
            e.SetError("You must select at least one usage")
            e.Valid = False
        End If
    End Sub

    ''' <summary>
    ''' Ticking replicator reactivates the auto-detected route or creates one; unticking removes it
    ''' when it is unsaved, otherwise marks it inactive. The grid is refreshed afterwards.
    ''' </summary>
    Private Sub chkUsageReplicator_CheckedChanged(sender As Object, e As EventArgs) Handles chkUsageReplicator.CheckedChanged
        SyncSecurityControls(False)
        RefreshReplicatorDropdown()
        Dim autoDetected = GetAutoDetectedRouting()
        If chkUsageReplicator.Checked Then
            If autoDetected Is Nothing Then
                CreateAutoDetectedRouting()
            Else
                autoDetected.Inactive = False
            End If

        ElseIf autoDetected IsNot Nothing Then
            If IWithIDExtensions.IsNullOrEmpty(autoDetected) Then
                Record.Routing.Remove(autoDetected)
            Else
                autoDetected.Inactive = True
            End If
        End If

        RefreshRoutingGrid()
    End Sub

    Private Function GetAutoDetectedRouting() As ElteVia.PresentationModels.MediaEncoderModels.MediaRoutingDetail
        Return Record.Routing.FirstOrDefault(Function(r) r.AutoDetected)
    End Function

    ''' <summary>
    ''' No route is created when the public IP is missing or the record is unsaved. If any route has
    ''' priority 1, every route's priority rises by one, so 1 and 2 become 2 and 3. The caller
    ''' ignores the returned route.
    ''' </summary>
    Private Function CreateAutoDetectedRouting() As ElteVia.PresentationModels.MediaEncoderModels.MediaRoutingDetail
        If Util.IsNullOrEmpty(Record.NetworkInfo.PublicIP) Then
            Return Nothing
        ElseIf IWithIDExtensions.IsNullOrEmpty(Record) Then
            Return Nothing
        ElseIf Record.Routing.Any(Function(r) r.Priority = 1) Then
            For Each r In Record.Routing
                r.Priority += 1
            Next

        End If
        Dim detectedRoute As New ElteVia.PresentationModels.MediaEncoderModels.MediaRoutingDetail(Record)
        Record.Routing.Add(detectedRoute)
        Return detectedRoute
    End Function
    ''' <summary>
    ''' Any of the five security radios resyncs the security controls with True; the replicator
    ''' handler passes False.
    ''' </summary>
    Private Sub SecurityOptionChanged(sender As Object, e As EventArgs) Handles rdoNoLiveStream.CheckedChanged, rdoAvailablePrivate.CheckedChanged, rdoAvailablePublic.CheckedChanged, rdoSecurityPrivate.CheckedChanged, rdoSecurityPublic.CheckedChanged
        SyncSecurityControls(True)
    End Sub

End Class
