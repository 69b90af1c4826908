Option Strict On
Option Explicit On

<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.10.0.0")>  _
Public NotInheritable Class GlobalSettings
    Inherits Global.System.Configuration.ApplicationSettingsBase
    
    Private Shared defaultInstance As GlobalSettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New GlobalSettings()),GlobalSettings)
    
    Public Shared ReadOnly Property [Default]() As GlobalSettings
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("MM/dd/yyyy")>  _
    Public ReadOnly Property NewPortalDateFormatSlash() As String
        Get
            Return CType(Me("NewPortalDateFormatSlash"),String)
        End Get
    End Property
End Class
