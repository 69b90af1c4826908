Namespace EBoardroom
''' <summary>
''' Asks the kiosk for the agency it signs speakers up for (the kiosk builds the server's name
''' from it).
''' </summary>
Public Class AngencyInputDialog

    Public Sub New(ByVal currentAgency As String)
        InitializeComponent()
        txtAgency.Text = currentAgency
    End Sub

    ''' <summary>
    ''' The agency entered, trimmed.
    ''' </summary>
    Public ReadOnly Property AgencyInput As String
        Get
            Return txtAgency.Text.Trim()
        End Get
    End Property

    ''' <summary>
    ''' OK closes the dialog only with an agency entered.
    ''' </summary>
    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        If String.IsNullOrEmpty(AgencyInput) Then
            txtAgency.Focus()
            Exit Sub
        End If
        DialogResult = DialogResult.OK
    End Sub

End Class
End Namespace
