''' <summary>
''' The voter's settings for importing the agency's meetings (EBConfig, used by EBMeetings). An
''' agency not yet set is offered as the one the voter last connected to.
''' </summary>
Public Class frmEBSettings

    Public Sub New(ByVal sAgencyName As String)
        InitializeComponent()

        Dim oConfig As EBConfig = EBConfig.Instance
        txtAgency.Text = If(M2Common.Util.Empty(oConfig.Agency), sAgencyName, oConfig.Agency)
        txtRequestUrl.Text = oConfig.RequestUrl
        txtRunTimes.Text = oConfig.RunTimesPerDay
        numLookAheadDays.Value = Math.Min(numLookAheadDays.Maximum, Math.Max(0, oConfig.LookAheadDays))
        numLookBackDays.Value = Math.Min(numLookBackDays.Maximum, Math.Max(0, oConfig.LookBackDaysForDelete))
        numWebTimeout.Value = Math.Min(numWebTimeout.Maximum, Math.Max(0, oConfig.WebTimeout \ 1000))
    End Sub

    ''' <summary>
    ''' Saves the settings when every run time reads as a time of day, and reschedules the
    ''' import.
    ''' </summary>
    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Dim sRunTimes As String = txtRunTimes.Text.Trim()
        For Each sTime As String In sRunTimes.Split(","c)
            Dim ts As TimeSpan
            If Not TimeSpan.TryParse(sTime.Trim(), ts) Then
                MsgBox("'" & sTime.Trim() & "' is not a time of day.", MsgBoxStyle.Exclamation, Text)
                txtRunTimes.Focus()
                Exit Sub
            End If
        Next

        Dim oConfig As EBConfig = EBConfig.Instance
        oConfig.Agency = txtAgency.Text.Trim()
        oConfig.RequestUrl = txtRequestUrl.Text.Trim()
        oConfig.RunTimesPerDay = sRunTimes
        oConfig.LookAheadDays = CInt(numLookAheadDays.Value)
        oConfig.LookBackDaysForDelete = CInt(numLookBackDays.Value)
        oConfig.WebTimeout = CInt(numWebTimeout.Value) * 1000
        oConfig.Save()

        EBMeetings.StartTimer()
        DialogResult = DialogResult.OK
    End Sub

End Class
