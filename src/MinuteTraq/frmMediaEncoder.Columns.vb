' Drives part of the encoder editing form: it keeps the security and availability choices
' consistent, edits and checks the media routing list of Record through a grid, checks the audio
' gain entry, and ties the channel name box to the 24x7 checkbox. The grid shows a Destination
' column that InitializeRow fills from each routing detail and AfterCellUpdate writes back, while
' BeforeCellUpdate saves the old text first. Grid rows are matched to details only through their
' ID cell, so each detail needs its own ID. The channel name box treats the default channel name
' as greyed placeholder text.
Option Compare Text
Option Explicit On
Option Strict On

Imports MinuteTraq.Main.App
Imports MinuteTraq.MTCUtil
Imports System.Text.RegularExpressions
Imports MinuteTraqMisc
Imports M2Common.Util
Imports ElteVia
Imports ElteVia.PresentationModels
Imports ElteVia.PresentationModels.MediaEncoderModels

Partial Public Class frmMediaEncoder
    Inherits GarnoDor.Controls.Form

    Friend WithEvents tipMain As Infragistics.Win.UltraWinToolTip.UltraToolTipManager

    ''' <summary>
    ''' Change-tracked encoder being edited; RefreshG3DDevicesButton_Click reads its ID, so it must
    ''' be set before that button is used.
    ''' </summary>
    Private mRecord As ChangeTracked(Of EncoderDetailModel)
    ''' <summary>
    ''' Supplies DefaultChannelName, which the channel name handlers read, so it must be set before
    ''' those controls raise events.
    ''' </summary>
    Private mDefaults As ServiceSettings


#Region " Security "
    ''' <summary>
    ''' Rewrites the bold part of each availability label to name the audience from the security
    ''' radio buttons. Then it keeps the replicator checkbox and the availability radio buttons in
    ''' step: when fRadioButtonsChanged is True the radio buttons set the checkbox, otherwise the
    ''' checkbox moves the radio selection. rdoAvailablePublic changes nothing in either direction.
    ''' </summary>
    Private Sub SyncSecurityControls(fRadioButtonsChanged As Boolean)
        Dim sSecurity = IifT(Me.rdoSecurityPublic.Checked, "Anyone", "Internal Staff")

        ' update the descriptions to change which security label applies.
        For Each oc In {lblSecurity3, lblSecurity4, lblSecurity5}
            If Not Empty(oc.Value) Then
                ' The greedy pattern replaces everything from the first <b> to the last </b>; with
                ' rdoSecurityPublic checked, "<b>Internal Staff</b>" becomes "<b>Anyone</b>".
                oc.Value = Regex.Replace(oc.Value.ToString, "<b>.*</b>", "<b>" & sSecurity & "</b>")
            End If
        Next
        ' Handle the side effects.
        If fRadioButtonsChanged Then
            If rdoAvailablePrivate.Checked Then chkUsageReplicator.Checked = True
            If rdoNoLiveStream.Checked Then chkUsageReplicator.Checked = False
        Else
            ' Checking the replicator while No Live Stream is selected moves to private
            ' availability, and unchecking it while private is selected moves back to No Live
            ' Stream.
            If chkUsageReplicator.Checked AndAlso rdoNoLiveStream.Checked Then rdoAvailablePrivate.Checked = True
            If Not chkUsageReplicator.Checked AndAlso rdoAvailablePrivate.Checked Then
                rdoNoLiveStream.Checked = True
            End If
        End If
    End Sub

    ' clicking on one of the 'Change' links should automatically check the radio button
    Private Sub lblSecurity1_LinkClicked(sender As Object, e As EventArgs) Handles lblSecurity1.Click
        rdoSecurityPublic.Checked = True
    End Sub
    Private Sub lblSecurity2_LinkClicked(sender As Object, e As EventArgs) Handles lblSecurity2.Click
        rdoSecurityPrivate.Checked = True
    End Sub
    Private Sub lblSecurity3_LinkClicked(sender As Object, e As EventArgs) Handles lblSecurity3.Click
        rdoAvailablePublic.Checked = True
    End Sub
    Private Sub lblSecurity4_LinkClicked(sender As Object, e As EventArgs) Handles lblSecurity4.Click
        rdoAvailablePrivate.Checked = True
    End Sub
    Private Sub lblSecurity5_LinkClicked(sender As Object, e As EventArgs) Handles lblSecurity5.Click
        rdoNoLiveStream.Checked = True
    End Sub

#End Region

#Region " Media Routing Grid "

    ''' <summary>
    ''' BindingList wraps Record.Routing rather than copying it, so rows added, edited or removed in
    ''' the grid change the same list that the validator and GetRoutingDetail read.
    ''' </summary>
    Private Sub RefreshRoutingGrid()
        Dim sourceList = New System.ComponentModel.BindingList(Of MediaRoutingDetail)(Record.Routing)
        sourceList.AllowNew = True
        sourceList.AllowEdit = True
        sourceList.AllowRemove = True
        ' The data source is cleared first so the grid rebinds to the new list with the fixed add
        ' row already set on its band.
        gridMediaRouting.DataSource = Nothing
        gridMediaRouting.DisplayLayout.Bands(0).Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
        gridMediaRouting.DataSource = sourceList
        MTCUtil.InfragisticsUtil.Grid_ReInitializeAll(gridMediaRouting)
    End Sub

    ''' <summary>
    ''' Destination text saved before an edit, so an edit that leaves the cell empty can fall back
    ''' to it; cleared after each use.
    ''' </summary>
    Private msCellUpdateValue As String

#Region " Column Initialization "

    Private Sub gridMediaRouting_AfterCellUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridMediaRouting.AfterCellUpdate
        Dim detail = GetRoutingDetail(e.Cell.Row)

        If detail IsNot Nothing Then
            If e.Cell.Column.Key = "Destination" Then
                Dim sDestination = e.Cell.Value.ToString
                If Empty(sDestination) Then
                    sDestination = msCellUpdateValue
                End If
                msCellUpdateValue = ""
                ' Validate the text is a number.
                Dim nEncoder As Short
                ' For example "12" becomes DestinationEncoder 12, while "40000" is outside the
                ' Int16 range and is stored as MediaURL with no encoder.
                If Short.TryParse(sDestination, nEncoder) Then
                    detail.MediaURL = Nothing
                    ' Only text that parses as an Int16 is taken as an encoder number.
                    detail.DestinationEncoder = nEncoder
                Else
                    detail.MediaURL = sDestination
                    detail.DestinationEncoder = Nothing
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Newly added rows start as empty details; each one gets the next new ID from Record.Routing
    ''' so later lookups by the ID cell find it, plus this encoder's ID and a server type chosen by
    ''' IsOldEncoder.
    ''' </summary>
    Private Sub gridMediaRouting_AfterRowInsert(sender As Object, e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles gridMediaRouting.AfterRowInsert
        Dim detail = GetRoutingDetail(e.Row)
        If detail.IsNullOrEmpty Then
            detail.ID = Record.Routing.NextNewID
            With detail
                ' CShort throws an OverflowException if the record ID is outside the Int16 range.
                .EncoderID = CShort(Record.ID)

                If IsOldEncoder() Then
                    .MediaServerType = MinuteTraqMisc.Enums.MediaServerType.M2
                Else
                    .MediaServerType = MinuteTraqMisc.Enums.MediaServerType.BroadcastPC
                End If
            End With
        End If
    End Sub

    Private Sub gridMediaRouting_BeforeCellUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles gridMediaRouting.BeforeCellUpdate
        If e.Cell.Column.Key = "Destination" Then
            msCellUpdateValue = CStr(e.Cell.Value)
        End If
    End Sub

    Private Sub CellUpdate(oCell As Infragistics.Win.UltraWinGrid.UltraGridCell)
    End Sub

    ''' <summary>
    ''' Hides every bound column, shows only Priority, Subnet, Mask and Inactive, and inserts the
    ''' Destination column directly after Mask with its choices taken from the "Replicators" value
    ''' list. An exception at any step, such as a missing column key, is caught and the remaining
    ''' steps are skipped.
    ''' </summary>
    Private Sub gridMediaRouting_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridMediaRouting.InitializeLayout
        Try
            Dim oColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim lastMaskIndex As Integer
            For Each col As Infragistics.Win.UltraWinGrid.UltraGridColumn In gridMediaRouting.DisplayLayout.Bands(0).Columns
                col.Hidden = True
            Next
            With gridMediaRouting.DisplayLayout.Bands(0)
                .Columns("Priority").Hidden = False
                .Columns("Priority").MaxWidth = 64
                .Columns("Subnet").Hidden = False
                .Columns("Mask").Hidden = False

                lastMaskIndex = .Columns("Mask").Index

                oColumn = .Columns.Insert(lastMaskIndex + 1, "Destination")
                oColumn.ValueList = gridMediaRouting.DisplayLayout.ValueLists("Replicators")
                oColumn.Hidden = False
                .Columns("Inactive").Hidden = False
                .Columns("Inactive").MaxWidth = 64
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads the row's ID cell and returns the first routing detail with that ID, or Nothing when
    ''' none matches, which is why the row handlers check for Nothing.
    ''' </summary>
    Private Function GetRoutingDetail(row As Infragistics.Win.UltraWinGrid.UltraGridRow) As MediaRoutingDetail
        Dim routingDetail_ID = CInt(row.Cells("ID").Value)
        Return Record.Routing.FirstOrDefault(Function(r) r.ID = routingDetail_ID)
    End Function

    Private Sub gridMediaRouting_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridMediaRouting.InitializeRow
        Dim detail = GetRoutingDetail(e.Row)
        If detail IsNot Nothing Then
            ' An encoder number takes precedence over a URL; a detail with neither shows an empty
            ' Destination.
            If detail.DestinationEncoder.HasValue Then
                e.Row.Cells("Destination").Value = detail.DestinationEncoder.Value
            ElseIf NotNullOrEmpty(detail.MediaURL) Then
                e.Row.Cells("Destination").Value = detail.MediaURL
            Else
                e.Row.Cells("Destination").Value = ""
            End If

            ' Auto-detected routes keep their Subnet and Destination: those cells are disabled and
            ' shaded so they cannot be edited.
            If detail.AutoDetected Then
                e.Row.Cells("Subnet").Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                e.Row.Cells("Destination").Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                Dim cr As Color = Color.FromArgb(230, 230, 240)
                e.Row.Cells("Subnet").Appearance.BackColor = cr
                e.Row.Cells("Destination").Appearance.BackColor = cr
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Checks each routing detail in order. Subnet and Mask errors do not stop the loop, but a
    ''' missing Priority or Destination exits at once, skipping later details and the duplicate
    ''' check. Mask accepts a dotted address or a plain number such as "24".
    ''' </summary>
    Private Sub gridMediaRouting_Validate(sender As Object, e As GarnoDor.Controls.FormValidationEventArgs) Handles gridMediaRouting.Validate
        For Each detail In Record.Routing
            If IsNullOrEmptyOrWhitespace(detail.Subnet) Then
                e.SetError("Subnet is a Required Field")
            ElseIf Not IsValidIPAddress(detail.Subnet) Then
                e.SetError("Subnet must be a valid IP Address (192.168.1.1)")
            End If
            If IsNullOrEmptyOrWhitespace(detail.Mask) Then
                e.SetError("Mask is a Required Field")
            ElseIf Not IsValidIPAddress(detail.Mask) AndAlso Not IsNumeric(detail.Mask) Then
                e.SetError("Mask must be a valid IP Address (255.255.255.0) or CIDR #")
            End If
            ' Zero or a negative value is treated as not filled in.
            If detail.Priority <= 0 Then
                e.SetError("Priority must be filled in.")
                Exit Sub
            End If
            If IsNullOrEmptyOrWhitespace(detail.MediaURL) AndAlso Not detail.DestinationEncoder.HasValue Then
                e.SetError("Destination must be filled in.")
                Exit Sub
            End If
        Next
        ' Priorities only need to be unique within one media server type. Priorities 1, 2 and 2
        ' under the same type give 2 distinct values out of 3 and fail, while the same number
        ' under two different types passes.
        For Each m3MediaServerType In Record.Routing.GroupBy(Function(r) r.MediaServerType)
            Dim aryPriorities = m3MediaServerType.Select(Function(r) r.Priority).ToArray
            If aryPriorities.Distinct.Count < aryPriorities.Length Then
                e.SetError("A Priority # can not be used more than once.")
                Exit Sub
            End If
        Next m3MediaServerType
    End Sub
#End Region

#Region " Audio and Video Device Loading "

    ''' <summary>
    ''' "Default" is accepted as it stands, and because of Option Compare Text so is "default". Any
    ''' other text must parse as a decimal from 0 to 10 inclusive: "10" passes, while "10.5" and
    ''' "-1" fail.
    ''' </summary>
    Private Sub cboAudioGain_Validate(sender As Object, e As GarnoDor.Controls.FormValidationEventArgs) Handles cboAudioGain.Validate
        If Not cboAudioGain.Text = "Default" Then
            Dim dGain As Decimal
            If Not Decimal.TryParse(cboAudioGain.Text, dGain) OrElse dGain < 0 OrElse dGain > 10 Then
                e.SetError("Audio Gain must be a number between 0.0 and 10.0")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gives the levelling label and both levelling radio buttons the same tooltip, and the gain
    ''' label and combo box another.
    ''' </summary>
    Private Sub frmMediaEncoder_Load(sender As Object, e As EventArgs)
        Dim audioLevelingDescription = "Audio leveling boosts low volume content and evens out volume level fluctuations."
        Dim audioGainDescription = "Adjust the encode/output volume"
        InfragisticsUtil.SetToolTip(tipMain, lblAudioLevelling, "Audio Levelling", audioLevelingDescription, Infragistics.Win.ToolTipImage.Default)
        InfragisticsUtil.SetToolTip(tipMain, rdoAudioLevelOff, "Audio Levelling", audioLevelingDescription, Infragistics.Win.ToolTipImage.Default)
        InfragisticsUtil.SetToolTip(tipMain, rdoAudioLevelOn, "Audio Levelling", audioLevelingDescription, Infragistics.Win.ToolTipImage.Default)
        InfragisticsUtil.SetToolTip(tipMain, lblAudioGain, "Audio Gain", audioGainDescription, Infragistics.Win.ToolTipImage.Default)
        InfragisticsUtil.SetToolTip(tipMain, cboAudioGain, "Audio Gain", audioGainDescription, Infragistics.Win.ToolTipImage.Default)
    End Sub

#End Region

#Region " Channel Name Textbox "

    ''' <summary>
    ''' Static reentry blocks recursion, because setting txtChannelName.Text raises TextChanged,
    ''' which calls back in here. Static sChannelName keeps the typed name while 24x7 is unchecked.
    ''' For example, "Council" is saved and the box is cleared and disabled; checking 24x7 again
    ''' restores "Council".
    ''' </summary>
    Private Sub RefreshChannelNameTextbox()
        Static reentry As Boolean = False
        Static sChannelName As String
        If reentry Then Exit Sub

        Try
            reentry = True

            ' Exit Sub inside Try still runs Finally, so reentry is always reset.
            If Record Is Nothing Then Exit Sub

            If Not chk24x7.Checked Then
                txtChannelName.Enabled = False
                sChannelName = txtChannelName.Text
                txtChannelName.Text = ""
                Exit Sub
            End If

            txtChannelName.Enabled = True
            If NotNullOrEmpty(sChannelName) Then
                txtChannelName.Text = sChannelName
                sChannelName = Nothing
            End If
            ' Text equal to the default name is styled as a dark grey italic placeholder. Option
            ' Compare Text makes this match ignore case.
            If txtChannelName.Text = mDefaults.DefaultChannelName Then
                txtChannelName.Appearance.ForeColor = Color.DarkGray
                txtChannelName.Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True
            Else
                txtChannelName.Appearance.ForeColor = Color.Black
                txtChannelName.Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.False
            End If
        Finally
            reentry = False
        End Try
    End Sub

    Private Sub txtChannelName_TextChanged(sender As Object, e As EventArgs) Handles txtChannelName.TextChanged
        RefreshChannelNameTextbox()
    End Sub

    Private Sub chk24x7_CheckedChanged(sender As Object, e As EventArgs) Handles chk24x7.CheckedChanged
        RefreshChannelNameTextbox()
    End Sub

    ''' <summary>
    ''' On Click or Enter the placeholder is cleared so the user types into an empty box, and Leave
    ''' puts the default back if the box is left empty.
    ''' </summary>
    Private Sub txtChannelName_Click(sender As Object, e As EventArgs) Handles txtChannelName.Click, txtChannelName.Enter
        If txtChannelName.Text = mDefaults.DefaultChannelName Then
            txtChannelName.Text = ""
        End If
    End Sub

    Private Sub txtChannelName_Leave(sender As Object, e As EventArgs) Handles txtChannelName.Leave
        If IsNullOrEmpty(txtChannelName.Text) Then
            txtChannelName.Text = mDefaults.DefaultChannelName
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Asks the encoder remote control to refresh the device list for the encoder held in mRecord.
    ''' </summary>
    Private Sub RefreshG3DDevicesButton_Click(sender As Object, e As EventArgs) Handles RefreshG3DDevicesButton.Click
        Main.App.EncoderRemoteControl.RefreshEncoderDevices(mRecord.Value.ID)
    End Sub

End Class
