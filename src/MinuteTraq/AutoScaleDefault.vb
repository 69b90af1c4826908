' Records a control's location, size and font size at the moment it is constructed.
Imports System.Windows.Forms

Friend Class AutoScaleDefault
    Public Rect As Rectangle
    Public FontSize As Single

    Public Sub New(ByVal oControl As Control)
        Rect = New Rectangle(oControl.Location, oControl.Size)
        FontSize = oControl.Font.Size
    End Sub
End Class
