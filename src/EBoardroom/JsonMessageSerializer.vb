' JSON conversion through DataContractJsonSerializer using UTF-8, building a new serializer per
' call for the object's runtime type or the requested type.
Imports System.Text
Imports System.IO
Imports System.Runtime.Serialization.Json

Public Class JsonMessageSerializer
    Public Function Serialize(message As Object) As String
        ' Uses the runtime type of the object, so a Nothing message throws here.
        Dim serializer = New DataContractJsonSerializer(message.GetType())
        Using stream = New MemoryStream()
            serializer.WriteObject(stream, message)
            Return Encoding.UTF8.GetString(stream.ToArray())
        End Using
    End Function

    Public Function Deserialize(json As String, messaType As Type) As Object
        Dim deserializer = New DataContractJsonSerializer(messaType)
        Using stream = New MemoryStream(Encoding.UTF8.GetBytes(json))
            Return deserializer.ReadObject(stream)
        End Using
    End Function
End Class
