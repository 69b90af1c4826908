' Application settings kept as encrypted attributes on the root/settings element of
' settings.config in the shared data folder. The constructor loads the file or starts an empty
' document, each property goes through ReadProperty and WriteProperty, and nothing reaches disk
' until Save is called. Some getters fill in a missing value and write it back into the document,
' so reading a property can change what a later Save stores.
Option Strict On

Imports System.IO
Imports System.Xml
Imports System.DirectoryServices
Friend Class UtilSettings

  ''' <summary>
  ''' Key handed to every encrypt and decrypt call; values already saved can only be read back with
  ''' the same key.
  ''' </summary>
  Private msPassword As String = "YOUR_SETTINGS_ENCRYPTION_KEY"
  Private moDoc As XmlDocument

  Sub New()
    Dim sPath As String = Path.Combine(PathAppDataFolder, "settings.config")

    ' A missing file gives an empty skeleton in memory only; the file itself is created by the
    ' first Save.
    If Not File.Exists(sPath) Then
      moDoc = New XmlDocument
      moDoc.LoadXml("<root><settings/></root>")
    Else
      moDoc = New XmlDocument
      ' A malformed file makes Load, and so the constructor, throw.
      moDoc.Load(sPath)
    End If
  End Sub

  Public Sub Save()
    Dim sPath As String = Path.Combine(PathAppDataFolder, "settings.config")
    ' Overwrites the whole file with the in-memory document, including defaults that getters have
    ' filled in.
    moDoc.Save(sPath)
  End Sub

  Private Function ReadProperty(ByVal sName As String) As String
    Dim oElem As XmlElement = CType(moDoc.SelectSingleNode("root/settings"), XmlElement)
    ' A missing element or attribute reads as an empty string, the same as a value never set.
    If oElem Is Nothing Then Return String.Empty

    Dim oAttr As XmlAttribute = oElem.Attributes(sName)
    If oAttr Is Nothing Then Return String.Empty

    Return M2Common.Util.DecryptString(oAttr.Value, msPassword)

  End Function

  Private Sub WriteProperty(ByVal sName As String, ByVal sValue As String)
    Dim oElem As XmlElement = CType(moDoc.SelectSingleNode("root/settings"), XmlElement)
    ' Requires the root/settings element, which the constructor's empty document always has;
    ' unlike ReadProperty, there is no Nothing check here.
    Dim oAttr As XmlAttribute = oElem.Attributes(sName)

    ' The value is encrypted on every write, whether the attribute is new or replaced.
    If oAttr Is Nothing Then
      oAttr = moDoc.CreateAttribute(sName)
      oAttr.Value = M2Common.Util.EncryptString(sValue, msPassword)
      oElem.Attributes.Append(oAttr)
    Else
      oAttr.Value = M2Common.Util.EncryptString(sValue, msPassword)
    End If
  End Sub

  Public Property DomainName() As String
    Get
      Dim sDomain As String = ReadProperty("DomainName")
      ' Falls back to the current Windows account, e.g. CORP\jdoe gives CORP; a name without a
      ' backslash leaves the domain empty, and that empty value is still written.
      If M2Common.Util.Empty(sDomain) Then
        Try
          Dim oId As System.Security.Principal.WindowsIdentity = System.Security.Principal.WindowsIdentity.GetCurrent()
          If oId.Name.Contains("\") Then
            sDomain = oId.Name.Substring(0, oId.Name.IndexOf("\"))
          End If
          WriteProperty("DomainName", sDomain)
        Catch ex As Exception
          sDomain = ""
        End Try
      End If
      Return sDomain
    End Get
    Set(ByVal Value As String)
      WriteProperty("DomainName", Value)
    End Set
  End Property

  Public Property ServerName() As String
    Get
      Dim sServer As String = ReadProperty("ServerName")
      If M2Common.Util.Empty(sServer) Then
        Try
          sServer = Environment.GetEnvironmentVariable("LOGONSERVER")
          ' A value of \\DC01 becomes DC01; if the variable is absent, the call on Nothing throws
          ' and the catch leaves the result empty.
          sServer = sServer.TrimStart("\"c)
          If Not M2Common.Util.Empty(sServer) Then
            WriteProperty("ServerName", sServer)
          End If
        Catch ex As Exception
          sServer = ""
        End Try
      End If
      ' Second fallback, used when both the setting and LOGONSERVER give nothing: the first domain
      ' controller of the current domain. Only non-empty results are stored, so a failed lookup is
      ' tried again on the next read.
      If M2Common.Util.Empty(sServer) Then
        Try
          sServer = DirectoryServices.ActiveDirectory.Domain.GetCurrentDomain().DomainControllers(0).Name
          If Not M2Common.Util.Empty(sServer) Then
            WriteProperty("ServerName", sServer)
          End If
        Catch ex As Exception
          sServer = ""
        End Try
      End If
      Return sServer
    End Get
    Set(ByVal Value As String)
      WriteProperty("ServerName", Value)
    End Set
  End Property

  Public Property UserGroup() As String
    Get
      Return ReadProperty("UserGroup")
    End Get
    Set(ByVal Value As String)
      WriteProperty("UserGroup", Value)
    End Set
  End Property

  Public Property MinuteTraqUserName() As String
    Get
      Return ReadProperty("MTUserName")
    End Get
    Set(ByVal Value As String)
      WriteProperty("MTUserName", Value)
    End Set
  End Property

  Public Property MinuteTraqPassword() As String
    Get
      Return ReadProperty("MTPassword")
    End Get
    Set(ByVal Value As String)
      WriteProperty("MTPassword", Value)
    End Set
  End Property

  Public Property ConnectServer() As String
    Get
      Return ReadProperty("ConnectServer")
    End Get
    Set(ByVal Value As String)
      WriteProperty("ConnectServer", Value)
    End Set
  End Property

  Public Property ConnectAgency() As String
    Get
      Return ReadProperty("ConnectAgency")
    End Get
    Set(ByVal Value As String)
      WriteProperty("ConnectAgency", Value)
    End Set
  End Property

  Public Property ConnectSecure() As Boolean
    Get
      ' Not saved yet (a new settings file): not secure.
      Return Not M2Common.Util.Empty(ReadProperty("ConnectSecure")) AndAlso Convert.ToBoolean(ReadProperty("ConnectSecure"))
    End Get
    Set(ByVal value As Boolean)
      ' Stored as the text True or False, which Convert.ToBoolean reads back in the getter.
      WriteProperty("ConnectSecure", value.ToString())
    End Set
  End Property

  Public Property AutoConnect() As Boolean
    Get
      ' A missing value is written as True before being read, so AutoConnect defaults on and that
      ' default is saved by the next Save.
      If M2Common.Util.Empty(ReadProperty("AutoConnect")) Then
        WriteProperty("AutoConnect", "True")
      End If
      Return Convert.ToBoolean(ReadProperty("AutoConnect"))
    End Get
    Set(ByVal value As Boolean)
      WriteProperty("AutoConnect", value.ToString())
    End Set
  End Property

  Public Property DefaultUserPassword() As String
    Get
      Dim sPass As String = ReadProperty("DefaultUserPassword")
      ' The fallback is returned without being written, so it reaches the settings file only if
      ' set explicitly.
      If M2Common.Util.Empty(sPass) Then
        Return "12345"
      Else
        Return sPass
      End If
    End Get
    Set(ByVal Value As String)
      WriteProperty("DefaultUserPassword", Value)
    End Set
  End Property

  Public Property DefaultMeetingGroup() As String
    Get
      Return ReadProperty("DefaultMeetingGroup")
    End Get
    Set(ByVal Value As String)
      WriteProperty("DefaultMeetingGroup", Value)
    End Set
  End Property


End Class
