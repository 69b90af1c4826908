' Pairs a tag type with the page position where it is placed.
Namespace Models.PresentationModels.ESignatureModels
<Serializable()> _
Public Class Tag
    Public Property Type As TagType
    Public Property Position As Position

End Class
End Namespace
