Partial Class frmMediaEncoder
    Inherits MinuteTraq.GarnoDor.Controls.Form

    Friend WithEvents lblWorkItemDescriptions As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents Label2 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents Label4 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents Label5 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridMediaRouting As MinuteTraq.GarnoDor.Controls.Grid
    Friend WithEvents cboEncoderPreset As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents Label1 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboAudioDevice As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents Label7 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboVideoDevice As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents Label6 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtEncoderURL As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblEncoderURL As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtBroadcastPort As MinuteTraq.GarnoDor.Controls.NumberBox
    Friend WithEvents lblBroadcastPort As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtNetworkName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblNetworkName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtBroadcastURL As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblBroadcastURL As MinuteTraq.GarnoDor.Controls.Label

End Class
