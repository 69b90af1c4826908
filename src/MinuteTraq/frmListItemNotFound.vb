''' <summary>
''' Asked when the text typed into a list box matches no item of the list (MinuteTraqApp.OpenListItemNotFound).
''' The dialog result is read as a ListItemNotFoundResult: Set Up (No = Setup) opens the list's editor
''' for a new item, Try Again (Cancel) goes back to the list box.
''' </summary>
Public Class frmListItemNotFound

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Sub New(ByVal ListName As String, ByVal EnteredText As String)
        Me.New()
        Me.Text = ListName & " Not Found"
        lblMessage.Text = """" & EnteredText & """ is not in the " & ListName & " list." & vbNewLine & vbNewLine & _
            "Press Set Up to add it to the list, or Try Again to enter another " & ListName & "."
    End Sub

End Class
