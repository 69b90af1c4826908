Namespace PresentationServiceInterfaces
''' <summary>
''' Returns ServiceSettings, whose Settings dictionary may be Nothing.
''' </summary>
Public Interface IGlobalSettingsPresentationService

    ''' <summary>
    ''' Gets client-required settings
    ''' </summary>
    Function GetGlobalSettings() As PresentationModels.ServiceSettings

End Interface
End Namespace
