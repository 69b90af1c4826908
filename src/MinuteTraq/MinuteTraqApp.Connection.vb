Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' The program's start and connection: Load, the connection the user chose (remembered in the
''' user options), Connect/Disconnect and the cleanup at the end; the lists of the windows opened
''' per record; the downloaded update's place.
''' </summary>
Partial Public Class MinuteTraqApp

    Public Resolutions As New Hashtable
    Public ResolutionHistories As New Hashtable
    Public ProcessFiles As New Hashtable
    Public Tasks As New Hashtable
    Public MediaUpload As frmMediaUpload

    Public Sub New()
        Attachments = New Hashtable
        ESignatureFolders = New Hashtable
    End Sub

    Private Declare Function SetThreadExecutionState Lib "kernel32" (ByVal esFlags As EXECUTION_STATE) As EXECUTION_STATE

#Region "Start"
    ''' <summary>
    ''' Reads the user's options; called once before the main window opens.
    ''' </summary>
    Public Sub Load()
        LoadOptions()
        ' The agency's terms, with the startup data and after each save, are the ones the program shows.
        AddHandler Main.Data.RefreshTerms, Sub(Action, dsReturn) Terminology.RefreshData(Main.Data.Cache.Terminology)
    End Sub

    ''' <summary>
    ''' Reads a user option; the default's type is the type returned, and the default is returned
    ''' when the option was never set or cannot be read as that type.
    ''' </summary>
    Public Function GetUserOption(ByVal Name As String, ByVal DefaultValue As Object) As Object
        Dim s As String = GetOption(Name, Nothing)
        If s Is Nothing OrElse DefaultValue Is Nothing Then Return If(s, DefaultValue)
        Try
            Return Convert.ChangeType(s, DefaultValue.GetType(), Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception
            Return DefaultValue
        End Try
    End Function
#End Region

#Region "Connection"
    Public Property ConnectServer() As String
        Get
            Return GetOption("ConnectServer", "localhost:8002")
        End Get
        Set(ByVal value As String)
            PutOption("ConnectServer", value)
        End Set
    End Property

    Public Property ConnectAgency() As String
        Get
            Return GetOption("ConnectAgency", String.Empty)
        End Get
        Set(ByVal value As String)
            PutOption("ConnectAgency", value)
        End Set
    End Property

    Public Property ConnectUserLogin() As String
        Get
            Return GetOption("ConnectUserLogin", Environment.UserName)
        End Get
        Set(ByVal value As String)
            PutOption("ConnectUserLogin", value)
        End Set
    End Property

    Public Property ConnectSecure() As Boolean
        Get
            Return GetOptionBool("ConnectSecure", False)
        End Get
        Set(ByVal value As Boolean)
            PutOption("ConnectSecure", value)
        End Set
    End Property

    ''' <summary>
    ''' The request timeout in milliseconds.
    ''' </summary>
    Public Property ConnectTimeout() As Integer
        Get
            Return GetOptionInt("ConnectTimeout", 100000)
        End Get
        Set(ByVal value As Integer)
            PutOption("ConnectTimeout", value)
        End Set
    End Property

    ''' <summary>
    ''' On when the user asked to connect at start without the connection window; needs a
    ''' remembered password.
    ''' </summary>
    Public Property ConnectAutoConnect() As Boolean
        Get
            Return GetOptionBool("ConnectAutoConnect", False) AndAlso Not Util.Empty(ConnectPassword)
        End Get
        Set(ByVal value As Boolean)
            PutOption("ConnectAutoConnect", value)
        End Set
    End Property

    ''' <summary>
    ''' The remembered password, kept protected for this Windows user; empty when none is kept or
    ''' it cannot be read back.
    ''' </summary>
    Public Property ConnectPassword() As String
        Get
            Dim s As String = GetOption("ConnectPassword", String.Empty)
            If Util.Empty(s) Then Return String.Empty
            Try
                Return Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(s), Nothing, DataProtectionScope.CurrentUser))
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
        Set(ByVal value As String)
            If Util.Empty(value) Then
                PutOption("ConnectPassword", String.Empty)
                Return
            End If
            Try
                PutOption("ConnectPassword", Convert.ToBase64String(ProtectedData.Protect(Encoding.UTF8.GetBytes(value), Nothing, DataProtectionScope.CurrentUser)))
            Catch ex As Exception
                M2Common.ExUtil.ExLog(ex)
                PutOption("ConnectPassword", String.Empty)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Connects to the server. With AutoConnect the remembered connection is tried first; the
    ''' connection window is shown when that is off or fails.
    ''' </summary>
    Public Sub Connect(ByVal AutoConnect As Boolean)
        If Main.Data.Connected Then Disconnect()
        If AutoConnect AndAlso ConnectAutoConnect Then
            Try
                ConnectTo(ConnectSecure, ConnectServer, ConnectAgency, ConnectTimeout, ConnectUserLogin, ConnectPassword, True, True)
                Return
            Catch ex As Exception
                M2Common.ExUtil.ExLog(ex)
            End Try
        End If
        OpenConnect()
    End Sub

    ''' <summary>
    ''' Connects with the given values and remembers them (the password, and connecting at start,
    ''' only when asked to); a failed connection throws and remembers nothing.
    ''' </summary>
    Public Sub ConnectTo(ByVal Secure As Boolean, ByVal Server As String, ByVal Agency As String, ByVal Timeout As Integer, ByVal UserLogin As String, ByVal Password As String, Optional ByVal RememberPassword As Boolean = False, Optional ByVal AutoConnect As Boolean = False)
        Main.Data.Connect(Secure, Server, Agency, Timeout, LM.Auth.Models.UserType.Basic, UserLogin, Password)
        ' The lists the forms pick from (departments, meetings, users...) come with the startup data.
        Main.Data.StartupDataGet()
        LoadTallerioPlatformSettings(New ElteVia.RemoteClient.AgencyPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected).StartupData().LicenseInfo)
        ConnectSecure = Secure
        ConnectServer = Server
        ConnectAgency = Agency
        ConnectTimeout = Timeout
        ConnectUserLogin = UserLogin
        ConnectPassword = If(RememberPassword, Password, String.Empty)
        PutOption("ConnectAutoConnect", AutoConnect AndAlso RememberPassword)
        SaveUserOptions()
        If MainForm IsNot Nothing Then MainForm.RefreshControls()
    End Sub

    ''' <summary>
    ''' The media-platform options of the agency's licence, and the platform's system settings (host, key, portal
    ''' views) from the server when the platform integration is on.
    ''' </summary>
    Public Sub LoadTallerioPlatformSettings(ByVal LicenseInfo As ElteVia.PresentationModels.AgencyModels.AgencyLicenseInfo)
        mfTallerioIntegrationEnabled = LicenseInfo.TallerioPlatformIntegrationEnabled
        mfUseTallerioStreamingEngine = LicenseInfo.UseTallerioStreamingEngine
        moTallerioSystemSettings = If(mfTallerioIntegrationEnabled, New ElteVia.RemoteClient.TallerioIntegrationPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected).GetSettingsSystem(), Nothing)
    End Sub

    ''' <summary>
    ''' False (with the connection window offered) when the program is not connected.
    ''' </summary>
    Public Function CheckConnection() As Boolean
        If Main.Data IsNot Nothing AndAlso Main.Data.Connected Then Return True
        MsgBox("You must be connected to the server to do this.", MsgBoxStyle.Exclamation, ProgramName)
        Return False
    End Function

    ''' <summary>
    ''' Closes the record windows and disconnects; nothing happens when not connected, and it stops (still connected) when a window stays open (Cancel in its save question).
    ''' </summary>
    Public Sub Disconnect()
        If Main.Data Is Nothing OrElse Not Main.Data.Connected Then Return
        If Not CloseAllForms() Then Return
        Main.Data.Disconnect()
        If MainForm IsNot Nothing AndAlso Not MainForm.IsDisposed Then MainForm.RefreshControls()
    End Sub

    ''' <summary>
    ''' Saves the user's options and lets Word and the encoder control go.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        SaveUserOptions()
        DisposeEncoderControl()
        QuitWord()
    End Sub
#End Region

#Region "PDF"
    Private moOwnPDFPrintManager As PDFPrintManager

    ''' <summary>
    ''' The main window's PDF inbox; without a main window (or before it started one), a manager
    ''' of the program's own in the same folder, for conversions.
    ''' </summary>
    Public ReadOnly Property PDFPrintManager() As PDFPrintManager
        Get
            If MainForm IsNot Nothing AndAlso MainForm.PDFPrintManager IsNot Nothing Then Return MainForm.PDFPrintManager
            If moOwnPDFPrintManager Is Nothing Then
                moOwnPDFPrintManager = New PDFPrintManager(Path.Combine(Main.Data.SavePath, "PDF Printer"))
                moOwnPDFPrintManager.LoadJobData()
            End If
            Return moOwnPDFPrintManager
        End Get
    End Property

    Public ReadOnly Property CanUsePDFPrinter() As Boolean
        Get
            Return PDFPrintManager IsNot Nothing
        End Get
    End Property

    Public Function CanSendFormatToPDFPrinter(ByVal sFormat As String) As Boolean
        Return PDFPrintManager.CanConvert(sFormat)
    End Function
#End Region

#Region "Update"
    ''' <summary>
    ''' The folder that holds a downloaded update until it is run.
    ''' </summary>
    Public ReadOnly Property DownloadedUpdateFolderPath() As String
        Get
            Return Path.Combine(Path.GetTempPath(), "MinuteTraq", "Update")
        End Get
    End Property

    Public ReadOnly Property DownloadedUpdatePath() As String
        Get
            Return Path.Combine(DownloadedUpdateFolderPath, "MinuteTraqSetup.exe")
        End Get
    End Property

    Public Property DownloadedUpdateVersion() As String
        Get
            Return GetOption("DownloadedUpdateVersion", String.Empty)
        End Get
        Set(ByVal value As String)
            PutOption("DownloadedUpdateVersion", value)
            SaveUserOptions()
        End Set
    End Property

    ''' <summary>
    ''' The last permission failure of the update (its message), kept per kind: for running
    ''' (Run) and for this user or every user (CurrentUser).
    ''' </summary>
    Public Property LastPermissionFailure(ByVal Run As Boolean, ByVal CurrentUser As Boolean) As String
        Get
            Return GetOption("LastPermissionFailure" & If(Run, "Run", "Download") & If(CurrentUser, "User", "All"), String.Empty)
        End Get
        Set(ByVal value As String)
            PutOption("LastPermissionFailure" & If(Run, "Run", "Download") & If(CurrentUser, "User", "All"), value)
        End Set
    End Property
#End Region

End Class
