''' <summary>
''' A note box laid over a page of the voter's PDF to write an annotation; the voter keeps its
''' open editors in pdfAnnotEditors (annotations are hidden on the voter).
''' </summary>
Public Class AnnotationEditor

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
