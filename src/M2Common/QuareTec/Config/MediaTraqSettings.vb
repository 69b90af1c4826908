' Exposes the encoder service's stored options as typed properties over the inherited GetValue and
' SetValue store. Each getter reads a named entry with a fallback value, and each setter writes
' the same entry back. The store location comes from the overridden Path, which points at
' MediaTraqService.exe.config under the machine-wide application data folder and is cached for 30
' seconds. Only the two password entries pass True as the third argument; every other entry passes
' False. Values pass straight through, except SilverlightDebug, which is stored as text, and
' MediaSize, which is clamped when read.
Imports M2Common
Imports Microsoft.Win32

Namespace Config

    Public Class MediaTraqSettings : Inherits ConfigurationSettings

#Region "Private Properties"


#End Region

#Region "Overridden Public Properties"

        ''' <summary>
        ''' Returns a constant for the inherited Password member instead of reading it from the
        ''' store.
        ''' </summary>
        Public Overrides ReadOnly Property Password As String
            Get
                Return "<settings-password>"
            End Get
        End Property

#End Region
#Region "Constants"
        Public Const MediaLimitMinimumGB As Integer = 10
#End Region

#Region "Encoder Settings"
        Public Property ConnectUserName As String
            Get
                Return GetValue("ConnectUserName", String.Empty, False)
            End Get
            Set(ByVal value As String)
                SetValue("ConnectUserName", value, False)
            End Set
        End Property

        ''' <summary>
        ''' Read and written with the third argument True, unlike ConnectUserName, and
        ''' ServicePassword does the same. When changing either pair, keep the getter and setter
        ''' flags matching so a value is read back the way it was written.
        ''' </summary>
        Public Property ConnectPassword As String
            Get
                Return GetValue("ConnectPassword", String.Empty, True)
            End Get
            Set(ByVal value As String)
                SetValue("ConnectPassword", value, True)
            End Set
        End Property

        ''' <summary>
        ''' Read-only, with no setter, so this value changes only when the stored FixedHost entry is
        ''' edited. The built-in host is returned when there is no entry.
        ''' </summary>
        Public ReadOnly Property FixedHost As String
            Get
                Return GetValue("FixedHost", "https://media.vendor.example", False)
            End Get
        End Property

        Public Property ServiceUserName As String
            Get
                Return GetValue("ServiceUserName", String.Empty, False)
            End Get
            Set(ByVal value As String)
                SetValue("ServiceUserName", value, False)
            End Set
        End Property

        Public Property ServicePassword As String
            Get
                Return GetValue("ServicePassword", String.Empty, True)
            End Get
            Set(ByVal value As String)
                SetValue("ServicePassword", value, True)
            End Set
        End Property

        Public Property AgencyTimeZone As String
            Get
                Return GetValue("AgencyTimeZone", String.Empty, False)
            End Get
            Set(ByVal value As String)
                SetValue("AgencyTimeZone", value, False)
            End Set
        End Property


#End Region

#Region "Overriden Public Functions"

        ''' <summary>
        ''' Per-instance cache for Path: the last computed file path and the time it was computed.
        ''' </summary>
        Private msPath As String, mdLastPathCheckTime As DateTime
        Public Overrides ReadOnly Property Path As String
            Get
                ' Recomputes when nothing is cached yet or the cache is more than 30 seconds old.
                ' Example: a first read at 0 s computes; a read at 10 s returns msPath; a read at
                ' 31 s recomputes and restarts the timer. Because the test is a strict >, a read
                ' at exactly 30 s still uses the cache.
                If Util.Empty(msPath) OrElse (DateTime.Now - mdLastPathCheckTime).TotalSeconds > 30 Then
                    mdLastPathCheckTime = DateTime.Now

                    Dim sPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\MediaTraq\MediaTraqEncoder"
                    ' Because the folder is checked on each recompute, a deleted folder is
                    ' recreated on the first read after the cache expires. Only the folder is
                    ' created, never the config file itself.
                    If Not IO.Directory.Exists(sPath) Then
                        IO.Directory.CreateDirectory(sPath)
                    End If

                    ' The file name is appended after the directory check, so CreateDirectory only
                    ' ever receives the folder path.
                    sPath += "\MediaTraqService.exe.config"
                    msPath = sPath
                End If

                Return msPath
            End Get
        End Property
#End Region

#Region "Public Properties"

        ''' <summary>
        ''' Fallback folder returned when no DefaultDirectory entry is stored.
        ''' </summary>
        Public Property DefaultDirectory As String
            Get
                Return GetValue("DefaultDirectory", "C:\MediaTraq", False)
            End Get
            Set(ByVal value As String)
                SetValue("DefaultDirectory", value, False)
            End Set
        End Property

        Public Property ConnectServer As String
            Get
                Return GetValue("ConnectServer", String.Empty, False)
            End Get
            Set(ByVal value As String)
                SetValue("ConnectServer", value, False)
            End Set
        End Property

        Public Property ConnectAgency As String
            Get
                Return GetValue("ConnectAgency", String.Empty, False)
            End Get
            Set(ByVal value As String)
                SetValue("ConnectAgency", value, False)
            End Set
        End Property

        Public Property ConnectSecure As Boolean
            Get
                Return GetValue("ConnectSecure", False, False)
            End Get
            Set(ByVal value As Boolean)
                SetValue("ConnectSecure", value, False)
            End Set
        End Property

#End Region

#Region "Virtual Devices"

        Public Property VirtualAudioDeviceName As String
            Get
                Return GetValue("VirtualAudioDeviceName", "e2eSoft VAudio", False)
            End Get
            Set(ByVal value As String)
                SetValue("VirtualAudioDeviceName", value, False)
            End Set
        End Property

        Public Property VirtualVideoDeviceName As String
            Get
                Return GetValue("VirtualVideoDeviceName", "MIBEVEL Virtual Camera", False)
            End Get
            Set(ByVal value As String)
                SetValue("VirtualVideoDeviceName", value, False)
            End Set
        End Property

#End Region

#Region "Silverlight Debugging"

        ''' <summary>
        ''' Stored as text. The setter writes Boolean.ToString(), which gives "True" or "False", and
        ''' the getter compares case-insensitively with "true", so the value round-trips. A missing
        ''' entry falls back to "false", and any other text also reads as False.
        ''' </summary>
        Public Property SilverlightDebug As Boolean
            Get
                Return Util.EqualsIgnoreCase(GetValue("SilverlightDebug", "false", False), "true")
            End Get
            Set(ByVal value As Boolean)
                SetValue("SilverlightDebug", value.ToString(), False)
            End Set
        End Property

#End Region

#Region "Basic Media Properties"

        Public Property AutoStopTime As String
            Get
                Return GetValue("AutoStopTime", String.Empty, False)
            End Get
            Set(ByVal value As String)
                SetValue("AutoStopTime", value, False)
            End Set
        End Property

        ''' <summary>
        ''' Reads and writes the entry keyed "AutoConnect", so this property shares its stored value
        ''' with any other code that uses that key.
        ''' </summary>
        Public Property AutoStop As Boolean
            Get
                Return GetValue("AutoConnect", False, False)
            End Get
            Set(ByVal value As Boolean)
                SetValue("AutoConnect", value, False)
            End Set
        End Property

        Public Property ProfileName As String
            Get
                Return GetValue("ProfileName", "Default", False)
            End Get
            Set(ByVal value As String)
                SetValue("ProfileName", value, False)
            End Set
        End Property

        Public Property FolderName As String
            Get
                Return GetValue("FolderName", String.Empty, False)
            End Get
            Set(ByVal value As String)
                SetValue("FolderName", value, False)
            End Set
        End Property

        Public Property LocalCopy As Boolean
            Get
                Return GetValue("LocalCopy", False, False)
            End Get
            Set(ByVal value As Boolean)
                SetValue("LocalCopy", value, False)
            End Set
        End Property

        Public Property M2Upload As Boolean
            Get
                Return GetValue("M2Upload", False, False)
            End Get
            Set(ByVal value As Boolean)
                SetValue("M2Upload", value, False)
            End Set
        End Property

        Public Property Broadcast As Boolean
            Get
                Return GetValue("Broadcast", False, False)
            End Get
            Set(ByVal value As Boolean)
                SetValue("Broadcast", value, False)
            End Set
        End Property

#End Region

#Region "Force Encoder Setting"

        ''' <summary>
        ''' Falls back to 0 when no EncoderID entry is stored.
        ''' </summary>
        Public Property EncoderID As Integer
            Get
                Return GetValue("EncoderID", 0, False)
            End Get
            Set(ByVal value As Integer)
                SetValue("EncoderID", value, False)
            End Set
        End Property

#End Region

#Region "Get Last Used Encoder ID"

        ''' <summary>
        ''' Stored under the key LastSelectedEncoderID and falls back to -1, unlike the 0 that
        ''' EncoderID falls back to.
        ''' </summary>
        Public Property GetLastSelectedEncoderID As Integer
            Get
                Return GetValue("LastSelectedEncoderID", -1, False)
            End Get
            Set(ByVal value As Integer)
                SetValue("LastSelectedEncoderID", value, False)
            End Set
        End Property
#End Region

#Region "Boolean for Encoder Locked or Unlocked"

        ''' <summary>
        ''' Falls back to True, so an unset value reads as locked.
        ''' </summary>
        Public Property LastEncoderLocked As Boolean
            Get
                Return GetValue("LastEncoderLocked", True, False)
            End Get
            Set(ByVal value As Boolean)
                SetValue("LastEncoderLocked", value, False)
            End Set
        End Property

#End Region

#Region "AutoSend Words"

        Public Property AutoSendWords As String
            Get
                Return GetValue("AutoSendWords", String.Empty, False)
            End Get
            Set(ByVal value As String)
                SetValue("AutoSendWords", value, False)
            End Set
        End Property

        Public Property AutoSend As Boolean
            Get
                Return GetValue("AutoSend", False, False)
            End Get
            Set(ByVal value As Boolean)
                SetValue("AutoSend", value, False)
            End Set
        End Property

#End Region

#Region "Time to pause file"

        Public Property MediaLimit As Boolean
            Get
                Return GetValue("MediaLimit", False, False)
            End Get
            Set(ByVal value As Boolean)
                SetValue("MediaLimit", value, False)
            End Set
        End Property

        ''' <summary>
        ''' The result is never below 20. The stored number is first converted with CLng, which
        ''' rounds to the nearest whole number (halves go to even), and is then raised to 20 if
        ''' smaller. Examples: a stored 35.6 gives 36; a stored 12, or no entry (fallback 0), gives
        ''' 20. The setter stores the Double unchanged, so a value written and then read back can
        ''' differ.
        ''' </summary>
        Public Property MediaSize As Double
            Get
                Return Math.Max(20.0, CLng(GetValue("MediaSize", 0, False)))
            End Get
            Set(ByVal value As Double)
                SetValue("MediaSize", value, False)
            End Set
        End Property

        Public Property FileName As String
            Get
                Return GetValue("FileName", String.Empty, False)
            End Get
            Set(ByVal value As String)
                SetValue("FileName", value, False)
            End Set
        End Property

#End Region

#Region "Available Job Actions Before Ram Deletion"

        Public Property AvailableAfterLocalCopy As Boolean
            Get
                Return GetValue("AvailableAfterLocalCopy", False, False)
            End Get
            Set(ByVal value As Boolean)
                SetValue("AvailableAfterLocalCopy", value, False)
            End Set
        End Property

        Public Property AvailableAfterFTP As Boolean
            Get
                Return GetValue("AvailableAfterFTP", False, False)
            End Get
            Set(ByVal value As Boolean)
                SetValue("AvailableAfterFTP", value, False)
            End Set
        End Property

        Public Property AvailableAfterM2 As Boolean
            Get
                Return GetValue("AvailableAfterM2", False, False)
            End Get
            Set(ByVal value As Boolean)
                SetValue("AvailableAfterM2", value, False)
            End Set
        End Property

        Public Property AvailableAfterAll As Boolean
            Get
                Return GetValue("AvailableAfterAll", False, False)
            End Get
            Set(ByVal value As Boolean)
                SetValue("AvailableAfterAll", value, False)
            End Set
        End Property

        ''' <summary>
        ''' This is the only one of the five Available flags whose fallback is True; the other four
        ''' fall back to False.
        ''' </summary>
        Public Property AvailableAfterAny As Boolean
            Get
                Return GetValue("AvailableAfterAny", True, False)
            End Get
            Set(ByVal value As Boolean)
                SetValue("AvailableAfterAny", value, False)
            End Set
        End Property

#End Region

    End Class
End Namespace
