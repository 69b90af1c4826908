''' <summary>
''' Gathers the settings the Accela integration needs. The app id, secret and endpoint URLs come
''' from configuration; credentials, agency and environment come from agency settings; the default
''' lookups come from agency settings and the caller. The Accela SDK pulls its API, authentication
''' and token-exchange URLs through GetValue, while the rest of the integration reads the Friend and
''' Public properties. No value changes after the constructor has run.
''' </summary>
Public Class IntegrationConfig
    Implements Accela.Web.SDK.IConfigurationProvider
    Private mToken As String
    Private mAppId As String
    Private mAppSecret As String
    Private mAPIURL As String
    Private mAuthenticationURL As String
    Private mTokenURL As String
    Private mTokenRequestURL As String
    Private mEnvironment As String

    Private mDefaultTemplate As MinuteTraqMisc.LookupModels.Lookup
    Private mDefaultLegiFileType As MinuteTraqMisc.LookupModels.Lookup
    Private mDefaultDepartment As MinuteTraqMisc.LookupModels.Lookup
    Private mPreparer As MinuteTraqMisc.LookupModels.Lookup


    Private mUsername As String
    Private mPassword As String
    Private mAgency As String


    ''' <summary>
    ''' ReadConfig runs first, so the SDK URLs and app credentials are loaded before anything else
    ''' is set; the legislative file type and template lookups are built from the agency setting IDs
    ''' alone.
    ''' </summary>
    Public Sub New(agencySettings As M2Common.AgencySettingsHelperBase, defaultDepartment As MinuteTraqMisc.LookupModels.Lookup, preparer As MinuteTraqMisc.LookupModels.Lookup)
        ReadConfig()
        mDefaultLegiFileType = New MinuteTraqMisc.LookupModels.Lookup(agencySettings.AccelaIntegrationDefaultLegiFileTypeID)
        mDefaultTemplate = New MinuteTraqMisc.LookupModels.Lookup(agencySettings.AccelaIntegrationDefaultTemplateID)
        mDefaultDepartment = defaultDepartment
        mUsername = agencySettings.AccelaIntegrationUserName
        mPassword = agencySettings.AccelaIntegrationPassword
        mAgency = agencySettings.AccelaIntegrationAgency
        mEnvironment = agencySettings.AccelaIntegrationEnvironment
        mPreparer = preparer
    End Sub

    ''' <summary>
    ''' IntegrationHelper.ImportRecord marks as met the first record condition whose group value
    ''' equals this text.
    ''' </summary>
    Public ReadOnly Property FilterGroupValue As String
        Get
            Return "Legislative Management"
        End Get
    End Property

    Public ReadOnly Property Environment As String
        Get
            Return mEnvironment
        End Get
    End Property

    Public ReadOnly Property DefaultTemplate As MinuteTraqMisc.LookupModels.Lookup
        Get
            Return mDefaultTemplate
        End Get
    End Property

    Public ReadOnly Property DefaultFileType As MinuteTraqMisc.LookupModels.Lookup
        Get
            Return mDefaultLegiFileType
        End Get
    End Property

    Public ReadOnly Property DefaultDepartment As MinuteTraqMisc.LookupModels.Lookup
        Get
            Return mDefaultDepartment
        End Get
    End Property

    Public ReadOnly Property Preparer As MinuteTraqMisc.LookupModels.Lookup
        Get
            Return mPreparer
        End Get
    End Property


    Friend ReadOnly Property AppID As String
        Get
            Return mAppId
        End Get
    End Property

    Friend ReadOnly Property AppSecret As String
        Get
            Return mAppSecret
        End Get
    End Property

    Friend ReadOnly Property UserName As String
        Get
            Return mUsername
        End Get
    End Property

    Friend ReadOnly Property Password As String
        Get
            Return mPassword
        End Get
    End Property

    Friend ReadOnly Property Agency As String
        Get
            Return mAgency
        End Get
    End Property

    ''' <summary>
    ''' A fixed, space-separated list of three scopes.
    ''' </summary>
    Friend ReadOnly Property Scope As String
        Get
            Return "records documents global_search"
        End Get
    End Property

    Friend ReadOnly Property TokenRequestURL As String
        Get
            Return mTokenRequestURL
        End Get
    End Property

    ''' <summary>
    ''' Answers the SDK's configuration lookups by key name. Only the three URL keys are mapped, and
    ''' any other key gets an empty string rather than Nothing.
    ''' </summary>
    Private Function GetValue(name As String) As String Implements Accela.Web.SDK.IConfigurationProvider.GetValue
        Select Case name
            Case "Accela.WebSDK.API.Url"
                Return mAPIURL
            Case "Accela.WebSDK.OAuth.AuthenticationUrl"
                Return mAuthenticationURL
            Case "Accela.WebSDK.OAuth.TokenExchangeUrl"
                Return mTokenURL
            Case Else
                Return String.Empty
        End Select
    End Function

    ''' <summary>
    ''' Each setting comes from ConfigOverride first and falls back to the embedded resources; one
    ''' ConfigOverride instance serves all six reads.
    ''' </summary>
    Private Sub ReadConfig()
        Dim configOverride = New ConfigOverride
        mAppId = GetConfigValue(ConfigKey.app_id, configOverride)
        mAppSecret = GetConfigValue(ConfigKey.app_secret, configOverride)
        mAPIURL = GetConfigValue(ConfigKey.api_url, configOverride)
        mAuthenticationURL = GetConfigValue(ConfigKey.authentication_url, configOverride)
        mTokenURL = GetConfigValue(ConfigKey.token_url, configOverride)
        mTokenRequestURL = GetConfigValue(ConfigKey.token_request_url, configOverride)
    End Sub

    ''' <summary>
    ''' The resource fallback is looked up by the enum member's name, so key app_id reads the
    ''' resource named "app_id". An override value that is only whitespace counts as missing, and if
    ''' neither source has the key, ResourceManager.GetString returns Nothing.
    ''' </summary>
    Private Function GetConfigValue(key As ConfigKey, configOverride As ConfigOverride) As String
        Dim value = configOverride.GetSetting(key)
        If M2Common.Util.IsNullOrEmptyOrWhitespace(value) Then
            value = My.Resources.Resources.ResourceManager.GetString(key.ToString)
        End If
        Return value
    End Function

End Class
