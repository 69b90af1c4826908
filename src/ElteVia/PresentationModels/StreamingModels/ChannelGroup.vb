' Pairs a DepartmentName string with an ICollection of ApiChannel items from the CoreApi streaming
' models.
Imports CoreApi.Shared.Models.Encoders
Imports CoreApi.Shared.Models.Streaming.Channel
Imports ElteVia.Models.PresentationModels.ApiModels.Encoders

Namespace PresentationModels.StreamingModels

Public Class ChannelGroup

    Property DepartmentName As String
    Property Channels As ICollection(Of ApiChannel)

End Class

End Namespace
