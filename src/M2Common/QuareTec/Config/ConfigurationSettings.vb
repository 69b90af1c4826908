Imports System.IO
Imports System.Xml

Namespace Config

    ''' <summary>
    ''' Base class of the settings classes. Each subclass names its file (Path) and the password
    ''' for the values it stores encrypted. The values are kept as appSettings entries
    ''' (&lt;configuration&gt;&lt;appSettings&gt;&lt;add key="..." value="..."/&gt;) of that file.
    ''' </summary>
    Public MustInherit Class ConfigurationSettings

        Private moDoc As XmlDocument
        Private msLoadedPath As String

#Region "Overridable Properties"

        ''' <summary>
        ''' Password used for the values read and written with fEncrypted = True.
        ''' </summary>
        Public MustOverride ReadOnly Property Password As String

        ''' <summary>
        ''' Full path of the settings file.
        ''' </summary>
        Public MustOverride ReadOnly Property Path As String

#End Region

#Region "Public Functions"

        ''' <summary>
        ''' Reads a setting. A missing key gives oDefault. When oDefault has a value, the stored
        ''' text is converted to the type of oDefault; text that doesn't convert (e.g. "35.4" for
        ''' an Integer default) comes back as text, for the caller's own conversion.
        ''' </summary>
        Public Function GetValue(ByVal sKey As String, ByVal oDefault As Object, ByVal fEncrypted As Boolean) As Object
            Dim oAdd As XmlElement = FindSetting(sKey)
            If oAdd Is Nothing OrElse Not oAdd.HasAttribute("value") Then Return oDefault

            Dim sValue As String = oAdd.GetAttribute("value")
            If fEncrypted AndAlso sValue <> String.Empty Then
                sValue = Util.DecryptString(sValue, Password)
            End If

            If oDefault Is Nothing OrElse TypeOf oDefault Is String Then Return sValue
            Try
                Return Convert.ChangeType(sValue, oDefault.GetType(), Globalization.CultureInfo.InvariantCulture)
            Catch ex As Exception
                Return sValue
            End Try
        End Function

        ''' <summary>
        ''' Writes a setting and saves the file. Nothing removes the key.
        ''' </summary>
        Public Sub SetValue(ByVal sKey As String, ByVal oValue As Object, ByVal fEncrypted As Boolean)
            Dim oAdd As XmlElement = FindSetting(sKey)
            If oValue Is Nothing Then
                If oAdd IsNot Nothing Then oAdd.ParentNode.RemoveChild(oAdd)
            Else
                Dim sValue As String = Convert.ToString(oValue, Globalization.CultureInfo.InvariantCulture)
                If fEncrypted AndAlso sValue <> String.Empty Then
                    sValue = Util.EncryptString(sValue, Password)
                End If
                If oAdd Is Nothing Then
                    oAdd = moDoc.CreateElement("add")
                    oAdd.SetAttribute("key", sKey)
                    GetAppSettings().AppendChild(oAdd)
                End If
                oAdd.SetAttribute("value", sValue)
            End If
            Save()
        End Sub

        ''' <summary>
        ''' Writes the settings to Path, creating its folder if needed.
        ''' </summary>
        Public Sub Save()
            Dim sPath As String = Path
            Load()
            Dim sDir As String = IO.Path.GetDirectoryName(sPath)
            If Not String.IsNullOrEmpty(sDir) AndAlso Not Directory.Exists(sDir) Then
                Directory.CreateDirectory(sDir)
            End If
            moDoc.Save(sPath)
        End Sub

#End Region

#Region "Private Functions"

        Private Sub Load()
            Dim sPath As String = Path
            ' A subclass may move its file (e.g. to another folder); the file is then read again.
            If moDoc IsNot Nothing AndAlso String.Equals(sPath, msLoadedPath, StringComparison.OrdinalIgnoreCase) Then Return

            moDoc = New XmlDocument
            If File.Exists(sPath) Then
                Try
                    Using oStream As New FileStream(sPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                        moDoc.Load(oStream)
                    End Using
                Catch ex As XmlException
                    ' An unreadable file starts over empty; it is replaced on the next save.
                    moDoc = New XmlDocument
                End Try
            End If
            If moDoc.DocumentElement Is Nothing Then
                moDoc.LoadXml("<configuration><appSettings/></configuration>")
            End If
            msLoadedPath = sPath
        End Sub

        Private Function GetAppSettings() As XmlElement
            Load()
            Dim oNode As XmlElement = CType(moDoc.DocumentElement.SelectSingleNode("appSettings"), XmlElement)
            If oNode Is Nothing Then
                oNode = moDoc.CreateElement("appSettings")
                moDoc.DocumentElement.AppendChild(oNode)
            End If
            Return oNode
        End Function

        Private Function FindSetting(ByVal sKey As String) As XmlElement
            For Each oNode As XmlNode In GetAppSettings().ChildNodes
                Dim oAdd As XmlElement = TryCast(oNode, XmlElement)
                If oAdd IsNot Nothing AndAlso oAdd.Name = "add" AndAlso oAdd.GetAttribute("key") = sKey Then
                    Return oAdd
                End If
            Next
            Return Nothing
        End Function

#End Region

    End Class

End Namespace
