Namespace Models.PresentationModels.AgencyModels
''' <summary>
''' The agency settings a permission model carries along; it holds nothing the callers read.
''' </summary>
Public Class AgencySettingModel

End Class
End Namespace
