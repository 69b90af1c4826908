Imports System.Runtime.Serialization

Namespace Models.PresentationModels.CategoryWorkItemModels
<DataContract>
Partial Public Class CategoryWorkItemDetailModel

End Class
End Namespace
