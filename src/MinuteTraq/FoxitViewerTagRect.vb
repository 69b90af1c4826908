' Two corners of a tag rectangle, each paired with the page index it lies on, as returned by
' ESigAnnotCache.FromDocuSignCoordinates.
Imports System.Drawing

Public Class FoxitViewerTagRect

    Public Property TopLeft As M2Common.Tuple(Of Integer, PointF)

    Public Property BottomRight As M2Common.Tuple(Of Integer, PointF)

End Class
