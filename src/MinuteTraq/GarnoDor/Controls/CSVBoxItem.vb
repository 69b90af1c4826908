' Holds one display item: its text and colour, underline kind, style and colour, an attached value
' and index, and two validation flags that both start False. The public constructor chains to the
' private one, so DisplayText is empty before the given text is assigned.
Namespace GarnoDor.Controls
Public Class CSVBoxItem

#Region " Private Data Fields "
    Private mDisplayText As String
#End Region

#Region " Public Properties "
    Public Value As Object
    Public Index As Integer
    Public Validated As Boolean = False
    Public Valid As Boolean = False
    Public TextColor As Color = Color.Black
    Public UnderlineType As UnderlineType = UnderlineType.None
    Public UnderlineStyle As System.Drawing.Drawing2D.DashStyle = Drawing2D.DashStyle.Solid
    Public UnderlineColor As Color = Color.Black

    Public Property DisplayText() As String
        Get
            Return mDisplayText
        End Get
        Set(ByVal value As String)
            mDisplayText = value
        End Set
    End Property
#End Region

#Region " Constructor "
    Private Sub New()
        DisplayText = String.Empty
    End Sub

    ''' <summary>
    ''' This is the only way to create an item from outside the class, so every item starts with
    ''' explicit text and a colour. Other fields keep their defaults until set directly.
    ''' </summary>
    Public Sub New(ByVal DisplayText As String, ByVal TextColor As Color)
        Me.New()
        Me.DisplayText = DisplayText
        Me.TextColor = TextColor
    End Sub
#End Region

End Class
End Namespace
