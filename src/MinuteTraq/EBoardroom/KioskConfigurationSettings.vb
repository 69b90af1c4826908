Option Compare Text

Imports M2Common.Config
Imports System.IO

Namespace EBoardroom
''' <summary>
''' Defines the configuration settings for the Kiosk
''' </summary>
Public Class KioskConfigurationSettings : Inherits M2Common.Config.ConfigurationSettings

    Private mPath As String
    Private mAgency As String


    ''' <summary>
    ''' Instantiates a new instance of a KioskConfigurationSettings
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Agency configuration name in the Kiosk
    ''' </summary>
    Public Property Agency() As String
        Get
            ' Reads the stored value on every access, so the field only mirrors the last read or
            ' set.
            mAgency = GetValue("Agency", String.Empty, False)
            Return mAgency
        End Get
        Set(value As String)
            mAgency = value
            SetValue("Agency", mAgency, False)
        End Set
    End Property


    ''' <summary>
    ''' Server configuration name in the Kiosk
    ''' </summary>
    Public ReadOnly Property Server() As String
        Get
            ' A server (host[:port]) stored in the settings file wins, e.g. one on this machine.
            Dim sServer As String = CStr(GetValue("Server", String.Empty, False))
            If sServer <> String.Empty Then Return sServer
            ' With no agency set there is no server, so callers get an empty string instead of
            ' ".agenda.example".
            If Agency <> String.Empty Then
                ' Otherwise derived on each read, e.g. agency "cityx" gives "cityx.agenda.example".
                Return String.Format("{0}.agenda.example", Agency)
            End If
            Return String.Empty
        End Get
    End Property

    ''' <summary>
    ''' Secure configuration name in the Kiosk
    ''' </summary>
    Public ReadOnly Property IsSecure() As Boolean
        Get
            ' https unless the settings file says Secure=False (a server on this machine).
            Return CBool(GetValue("Secure", True, False))
        End Get
    End Property

    ''' <summary>
    ''' Password setting in the Kiosk.  Kiosk does not support this setting.
    ''' </summary>
    Public Overrides ReadOnly Property Password() As String
        Get
            Return String.Empty
        End Get
    End Property

    ''' <summary>
    ''' Path to the configuration file holding KioskConfigurationSettings
    ''' </summary>
    Public Overrides ReadOnly Property Path() As String
        Get
            ' The path is built once and cached; the folder is created first so a later save has
            ' somewhere to write.
            If M2Common.Util.Empty(mPath) Then
                Dim cpath As String = System.IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData), "Northwind\MinuteTraq\")
                If (Not Directory.Exists(cpath)) Then
                    Directory.CreateDirectory(cpath)
                End If
                cpath = System.IO.Path.Combine(cpath, "SpeakerSignupKiosk.exe.config")
                mPath = cpath
            End If
            Return mPath
        End Get
    End Property

End Class
End Namespace
