Imports System.Runtime.Serialization
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Extensions

Namespace Models.PresentationModels.UserModels
<DataContract()> _
Partial Public Class UserResponsibilityGroup

End Class
End Namespace
