' Implements IAnnotation as a settable data holder for one annotation's type, text, page,
' rectangle, creation time and owning group.
Imports M2Common.Model.Abstraction

Namespace Model.Abstraction
Public Class AnnotationView
    Implements IAnnotation

    Public Property AnnotationType As AnnotationType Implements IAnnotation.AnnotationType

    Public Property Contents As String Implements IAnnotation.Contents

    Public Property Group As IAnnotationGroup Implements IAnnotation.Group

    Public Property ID As Integer

    Public Property Created As DateTime Implements IAnnotation.Created

    ''' <summary>
    ''' Serves the interface ID from the public ID property, so both always report the same value.
    ''' </summary>
    Private ReadOnly Property IAnnotation_ID As Integer Implements IAnnotation.ID
        Get
            Return ID
        End Get
    End Property

    Public Property PageNum As Integer Implements IAnnotation.PageNum
    Public Property Rectangle As System.Drawing.RectangleF Implements IAnnotation.Rectangle

End Class
End Namespace
