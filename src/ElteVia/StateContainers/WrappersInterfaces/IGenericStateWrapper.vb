' Wrappers receive their TM model through SetModel; TM needs a parameterless constructor.
Namespace StateContainers.WrappersInterfaces
Public Interface IGenericStateWrapper(Of TM As {Class, New})

    Sub SetModel(Model As TM)

End Interface
End Namespace
