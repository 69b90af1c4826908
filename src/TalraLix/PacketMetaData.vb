' Holds packet metadata, a source path and generation parameters, and converts it to and from XML
' with XmlSerializer. One Serialize writes straight to a file, and the other returns a string
' whose UTF-16 declaration is replaced by a bare version declaration. Deserialize reads such a
' string back.
Imports System.Text
Imports Newtonsoft.Json
Imports System.Xml.Serialization
Imports System.IO

Public Class PacketMetaData
    ''' <summary>
    ''' JsonIgnore affects only Newtonsoft JSON. XmlSerializer still writes this public field.
    ''' </summary>
    <JsonIgnoreAttribute()> Public SourcePath As String
    Public GenerateParams As GenerateParams

    Public Shared Sub Serialize(sFilePath As String, oData As PacketMetaData)
        ' The file is created or overwritten. The writer is closed even if Serialize throws.
        Using oWriter As New StreamWriter(sFilePath)
            Dim oSerializer As New XmlSerializer(GetType(PacketMetaData))
            oSerializer.Serialize(oWriter, oData)
        End Using
    End Sub

    Public Shared Function Serialize(data As PacketMetaData) As String
        Dim buffer As New StringBuilder
        Dim writer As New StringWriter(buffer)
        Dim serializer As New XmlSerializer(GetType(PacketMetaData))
        serializer.Serialize(writer, data)
        writer.Close()
        ' StringWriter reports UTF-16, so the declaration it produces names that encoding.
        ' Replacing it keeps the returned text from claiming any encoding.
        buffer.Replace("<?xml version=""1.0"" encoding=""utf-16""?>", "<?xml version=""1.0"" ?>")
        Return buffer.ToString
    End Function

    Public Shared Function Deserialize(sXML As String) As PacketMetaData
        Dim str As New IO.MemoryStream
        ' UTF-8 encoding keeps every character intact before parsing.
        Dim tmp() As Byte = System.Text.Encoding.UTF8.GetBytes(sXML)
        str.Write(tmp, 0, tmp.Length)
        str.Seek(0, SeekOrigin.Begin)

        Dim ser As New XmlSerializer(GetType(PacketMetaData))
        Dim oResult As PacketMetaData = ser.Deserialize(str)
        str.Close()
        Return oResult
    End Function
End Class
