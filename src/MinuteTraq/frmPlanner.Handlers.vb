Partial Public Class frmPlanner

    ' The designer builds these two buttons; their Click handlers need them declared WithEvents.
    Friend WithEvents cmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdRefresh As Infragistics.Win.Misc.UltraButton

    Public Sub New()
        MyBase.New()
        ' The designer file builds the controls; nothing else calls it.
        InitializeComponent()
    End Sub

End Class
