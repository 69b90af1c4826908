Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels

''' <summary>
''' Starting and stopping the selected media encoder from the main window's encoder panel:
''' ShowForStart asks what to record (a meeting or a media event), the profile and whether to
''' start paused; ShowForStop confirms the stop; ShowStopPrompt offers the stop when the minutes
''' maker of the meeting being recorded closes.
''' </summary>
Public Class frmMediaEncoderPopup

    ''' <summary>
    ''' The trim dates that mean "no trim" to the encoder (the unset date of EncoderRemoteControlHelper).
    ''' </summary>
    Private Shared ReadOnly CNoTrim As Date = New Date(1, 1, 2)

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Shared Sub ShowForStart()
        Dim oControl As IEncoderRemoteControl = Main.App.EncoderRemoteControl
        If oControl Is Nothing OrElse oControl.CurrentEncoder Is Nothing Then
            MsgBox("Select a media encoder first.", MsgBoxStyle.Exclamation, "Start Recording")
            Return
        End If
        Using f As New frmMediaEncoderPopup
            f.Text = "Start Recording"
            f.optMeeting.Checked = True
            oControl.PopulateMeetingsAndEventsList(f.cboMeetingOrEvent, True)
            oControl.PopulateProfileDropdown(f.cboProfile, CInt(MediaEncoderPreset.Standard), False)
            If f.ShowDialog() <> DialogResult.OK Then Return
            Dim sValue As String = Util.Ne(f.cboMeetingOrEvent.SelectedValue, String.Empty).ToString()
            If sValue.Length < 2 Then Return
            Dim oLookup As New TypedLookup(CLng(sValue.Substring(1)), If(sValue.StartsWith("E"), M2Table.MediaEvent, M2Table.Meeting))
            Try
                oControl.StartMediaEncoder(oLookup, f.chkStartPaused.Checked, CType(f.cboProfile.SelectedValue, MediaEncoderPreset))
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Performing the Command")
            End Try
        End Using
    End Sub

    Public Shared Sub ShowForStop()
        Dim oControl As IEncoderRemoteControl = Main.App.EncoderRemoteControl
        If oControl Is Nothing OrElse oControl.CurrentEncoder Is Nothing Then Return
        If MsgBox("Stop recording on " & oControl.CurrentEncoder.Name & "?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Stop Recording") <> MsgBoxResult.Yes Then Return
        oControl.StopMediaEncoder(CNoTrim, CNoTrim)
    End Sub

    Public Shared Sub ShowStopPrompt()
        If MsgBox("The encoder is still recording the meeting whose minutes were closed." & vbNewLine & "Stop recording now?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Recording") <> MsgBoxResult.Yes Then Return
        Dim oControl As IEncoderRemoteControl = Main.App.EncoderRemoteControl
        If oControl IsNot Nothing Then oControl.StopMediaEncoder(CNoTrim, CNoTrim)
    End Sub

    Private Sub opt_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optMeeting.CheckedChanged, optEvent.CheckedChanged
        If Not CType(sender, RadioButton).Checked OrElse Main.App.EncoderRemoteControl Is Nothing Then Return
        Main.App.EncoderRemoteControl.PopulateMeetingsAndEventsList(cboMeetingOrEvent, optMeeting.Checked)
    End Sub
End Class
