' Serves scripted SOAP replies over HTTP, so the data layer can be exercised without a real
' service. Tests register a reply per operation name with Answer or Fault, and each reply is
' stored as a function in moAnswers. OnContext handles every incoming request: it records the
' operation and headers, picks the reply, and writes it back with the current ConnectionID header,
' gzip-compressed when Gzip is set. Listening starts in the constructor and stops in Dispose.
Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization

''' <summary>
''' A local HTTP listener on 127.0.0.1 that answers the SOAP operations of Data_1_0 the tests give
''' it (an operation name and the DB_1_0 it returns, or a fault), and keeps each request's
''' operation and headers.
''' </summary>
Public Class SoapListener
    Implements IDisposable

    Public Const Ns As String = "http://tempuri.org/MinuteTraqService/Data_1_0"

    Public Class Request
        Public Operation As String
        Public Headers As WebHeaderCollection
    End Class

    Private ReadOnly moListener As New HttpListener
    ''' <summary>
    ''' Each value returns either a DB_1_0, which may be Nothing for a void reply, or a two-element
    ''' string array for a fault. OnContext tells the two apart by type.
    ''' </summary>
    Private ReadOnly moAnswers As New Dictionary(Of String, Func(Of Object))
    ''' <summary>
    ''' The listener's callback thread adds to this list under SyncLock on the list itself.
    ''' </summary>
    Public ReadOnly Requests As New List(Of Request)
    Public ReadOnly Port As Integer
    Public Property ConnectionID As String = "2A"
    Public Property Gzip As Boolean

    Public Sub New()
        ' Binding to port 0 lets the system pick a free loopback port. The probe is stopped
        ' straight away so that HttpListener can take the same port.
        Dim oProbe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        oProbe.Start()
        Port = CType(oProbe.LocalEndpoint, IPEndPoint).Port
        oProbe.Stop()
        moListener.Prefixes.Add("http://127.0.0.1:" & Port & "/")
        moListener.Start()
        ' Only one context is awaited at a time. OnContext asks for the next one before handling
        ' the current request, so requests keep being accepted.
        moListener.BeginGetContext(AddressOf OnContext, Nothing)
    End Sub

    Public ReadOnly Property Server As String
        Get
            Return "127.0.0.1:" & Port
        End Get
    End Property

    ''' <summary>The operation answers with this DataSet (Nothing for a void operation).</summary>
    Public Sub Answer(ByVal sOperation As String, ByVal ds As M2Common.DB_1_0)
        ' A later call for the same operation replaces the earlier reply.
        moAnswers(sOperation) = Function() ds
    End Sub

    ''' <summary>The operation answers with a SOAP fault whose detail holds these elements.</summary>
    Public Sub Fault(ByVal sOperation As String, ByVal sMessage As String, ByVal sDetailXml As String)
        moAnswers(sOperation) = Function() New String() {sMessage, sDetailXml}
    End Sub

    Private Sub OnContext(ByVal ar As IAsyncResult)
        Dim oContext As HttpListenerContext
        Try
            ' Once Dispose closes the listener, the pending callback still runs and EndGetContext
            ' throws. Returning here ends the accept loop.
            oContext = moListener.EndGetContext(ar)
        Catch ex As Exception
            Return
        End Try
        moListener.BeginGetContext(AddressOf OnContext, Nothing)

        ' The operation is the part of the SOAPAction header after its last slash, with the
        ' surrounding quotes removed.
        Dim sAction As String = oContext.Request.Headers("SOAPAction").Trim(""""c)
        Dim sOperation As String = sAction.Substring(sAction.LastIndexOf("/"c) + 1)
        SyncLock Requests
            Requests.Add(New Request With {.Operation = sOperation, .Headers = oContext.Request.Headers})
        End SyncLock

        Dim sBody As String
        Dim iStatus As Integer = 200
        Dim fnAnswer As Func(Of Object) = Nothing
        ' An unscripted operation gets a fault with status 500, so a test that forgets a reply
        ' sees a server error.
        If Not moAnswers.TryGetValue(sOperation, fnAnswer) Then
            sBody = FaultXml("No answer for " & sOperation, "")
            iStatus = 500
        Else
            Dim oAnswer As Object = fnAnswer()
            If TypeOf oAnswer Is String() Then
                sBody = FaultXml(DirectCast(oAnswer, String())(0), DirectCast(oAnswer, String())(1))
                iStatus = 500
            Else
                ' When the reply is Nothing, the Response element is left empty, which suits
                ' operations that return no result.
                sBody = ResponseXml(sOperation, DirectCast(oAnswer, M2Common.DB_1_0))
            End If
        End If

        Dim aBody As Byte() = Encoding.UTF8.GetBytes(sBody)
        If Gzip Then
            Using oOut As New MemoryStream
                ' The GZipStream must be disposed before ToArray so that its final block is
                ' flushed into the MemoryStream.
                Using oZip As New GZipStream(oOut, CompressionMode.Compress)
                    oZip.Write(aBody, 0, aBody.Length)
                End Using
                aBody = oOut.ToArray()
            End Using
            oContext.Response.AddHeader("Content-Encoding", "gzip")
        End If
        oContext.Response.StatusCode = iStatus
        oContext.Response.ContentType = "text/xml; charset=utf-8"
        oContext.Response.AddHeader("ConnectionID", ConnectionID)
        ' The length comes from the final bytes, which are compressed when Gzip is on.
        oContext.Response.ContentLength64 = aBody.Length
        oContext.Response.OutputStream.Write(aBody, 0, aBody.Length)
        oContext.Response.Close()
    End Sub

    Private Shared Function ResponseXml(ByVal sOperation As String, ByVal ds As M2Common.DB_1_0) As String
        Dim sb As New StringBuilder
        sb.Append("<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>")
        sb.Append("<" & sOperation & "Response xmlns=""" & Ns & """>")
        If ds IsNot Nothing Then
            Dim oSettings As New XmlWriterSettings With {.OmitXmlDeclaration = True}
            Using oWriter As XmlWriter = XmlWriter.Create(sb, oSettings)
                ' The DataSet is serialized under a root named after the operation plus Result, in
                ' the service namespace, nested inside the Response element.
                Dim oSerializer As New XmlSerializer(GetType(M2Common.DB_1_0), New XmlRootAttribute(sOperation & "Result") With {.Namespace = Ns})
                oSerializer.Serialize(oWriter, ds)
            End Using
        End If
        sb.Append("</" & sOperation & "Response></soap:Body></soap:Envelope>")
        Return sb.ToString()
    End Function

    Private Shared Function FaultXml(ByVal sMessage As String, ByVal sDetailXml As String) As String
        Return "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body><soap:Fault>" &
            "<faultcode>soap:Server</faultcode><faultstring>" & Global.System.Security.SecurityElement.Escape(sMessage) & "</faultstring>" &
            "<detail>" & sDetailXml & "</detail></soap:Fault></soap:Body></soap:Envelope>"
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        moListener.Close()
    End Sub
End Class
