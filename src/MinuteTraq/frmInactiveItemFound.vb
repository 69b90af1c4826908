''' <summary>
''' Asked when the text typed into a list box matches an item that is inactive
''' (MinuteTraqApp.OpenInactiveItemFound). The dialog result is read as an InactiveItemFoundResult:
''' Use Once (Ignore) uses the item here only, Make Active (Retry) makes it active again, Cancel
''' goes back to the list box.
''' </summary>
Public Class frmInactiveItemFound

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Sub New(ByVal ListName As String, ByVal EnteredText As String)
        Me.New()
        Me.Text = "Inactive " & ListName
        lblMessage.Text = """" & EnteredText & """ is an inactive " & ListName & "." & vbNewLine & vbNewLine & _
            "Press Use Once to use it here only, or Make Active to make it available in the list again."
    End Sub

End Class
