' Settings source that reports an empty password and keeps its values in a fixed config file under
' the user's application data folder. GetSetting reads a value by the name of the enum key.
Imports M2Common.Config

Public Class ConfigOverride
    Inherits ConfigurationSettings

    Public Overrides ReadOnly Property Password As String
        Get
            Return String.Empty
        End Get
    End Property
    Public Overrides ReadOnly Property Path As String
        Get
            Return IO.Path.Combine(M2Common.Util.VerifyDir(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\MIBEVEL\MinuteTraq\", False), "AccelaIntegration.config")
        End Get
    End Property

    Public Function GetSetting(key As ConfigKey) As String
        Return MyBase.GetValue(key.ToString(), Nothing, False)
    End Function
End Class
