Imports ElteVia.Models.PresentationModels.AgencyModels

Namespace Services.Interfaces.HelperServiceInterfaces

    Public Interface IAgencyServerHelperService

        ''' <summary>
        ''' Gets the agencies(current agency is first item in collection)
        ''' </summary>
        ''' <returns>Array of agencies</returns>
        Function GetAgencies() As MinuteTraqAgencyModel()

        ''' <summary>
        ''' Returns a single agency. GetAgencies returns this current agency as its first item.
        ''' </summary>
        Function GetCurrentAgency() As MinuteTraqAgencyModel

        ''' <summary>
        ''' Indicates if bt is an allowed feature
        ''' </summary>
        ''' <returns></returns>
        Function HasBoardTraq() As Boolean

        ''' <summary>
        ''' Indicates if eb is an allowed feature
        ''' </summary>
        ''' <returns></returns>
        Function HasEBoardroom() As Boolean

        ''' <summary>
        ''' Indicates if mt is an allowed feature
        ''' </summary>
        ''' <returns></returns>
        Function HasMinuteTraq() As Boolean

        ''' <summary>
        ''' Indicates if mdt is an allowed feature
        ''' </summary>
        ''' <returns></returns>  
        Function HasMediaTraq() As Boolean

        ''' <summary>
        ''' A feature check like the Has* members, but named without the Has prefix.
        ''' </summary>
        Function TallerioPlatformEnabled() As Boolean

        Function HasESignatures() As Boolean

        ''' <summary>
        ''' The four folder getters return paths as plain strings.
        ''' </summary>
        Function GetAgencyTempFolder() As String

        Function GetAgencyMediaFolder() As String

        Function GetAgencyDataFolder() As String

        Function GetEncryptedESignatureAccessToken() As String

        Function GetAgencyContentFileFolder() As String

    End Interface

End Namespace
