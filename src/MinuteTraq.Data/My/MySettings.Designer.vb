Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The project's settings: the address of the MinuteTraq SOAP service that the proxy starts
    ''' with (Connect sets the real one from the server name).
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.10.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8002/MinuteTraqService/Data_1_0.asmx")> _
        Public ReadOnly Property MinuteTraqServiceClient_MinuteTraqService_Data_1_0() As String
            Get
                Return CType(Me("MinuteTraqServiceClient_MinuteTraqService_Data_1_0"), String)
            End Get
        End Property
    End Class
End Namespace
