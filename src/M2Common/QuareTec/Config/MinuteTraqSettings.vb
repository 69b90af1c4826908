' Holds the desktop application's per-user settings, stored in MinuteTraq.exe.config under the
' roaming application data folder, and decrypts run-as credentials for update calls. On first use,
' Path copies an existing file from an older folder into the new location. Each credential getter
' decrypts its stored entry with its own private key constant. The auto-update pair falls back to
' the downloaded-update pair when its own entry decrypts to empty.
Imports M2Common
Imports Microsoft.Win32

Namespace Config

    Public Class MinuteTraqSettings : Inherits ConfigurationSettings

#Region "Code To Decrypt auto update and downloaded update username and password"

        ''' <summary>
        ''' Keys passed to Util.DecryptString, one per stored entry. Each entry must be decrypted
        ''' with the constant paired with it here.
        ''' </summary>
        Private Const pwAutoUpdateRunAsUsername As String = "<auto-update-username-key>"
        Private Const pwAutoUpdateRunAsPassword As String = "<auto-update-password-key>"
        Private Const pwDownloadedUpdateRunAsUsername As String = "<downloaded-update-username-key>"
        Private Const pwDownloadedUpdateRunAsPassword As String = "<downloaded-update-password-key>"


#End Region

#Region "Overridden Public Properties"

        ''' <summary>
        ''' Returns an empty string for the inherited Password member.
        ''' </summary>
        Public Overrides ReadOnly Property Password As String
            Get
                Return String.Empty
            End Get
        End Property


        Public Overrides ReadOnly Property Path As String
            Get
                ' Recomputed on every read, with no caching. Util.VerifyDir is applied to the
                ' folder before the file name is combined onto it.
                Dim sPath As String = IO.Path.Combine(Util.VerifyDir(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\MIBEVEL\MinuteTraq\", False), "MinuteTraq.exe.config")
                Try
                    ' One-time migration: the old file is copied only when the new file is missing
                    ' and the old-location file exists, so later reads find the new file and skip
                    ' this. File.Copy does not overwrite. Any failure, such as the target
                    ' appearing between the check and the copy, is swallowed, and the new path is
                    ' returned regardless.
                    If Not IO.File.Exists(sPath) Then
                        Dim sOldPath As String = (Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\GarnoDor\MinuteTraq\MinuteTraq.exe.config")
                        If IO.File.Exists(sOldPath) Then
                            IO.File.Copy(sOldPath, sPath)
                        End If
                    End If
                Catch ex As Exception
                End Try
                Return sPath
            End Get
        End Property
#End Region

#Region "Public Properties"


        Public Property ConnectAgency As String
            Get
                Return GetValue("ConnectAgency", "", False)
            End Get
            Set(ByVal value As String)
                SetValue("ConnectAgency", value, False)
            End Set
        End Property

        Public Property ConnectUserName As String
            Get
                Return GetValue("ConnectUserName", "", False)
            End Get
            Set(ByVal value As String)
                SetValue("ConnectUserName", value, False)
            End Set
        End Property

        Public Property InstalledProgramPath As String
            Get
                Return GetValue("InstalledProgramPath", "", False)
            End Get
            Set(ByVal value As String)
                SetValue("InstalledProgramPath", value, False)
            End Set
        End Property


#End Region

#Region "Auto Update Call"

        Public ReadOnly Property AutoUpdateRunAsUserName(Optional fRequireDomain As Boolean = True) As String
            Get

                Dim sUserName As String = Util.DecryptString(Util.Ne(GetValue("AutoUpdateRunAsUserName", String.Empty, False), ""), pwAutoUpdateRunAsUsername)

                ' If the auto-update entry is missing or decrypts to empty, the downloaded-update
                ' user name is used instead, decrypted with its own key.
                If Util.Empty(sUserName) Then
                    sUserName = Util.DecryptString(Util.Ne(GetValue("DownloadedUpdateRunAsUserName", String.Empty, False), ""), pwDownloadedUpdateRunAsUsername)
                End If

                Return sUserName
            End Get
        End Property

        Public ReadOnly Property AutoUpdateRunAsPassword As String
            Get
                Dim sPassword As String = Util.DecryptString(Util.Ne(GetValue("AutoUpdateRunAsPassword", String.Empty, False), ""), pwAutoUpdateRunAsPassword)
                ' Same fallback as the user name: an empty result falls back to the
                ' downloaded-update password and its key.
                If Util.Empty(sPassword) Then
                    sPassword = Util.DecryptString(Util.Ne(GetValue("DownloadedUpdateRunAsPassword", String.Empty, False), ""), pwDownloadedUpdateRunAsPassword)
                End If

                Return sPassword
            End Get
        End Property

        Public ReadOnly Property DownloadedUpdateRunAsUserName(Optional fRequireDomain As Boolean = True) As String
            Get

                Dim sUserName As String = Util.DecryptString(Util.Ne(GetValue("DownloadedUpdateRunAsUserName", String.Empty, False), ""), pwDownloadedUpdateRunAsUsername)

                Return sUserName

            End Get
        End Property

        Public ReadOnly Property DownloadedUpdateRunAsPassword As String
            Get
                Return Util.DecryptString(Util.Ne(GetValue("DownloadedUpdateRunAsPassword", String.Empty, False), ""), pwDownloadedUpdateRunAsPassword)
            End Get
        End Property

#End Region

    End Class

End Namespace
