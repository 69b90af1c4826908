' Serializes objects to and from JSON, XML and binary. JSON uses JavaScriptSerializer with no
' length cap and converters for DataPool and EnhancedDataSet; FromJSONLateBound picks the target
' type at run time through ReflectionHelper. ToXML strips the root element and FromXML restores
' it, so the two round-trip. Binary calls share one BinaryFormatter guarded by separate read and
' write locks. JsonTimeConverter is a Newtonsoft.Json converter that writes dates as UTC "u"
' strings and reads them back as local time.
Imports M2Common
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Web.Script.Serialization
Imports System.Xml
Imports System.Xml.Serialization

Namespace Global.M2Common
Public Class SerializationHelper

#Region "JSON"

    ''' <summary>
    ''' A new serializer is built on every call, so converter registration is never shared between
    ''' calls.
    ''' </summary>
    Private Shared Function GetSerializer() As JavaScriptSerializer
        Dim oSerializer = New JavaScriptSerializer()
        oSerializer.MaxJsonLength = Integer.MaxValue

        oSerializer.RegisterConverters(New JavaScriptConverter() {
                                                        New DataPoolBase(Of LiteRow).DataPoolJsonSerializer(),
                                                        New EnhancedDataSet.EnhancedDataSetJsonSerializer()
                                                      })

        Return oSerializer
    End Function

    Public Shared Function ToJSON(Of T)(obj As T) As String
        Return GetSerializer().Serialize(obj)
    End Function

    Public Shared Function FromJSON(Of T)(json As String) As T
        Return GetSerializer().Deserialize(Of T)(json)
    End Function

    Public Shared Function FromJSONLateBound(oType As Type, json As String) As Object
        ' An instance is passed because InvokeLateBoundGeneric starts from the caller's type. The
        ' shared FromJSON is found through the Static flag.
        Return ReflectionHelper.InvokeLateBoundGeneric(New SerializationHelper, "FromJSON", oType, {json})
    End Function

    Public Class JsonTimeConverter
        Inherits Newtonsoft.Json.JsonConverter

        Public Overrides Function CanConvert(objectType As Type) As Boolean
            Return objectType Is GetType(Date) OrElse objectType Is GetType(DateTime) OrElse objectType Is GetType(Date?) OrElse objectType Is GetType(DateTime?)
        End Function

        Public Overrides Function ReadJson(reader As Newtonsoft.Json.JsonReader, objectType As Type, existingValue As Object, serializer As Newtonsoft.Json.JsonSerializer) As Object
            Try
                If reader.Value Is Nothing Then Return Nothing
                ' A null token reads as Nothing. Otherwise the text is parsed by Util.TryParseDate
                ' and converted to local time, the reverse of WriteJson.
                Return Util.TryParseDate(reader.Value.ToString, #1/2/0001#).ToLocalTime
            Catch ex As Exception
                Throw New Exception("Unable to read Date from JSON: " & reader.Path, ex)
            End Try
        End Function

        Public Overrides Sub WriteJson(writer As Newtonsoft.Json.JsonWriter, value As Object, serializer As Newtonsoft.Json.JsonSerializer)
            Try
                Dim d As Date = CType(value, DateTime)
                ' Rebuilding the value as Local kind makes ToUniversalTime always shift from local
                ' time, whatever Kind the value had. Ticks below a millisecond are dropped, and
                ' the "u" format drops milliseconds as well.
                d = New DateTime(d.Year, d.Month, d.Day, d.Hour, d.Minute, d.Second, d.Millisecond, DateTimeKind.Local)
                writer.WriteValue(d.ToUniversalTime.ToString("u"))
            Catch ex As Exception
                Throw New Exception("Unable to write Date to JSON: " & writer.Path, ex)
            End Try
        End Sub

    End Class

#End Region

#Region "XML"

    Public Shared Function FromXML(Of T)(xml As String) As T
        Dim ser As New XmlSerializer(GetType(T))
        Dim sTName As String = GetType(T).Name
        ' Wraps the input only when it does not start with an element named after T. For a type
        ' Person, "<Name>A</Name>" becomes "<Person><Name>A</Name></Person>", while "<Person>" or
        ' "<Person/>" is left as it is. Leading whitespace or an XML declaration also triggers
        ' wrapping.
        If Not System.Text.RegularExpressions.Regex.IsMatch(xml, "^<" & System.Text.RegularExpressions.Regex.Escape(sTName) & "[\s/>]") Then
            xml = "<" & sTName & ">" & xml & "</" & sTName & ">"
        End If
        Dim rdr As New StringReader(xml)
        Dim oObj As T = CType(ser.Deserialize(rdr), T)

        rdr.Close()
        Return oObj
    End Function

    Public Shared Function ToXML(Of T)(ByVal o As T) As String
        Dim ser As New XmlSerializer(GetType(T))
        Dim wrt As New StringWriter()

        ser.Serialize(wrt, o)

        Dim xml As String = wrt.GetStringBuilder().ToString()
        wrt.Close()

        Dim xmlDoc As New System.Xml.XmlDocument()
        xmlDoc.LoadXml(xml)

        ' Returns only the root's inner XML, dropping the declaration and the root element itself.
        Return xmlDoc.DocumentElement.InnerXml
    End Function

#End Region

#Region "BINARY"

    ''' <summary>
    ''' Writes are serialized against each other and reads against each other, but one read and one
    ''' write can use the formatter at the same time.
    ''' </summary>
    Private Shared soFormatter As New BinaryFormatter
    Private Shared soBinaryWriteLock As Object = New Object
    Private Shared soBinaryReadLock As Object = New Object

    Public Shared Function ToBytes(Of T)(obj As T) As Byte()
        SyncLock soBinaryWriteLock
            Dim oStream As New MemoryStream
            soFormatter.Serialize(oStream, obj)

            Dim aBytes() As Byte = oStream.ToArray

            oStream.Close()

            Return aBytes
        End SyncLock
    End Function

    Public Shared Function FromBytes(Of T)(aBytes() As Byte) As T
        SyncLock soBinaryReadLock
            Dim oStream As New MemoryStream
            ' Copies the input into a fresh stream and rewinds it. aBytes must not be Nothing.
            oStream.Write(aBytes, 0, aBytes.Length)
            oStream.Seek(0, SeekOrigin.Begin)

            Return soFormatter.Deserialize(oStream)
        End SyncLock
    End Function

#End Region

End Class
End Namespace
