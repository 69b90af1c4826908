Option Compare Text

Imports M2Common
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' The signed-in user's own options (Tools > User Settings, Main.App.OpenUserSettings): the
''' MinuteTraqApp user options the program reads, saved with Main.App.SaveUserOptions on OK.
''' </summary>
Public Class frmUserSettings

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        txtMRUMaxCount.ValueInt32 = Main.App.MRUMaxCount
        txtWorkFileRetention.ValueInt32 = Main.App.WorkFileRetention
        txtPlannerWarningDays.ValueInt32 = Main.App.PlannerWarningDays
        txtPlannerCriticalDays.ValueInt32 = Main.App.PlannerCriticalDays
        chkAutoBackupEnabled.Checked = Main.App.AutoBackupEnabled
        chkAudioFeedbackEnabled.Checked = Main.App.AudioFeedbackEnabled
        chkEditOptionDisableProperCasing.Checked = Main.App.EditOptionDisableProperCasing
        chkPDFPrintingAlwaysProcessPDFs.Checked = Main.App.PDFPrintingAlwaysProcessPDFs
    End Sub

    Private Sub txtCount_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtMRUMaxCount.Validate, txtWorkFileRetention.Validate, txtPlannerWarningDays.Validate, txtPlannerCriticalDays.Validate
        ' Typed text the box has not yet checked on leaving it (a sign alone, "-") is no count.
        Dim oBox As NumberBox = DirectCast(sender, NumberBox)
        If Not oBox.IsEmpty AndAlso Not IsNumeric(oBox.Text) Then e.SetError("This value is not a number.")
    End Sub

    Private Sub txtPlannerCriticalDays_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtPlannerCriticalDays.Validate
        ' The planner warns first and turns critical later, closer to the due date.
        If Not IsNumeric(txtPlannerCriticalDays.Text) OrElse Not IsNumeric(txtPlannerWarningDays.Text) Then Return
        If txtPlannerCriticalDays.ValueInt32 > txtPlannerWarningDays.ValueInt32 Then
            e.SetError("The critical days must not be more than the warning days.")
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If Not ValidateAll(True) Then
            Return
        End If

        ' An empty box keeps the option it had.
        If Not txtMRUMaxCount.IsEmpty Then Main.App.MRUMaxCount = txtMRUMaxCount.ValueInt32
        If Not txtWorkFileRetention.IsEmpty Then Main.App.WorkFileRetention = txtWorkFileRetention.ValueInt32
        If Not txtPlannerWarningDays.IsEmpty Then Main.App.PlannerWarningDays = txtPlannerWarningDays.ValueInt32
        If Not txtPlannerCriticalDays.IsEmpty Then Main.App.PlannerCriticalDays = txtPlannerCriticalDays.ValueInt32
        Main.App.AutoBackupEnabled = chkAutoBackupEnabled.Checked
        Main.App.AudioFeedbackEnabled = chkAudioFeedbackEnabled.Checked
        Main.App.EditOptionDisableProperCasing = chkEditOptionDisableProperCasing.Checked
        Main.App.PDFPrintingAlwaysProcessPDFs = chkPDFPrintingAlwaysProcessPDFs.Checked
        Main.App.SaveUserOptions()
        MinuteTraq.GarnoDor.Controls.TextBox.DisableProperCase = Main.App.DisableProperCasingGlobal OrElse Main.App.EditOptionDisableProperCasing
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
