' Client-side members that call a SOAP web service's parameterless operations and hand back their
' replies. Each operation comes in three forms that share one wire call: a blocking method built
' on Invoke, a Begin/End pair built on BeginInvoke/EndInvoke for callback-style use, and an
' XxxAsync method built on InvokeAsync that reports back through a Completed event. The async
' forms keep one lazily created callback delegate per operation in a field. That callback turns
' the base class's InvokeCompletedEventArgs into an event-specific args object. For any
' value-returning call, the reply arrives as an object array whose first slot holds the return
' value, which the caller casts to its declared type.
Imports MinuteTraq
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Global.MinuteTraq.MinuteTraqService

    Partial Public Class Data_1_0
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        '''<remarks/>
        Public Overloads Sub DisconnectAsync(ByVal userState As Object)
            ' The callback delegate is created on first use and kept in the field, so later calls
            ' reuse the same instance instead of building a new one each time.
            If (Me.DisconnectOperationCompleted Is Nothing) Then
                Me.DisconnectOperationCompleted = AddressOf Me.OnDisconnectOperationCompleted
            End If
            ' Disconnect takes no arguments, so a zero-length array is sent. userState travels
            ' with the call, comes back in the event args, and is the key CancelAsync uses to pick
            ' out this pending call.
            Me.InvokeAsync("Disconnect", New Object(-1) {}, Me.DisconnectOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs when an asynchronous Disconnect finishes; arg is the InvokeCompletedEventArgs built
        ''' by the base class. The operation returns nothing, so only error, cancellation and
        ''' userState are passed on, in a plain AsyncCompletedEventArgs.
        ''' </summary>
        Private Sub OnDisconnectOperationCompleted(ByVal arg As Object)
            ' DisconnectCompletedEvent is the hidden backing field VB creates for the
            ' DisconnectCompleted event. With no handler attached it is Nothing, and the outcome
            ' of the call, including any error, is dropped without notice.
            If (Not (Me.DisconnectCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DisconnectCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/KeepAlive", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub KeepAlive()
            ' Blocks until the server replies; New Object(-1) {} is an empty array because the
            ' operation has no parameters. No value comes back, so the returned array is ignored,
            ' and a SOAP fault or transport error is thrown straight to the caller.
            Me.Invoke("KeepAlive", New Object(-1) {})
        End Sub

        '''<remarks/>
        Public Function BeginKeepAlive(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking; callback fires when it finishes, and
            ' asyncState is handed back through the returned IAsyncResult.
            Return Me.BeginInvoke("KeepAlive", New Object(-1) {}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Sub EndKeepAlive(ByVal asyncResult As System.IAsyncResult)
            ' Needs the IAsyncResult returned by BeginKeepAlive. It waits if the call is still
            ' running and throws any error the call produced, so it is worth calling even though
            ' there is no result.
            Me.EndInvoke(asyncResult)
        End Sub

        '''<remarks/>
        Public Overloads Sub KeepAliveAsync()
            ' Passes Nothing as userState, so handlers of KeepAliveCompleted see Nothing in
            ' UserState.
            Me.KeepAliveAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub KeepAliveAsync(ByVal userState As Object)
            ' Same lazy setup as the other async methods: one delegate per operation, kept for the
            ' life of the proxy.
            If (Me.KeepAliveOperationCompleted Is Nothing) Then
                Me.KeepAliveOperationCompleted = AddressOf Me.OnKeepAliveOperationCompleted
            End If
            ' Returns at once; completion arrives through OnKeepAliveOperationCompleted, which the
            ' base class posts through the synchronization context captured when the call began.
            Me.InvokeAsync("KeepAlive", New Object(-1) {}, Me.KeepAliveOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Turns KeepAlive's completion data into a KeepAliveCompleted event; as with Disconnect,
        ''' there is no result to pass on.
        ''' </summary>
        Private Sub OnKeepAliveOperationCompleted(ByVal arg As Object)
            ' When no handler is subscribed, the cast and the event are both skipped.
            If (Not (Me.KeepAliveCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync hands its callback an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent KeepAliveCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/StartupDataGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function StartupDataGet() As M2Common.DB_1_0
            ' Invoke returns one element per return value and out parameter; this operation has
            ' only a return value, so results(0) is that value.
            Dim results() As Object = Me.Invoke("StartupDataGet", New Object(-1) {})
            ' CType here is a cast, not a conversion: Nothing from the server passes through as
            ' Nothing, and an object of another type would throw InvalidCastException.
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        '''<remarks/>
        Public Function BeginStartupDataGet(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of StartupDataGet; the DB_1_0 reply is read later through
            ' EndStartupDataGet with the returned IAsyncResult.
            Return Me.BeginInvoke("StartupDataGet", New Object(-1) {}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndStartupDataGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' EndInvoke blocks until the reply is in and rethrows any failure from the call before
            ' the array is read, so the cast below runs only on success.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        '''<remarks/>
        Public Overloads Sub StartupDataGetAsync()
            ' Overload that passes Nothing as userState.
            Me.StartupDataGetAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub StartupDataGetAsync(ByVal userState As Object)
            If (Me.StartupDataGetOperationCompleted Is Nothing) Then
                Me.StartupDataGetOperationCompleted = AddressOf Me.OnStartupDataGetOperationCompleted
            End If
            ' The completion callback receives the reply array along with the outcome and wraps
            ' both for the StartupDataGetCompleted event.
            Me.InvokeAsync("StartupDataGet", New Object(-1) {}, Me.StartupDataGetOperationCompleted, userState)
        End Sub

        Private Sub OnStartupDataGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.StartupDataGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed on unread, together with Error, Cancelled and UserState, so
                ' the handler receives both the reply and the outcome in one object.
                RaiseEvent StartupDataGetCompleted(Me, New StartupDataGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/GetFullTextNoiseList", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetFullTextNoiseList() As String
            ' The reply is a single String in results(0).
            Dim results() As Object = Me.Invoke("GetFullTextNoiseList", New Object(-1) {})
            ' A string the server sends as nil arrives as Nothing and passes through the cast
            ' unchanged.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetFullTextNoiseList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of GetFullTextNoiseList; pair it with EndGetFullTextNoiseList.
            Return Me.BeginInvoke("GetFullTextNoiseList", New Object(-1) {}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetFullTextNoiseList(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the call is rethrown here, before the string is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetFullTextNoiseListAsync()
            ' Overload that passes Nothing as userState.
            Me.GetFullTextNoiseListAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetFullTextNoiseListAsync(ByVal userState As Object)
            If (Me.GetFullTextNoiseListOperationCompleted Is Nothing) Then
                Me.GetFullTextNoiseListOperationCompleted = AddressOf Me.OnGetFullTextNoiseListOperationCompleted
            End If
            ' The callback stored above fires once the reply arrives or the call fails or is
            ' cancelled.
            Me.InvokeAsync("GetFullTextNoiseList", New Object(-1) {}, Me.GetFullTextNoiseListOperationCompleted, userState)
        End Sub

        Private Sub OnGetFullTextNoiseListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFullTextNoiseListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed args from the whole reply array; nothing is cast at this point.
                RaiseEvent GetFullTextNoiseListCompleted(Me, New GetFullTextNoiseListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/GetClientUpdateInfo", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetClientUpdateInfo() As System.Xml.XmlNode
            ' The reply comes back as an XmlNode, so its content is kept as raw XML for the caller
            ' to read with the DOM rather than mapped to a typed object.
            Dim results() As Object = Me.Invoke("GetClientUpdateInfo", New Object(-1) {})
            ' Nothing is returned as Nothing; any other object type would throw
            ' InvalidCastException.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Function BeginGetClientUpdateInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of GetClientUpdateInfo; the XmlNode is read through
            ' EndGetClientUpdateInfo.
            Return Me.BeginInvoke("GetClientUpdateInfo", New Object(-1) {}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetClientUpdateInfo(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Waits for the reply if needed and rethrows any error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub GetClientUpdateInfoAsync()
            ' Overload that passes Nothing as userState.
            Me.GetClientUpdateInfoAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetClientUpdateInfoAsync(ByVal userState As Object)
            If (Me.GetClientUpdateInfoOperationCompleted Is Nothing) Then
                Me.GetClientUpdateInfoOperationCompleted = AddressOf Me.OnGetClientUpdateInfoOperationCompleted
            End If
            ' Completion is reported through OnGetClientUpdateInfoOperationCompleted.
            Me.InvokeAsync("GetClientUpdateInfo", New Object(-1) {}, Me.GetClientUpdateInfoOperationCompleted, userState)
        End Sub

        Private Sub OnGetClientUpdateInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetClientUpdateInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the reply array and outcome to GetClientUpdateInfoCompleted handlers.
                RaiseEvent GetClientUpdateInfoCompleted(Me, New GetClientUpdateInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/GetEncoderUpdateInfo", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetEncoderUpdateInfo() As System.Xml.XmlNode
            ' Same shape as GetClientUpdateInfo: no arguments, one XmlNode in results(0).
            Dim results() As Object = Me.Invoke("GetEncoderUpdateInfo", New Object(-1) {})
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Function BeginGetEncoderUpdateInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of GetEncoderUpdateInfo; its IAsyncResult must go to
            ' EndGetEncoderUpdateInfo.
            Return Me.BeginInvoke("GetEncoderUpdateInfo", New Object(-1) {}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetEncoderUpdateInfo(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke rethrows the call's error, if any, before the cast.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub GetEncoderUpdateInfoAsync()
            ' Overload that passes Nothing as userState.
            Me.GetEncoderUpdateInfoAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetEncoderUpdateInfoAsync(ByVal userState As Object)
            If (Me.GetEncoderUpdateInfoOperationCompleted Is Nothing) Then
                Me.GetEncoderUpdateInfoOperationCompleted = AddressOf Me.OnGetEncoderUpdateInfoOperationCompleted
            End If
            ' Uses the delegate cached in GetEncoderUpdateInfoOperationCompleted.
            Me.InvokeAsync("GetEncoderUpdateInfo", New Object(-1) {}, Me.GetEncoderUpdateInfoOperationCompleted, userState)
        End Sub

        Private Sub OnGetEncoderUpdateInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEncoderUpdateInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the reply array and outcome to GetEncoderUpdateInfoCompleted handlers;
                ' without a handler nothing is raised.
                RaiseEvent GetEncoderUpdateInfoCompleted(Me, New GetEncoderUpdateInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/GetEncoderG2UpdateInfo", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetEncoderG2UpdateInfo() As System.Xml.XmlNode
            ' Separate operation from GetEncoderUpdateInfo with the same return shape; results(0)
            ' holds the XmlNode.
            Dim results() As Object = Me.Invoke("GetEncoderG2UpdateInfo", New Object(-1) {})
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Function BeginGetEncoderG2UpdateInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of GetEncoderG2UpdateInfo.
            Return Me.BeginInvoke("GetEncoderG2UpdateInfo", New Object(-1) {}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetEncoderG2UpdateInfo(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Blocks until the reply is in and rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub GetEncoderG2UpdateInfoAsync()
            ' Overload that passes Nothing as userState.
            Me.GetEncoderG2UpdateInfoAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetEncoderG2UpdateInfoAsync(ByVal userState As Object)
            If (Me.GetEncoderG2UpdateInfoOperationCompleted Is Nothing) Then
                Me.GetEncoderG2UpdateInfoOperationCompleted = AddressOf Me.OnGetEncoderG2UpdateInfoOperationCompleted
            End If
            ' Non-blocking; the result arrives through the GetEncoderG2UpdateInfoCompleted event.
            Me.InvokeAsync("GetEncoderG2UpdateInfo", New Object(-1) {}, Me.GetEncoderG2UpdateInfoOperationCompleted, userState)
        End Sub

        Private Sub OnGetEncoderG2UpdateInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEncoderG2UpdateInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the reply array and outcome to the event args object unread.
                RaiseEvent GetEncoderG2UpdateInfoCompleted(Me, New GetEncoderG2UpdateInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/LicenseGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function LicenseGet() As M2Common.DB_1_0
            ' Returns a DB_1_0 object like StartupDataGet, taken from results(0).
            Dim results() As Object = Me.Invoke("LicenseGet", New Object(-1) {})
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        '''<remarks/>
        Public Function BeginLicenseGet(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of LicenseGet; read the result with EndLicenseGet.
            Return Me.BeginInvoke("LicenseGet", New Object(-1) {}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndLicenseGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Rethrows any error from the call before the DB_1_0 cast.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        '''<remarks/>
        Public Overloads Sub LicenseGetAsync()
            ' Overload that passes Nothing as userState.
            Me.LicenseGetAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub LicenseGetAsync(ByVal userState As Object)
            If (Me.LicenseGetOperationCompleted Is Nothing) Then
                Me.LicenseGetOperationCompleted = AddressOf Me.OnLicenseGetOperationCompleted
            End If
            ' Completion goes through OnLicenseGetOperationCompleted on the captured context.
            Me.InvokeAsync("LicenseGet", New Object(-1) {}, Me.LicenseGetOperationCompleted, userState)
        End Sub

        Private Sub OnLicenseGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.LicenseGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler gets the reply array and outcome through
                ' LicenseGetCompletedEventArgs.
                RaiseEvent LicenseGetCompleted(Me, New LicenseGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/LicenseGetSerial", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function LicenseGetSerial() As String
            ' The reply is one String in results(0); a nil reply yields Nothing.
            Dim results() As Object = Me.Invoke("LicenseGetSerial", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginLicenseGetSerial(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of LicenseGetSerial.
            Return Me.BeginInvoke("LicenseGetSerial", New Object(-1) {}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndLicenseGetSerial(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the reply if needed and rethrows any failure from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub LicenseGetSerialAsync()
            ' Overload that passes Nothing as userState.
            Me.LicenseGetSerialAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub LicenseGetSerialAsync(ByVal userState As Object)
            If (Me.LicenseGetSerialOperationCompleted Is Nothing) Then
                Me.LicenseGetSerialOperationCompleted = AddressOf Me.OnLicenseGetSerialOperationCompleted
            End If
            ' Non-blocking; the serial string arrives through LicenseGetSerialCompleted.
            Me.InvokeAsync("LicenseGetSerial", New Object(-1) {}, Me.LicenseGetSerialOperationCompleted, userState)
        End Sub

        Private Sub OnLicenseGetSerialOperationCompleted(ByVal arg As Object)
            If (Not (Me.LicenseGetSerialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the reply array and outcome unread to the typed args object.
                RaiseEvent LicenseGetSerialCompleted(Me, New LicenseGetSerialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows hides the base method behind one with the same signature that just calls it.
            ' The userState given to an XxxAsync call selects which pending call is cancelled.
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Reports whether url names the host localhost, compared without regard to case, on a port
        ''' of 1024 or above. Example: host LOCALHOST on port 8080 gives True; the same host with no
        ''' port given takes the scheme default, 80 for http, and gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing url returns False before any parsing.
            If ((url Is Nothing) _
                        OrElse (url Is String.Empty)) Then
                Return False
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed string, so
            ' such input ends in an exception rather than False.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the explicit port, or the scheme's default when none is given; both tests
            ' must pass.
            If ((wsUri.Port >= 1024) _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return True
            End If
            Return False
        End Function
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class VoteResultGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The reply array exactly as received; only Result reads it.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly can create it; the outcome goes to the base class
        ''' and the reply array is kept as it is.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Throws TargetInvocationException wrapping Error if the call failed, or
                ' InvalidOperationException if it was cancelled, so the array is read only after a
                ' successful call.
                Me.RaiseExceptionIfNecessary()
                ' On success the first slot holds the return value; Nothing in it yields Nothing.
                Return CType(Me.results(0), M2Common.DB_1_0)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class VoteResultUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Reply array for the VoteResultUpdate call.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Stores the array without checking it; a failed call may leave it empty or Nothing.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Guards the read below: a failed or cancelled call throws here instead of
                ' indexing the array.
                Me.RaiseExceptionIfNecessary()
                ' Casts the first slot to DB_1_0; any other object type there throws
                ' InvalidCastException.
                Return CType(Me.results(0), M2Common.DB_1_0)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class VoteTermUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Reply array for the VoteTermUpdate call.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Outcome to the base class; the array is held for Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Error and cancellation are checked on every read of Result, not once at
                ' construction.
                Me.RaiseExceptionIfNecessary()
                ' Returns the DB_1_0 from the first slot.
                Return CType(Me.results(0), M2Common.DB_1_0)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class VotePassBasisGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Reply array for the VotePassBasisGet call.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Takes the same four values every args class in this namespace takes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Throws if the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary()
                ' First slot cast to DB_1_0.
                Return CType(Me.results(0), M2Common.DB_1_0)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class VotePassBasisUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Reply array for the VotePassBasisUpdate call.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Stores the outcome and the array; nothing is cast yet.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A handler reading Result after an error gets the wrapped exception here.
                Me.RaiseExceptionIfNecessary()
                ' Returns the same object on every read, since the array is never changed.
                Return CType(Me.results(0), M2Common.DB_1_0)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class TranscriptGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Reply array for the TranscriptGet call.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Outcome to the base class, array kept for Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Raises the stored error or a cancellation error before any read.
                Me.RaiseExceptionIfNecessary()
                ' First slot as DB_1_0.
                Return CType(Me.results(0), M2Common.DB_1_0)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class TranscriptUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Reply array for the TranscriptUpdate call.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Same constructor shape as the other args classes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Throws on error or cancellation.
                Me.RaiseExceptionIfNecessary()
                ' The cast runs on each read of Result.
                Return CType(Me.results(0), M2Common.DB_1_0)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class TranscriptImportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Reply array for the TranscriptImport call.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Stores the outcome and the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Error and cancellation are checked before the array is touched.
                Me.RaiseExceptionIfNecessary()
                ' Returns results(0) as DB_1_0.
                Return CType(Me.results(0), M2Common.DB_1_0)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class UserAccountGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Reply array for the UserAccountGet call.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend constructor; the array is kept as received.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A cancelled call throws InvalidOperationException here.
                Me.RaiseExceptionIfNecessary()
                ' Returns the first slot as DB_1_0.
                Return CType(Me.results(0), M2Common.DB_1_0)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class UserAccountUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Reply array for the UserAccountUpdate call.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Outcome to the base class, array kept for Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Throws on error or cancellation.
                Me.RaiseExceptionIfNecessary()
                ' First slot cast to DB_1_0.
                Return CType(Me.results(0), M2Common.DB_1_0)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class UserAccountBeginPasswordResetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Reply array for the UserAccountBeginPasswordReset call.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Stores the outcome and the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A failed call's error surfaces here, wrapped in TargetInvocationException.
                Me.RaiseExceptionIfNecessary()
                ' Returns results(0) as DB_1_0.
                Return CType(Me.results(0), M2Common.DB_1_0)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class UserAccountSetPasswordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Reply array for the UserAccountSetPassword call.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Same shape as the other args classes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Throws on error or cancellation.
                Me.RaiseExceptionIfNecessary()
                ' First slot cast to DB_1_0.
                Return CType(Me.results(0), M2Common.DB_1_0)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class UserAccountSetMeetingGroupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Reply array for the UserAccountSetMeetingGroup call.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Outcome to the base class, array kept for Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Guards the read below against failed or cancelled calls.
                Me.RaiseExceptionIfNecessary()
                ' Returns the DB_1_0 from the first slot.
                Return CType(Me.results(0), M2Common.DB_1_0)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class UserMRUGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Reply array for the UserMRUGet call.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Stores the outcome and the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Throws on error or cancellation.
                Me.RaiseExceptionIfNecessary()
                ' First slot as DB_1_0.
                Return CType(Me.results(0), M2Common.DB_1_0)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class UserMRUUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Reply array for the UserMRUUpdate call.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend constructor; outcome to the base class, array kept for Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Throws if the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary()
                ' Returns results(0) cast to DB_1_0.
                Return CType(Me.results(0), M2Common.DB_1_0)
            End Get
        End Property
    End Class

End Namespace
