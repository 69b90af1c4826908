' Holds one annotation's page, text, rectangle, type and owning group as plain data; Created is a
' public field, not a property.
Imports System.Drawing

Namespace Model.Abstraction
Public Class AnnotationDetail
    Public Property ID() As Integer
    Public Property PageNum() As Integer
    Public Property Contents() As String
    Public Property Rectangle() As RectangleF
    Public Created As DateTime
    Public Property AnnotationType() As AnnotationType
    Public Property AnnotationGroup() As AnnotationGroupLookup

End Class

End Namespace
