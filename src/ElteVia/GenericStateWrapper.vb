''' <summary>
''' An abstract generic base with no members; both type arguments must be reference types with
''' public parameterless constructors.
''' </summary>
Public MustInherit Class GenericStateWrapper(Of T As {Class, New}, TM As {Class, New})

End Class
