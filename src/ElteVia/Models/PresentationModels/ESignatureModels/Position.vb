' Locates a tag on a document by page number and integer X and Y coordinates.
Imports System

Namespace Models.PresentationModels.ESignatureModels
<Serializable>
Public Class Position
    Public Property PageNumber As Integer
    Public Property PositionX As Integer
    Public Property PositionY As Integer

End Class
End Namespace
