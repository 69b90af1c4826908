' Which edges the attachment watermark's inch values are measured from, read from the agency's
' alignment setting ("Top Left", "Bottom Right", "Center" ...): a side the setting does not name
' is an offset from the centre.
Partial Class frmSettings

    Private Enum Side
        Top
        Bottom
        Left
        Right
        Offset
    End Enum

    Private Shared Function GetVerticalSide(ByVal Alignment As String) As Side
        Dim s As String = If(Alignment, "").ToLowerInvariant
        If s.Contains("top") Then Return Side.Top
        If s.Contains("bottom") Then Return Side.Bottom
        Return Side.Offset
    End Function

    Private Shared Function GetHorizontalSide(ByVal Alignment As String) As Side
        Dim s As String = If(Alignment, "").ToLowerInvariant
        If s.Contains("left") Then Return Side.Left
        If s.Contains("right") Then Return Side.Right
        Return Side.Offset
    End Function

End Class
