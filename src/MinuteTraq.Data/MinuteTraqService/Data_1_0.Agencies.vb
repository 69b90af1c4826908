' Exposes the operations of a remote SOAP service as client methods, each turning its arguments
' into an ordered object array and passing it to the inherited SoapHttpClientProtocol plumbing,
' which sends the request and turns the reply into an M2Common.DB_1_0 dataset. Every operation
' comes in three call styles that share the same metadata: a blocking call through Invoke, a
' Begin/End pair through BeginInvoke and EndInvoke, and an event-based Async pair through
' InvokeAsync. The Async style keeps one completion delegate per operation in a field, creates it
' on first use, and raises the matching Completed event only when a handler is attached.
' Disconnect is the one operation that returns nothing.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MinuteTraqService
    
    Partial Public Class Data_1_0
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The attribute fixes the SOAPAction header and the request and response namespaces, which
        ''' must match the service exactly. Wrapped, literal style means the request is one element
        ''' named after the method with a child element per parameter, named after the parameter, so
        ''' renaming RecordTypeID or ID changes the XML on the wire. The Begin and Async variants
        ''' carry no attribute and reuse this metadata by looking up the method named
        ''' "AccessLogGet".
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AccessLogGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AccessLogGet(ByVal RecordTypeID As Integer, ByVal ID As Long) As M2Common.DB_1_0
            ' Invoke maps the array to the parameters by position, so {RecordTypeID, ID} must keep
            ' the declared order; with RecordTypeID = 3 and ID = 42 the body holds RecordTypeID 3
            ' and ID 42. The call blocks until the reply arrives, and a SOAP fault from the server
            ' surfaces as a SoapException.
            Dim results() As Object = Me.Invoke("AccessLogGet", New Object() {RecordTypeID, ID})
            ' results(0) holds the deserialized return value. CType leaves Nothing as Nothing but
            ' throws InvalidCastException if the reply deserialized to a different type.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Returns as soon as the request starts; callback runs on a worker thread when the reply
        ''' is in, and asyncState comes back as the IAsyncResult's AsyncState so the caller can tell
        ''' calls apart.
        ''' </summary>
        Public Function BeginAccessLogGet(ByVal RecordTypeID As Integer, ByVal ID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name string is how the base class finds the sync method's metadata, so
            ' it must stay identical to the name of AccessLogGet.
            Return Me.BeginInvoke("AccessLogGet", New Object() {RecordTypeID, ID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Accepts only an IAsyncResult from BeginAccessLogGet, blocks if the call has not yet
        ''' finished, and rethrows any failure from the call, so it must be called even when the
        ''' result is not needed.
        ''' </summary>
        Public Function EndAccessLogGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState, so only one such call should be outstanding at a
        ''' time, as the base class keys pending async calls by their userState.
        ''' </summary>
        Public Overloads Sub AccessLogGetAsync(ByVal RecordTypeID As Integer, ByVal ID As Long)
            Me.AccessLogGetAsync(RecordTypeID, ID, Nothing)
        End Sub
        
        Public Overloads Sub AccessLogGetAsync(ByVal RecordTypeID As Integer, ByVal ID As Long, ByVal userState As Object)
            ' The completion delegate is built once and kept in the field, so repeated calls reuse
            ' it instead of allocating a new delegate each time.
            If (Me.AccessLogGetOperationCompleted Is Nothing) Then
                Me.AccessLogGetOperationCompleted = AddressOf Me.OnAccessLogGetOperationCompleted
            End If
            ' Returns at once; the call can be cancelled with CancelAsync passing the same
            ' userState, and overlapping calls need distinct userState objects.
            Me.InvokeAsync("AccessLogGet", New Object() {RecordTypeID, ID}, Me.AccessLogGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs through the synchronization context captured when the call started, so on a UI
        ''' thread the event is raised back on that thread; arg is always the base class's
        ''' InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnAccessLogGetOperationCompleted(ByVal arg As Object)
            ' With no handler attached the reply is dropped, including any error or cancellation,
            ' so a caller must subscribe before starting the call.
            If (Not (Me.AccessLogGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error and Cancelled are handed over unchanged; a handler should check
                ' Error and Cancelled before reading the result, because Results carries nothing
                ' useful when the call failed.
                RaiseEvent AccessLogGetCompleted(Me, New AccessLogGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes no arguments, so its wrapped request element is empty and only the
        ''' SOAPAction and namespaces identify it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AgencySettingGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AgencySettingGet() As M2Common.DB_1_0
            ' New Object(-1) {} has upper bound -1, which gives a zero-length array that matches
            ' the zero parameters; passing Nothing instead would not describe an empty argument
            ' list.
            Dim results() As Object = Me.Invoke("AgencySettingGet", New Object(-1) {})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginAgencySettingGet(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty argument array as the blocking call, so all three call styles
            ' send identical requests.
            Return Me.BeginInvoke("AgencySettingGet", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be paired with the IAsyncResult returned by BeginAgencySettingGet; a failure during
        ''' the call is thrown here, not in Begin.
        ''' </summary>
        Public Function EndAgencySettingGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub AgencySettingGetAsync()
            Me.AgencySettingGetAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-delegate and userState rules as the other Async methods; the delegate field is
        ''' specific to this operation so completions never cross operations.
        ''' </summary>
        Public Overloads Sub AgencySettingGetAsync(ByVal userState As Object)
            If (Me.AgencySettingGetOperationCompleted Is Nothing) Then
                Me.AgencySettingGetOperationCompleted = AddressOf Me.OnAgencySettingGetOperationCompleted
            End If
            Me.InvokeAsync("AgencySettingGet", New Object(-1) {}, Me.AgencySettingGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnAgencySettingGetOperationCompleted(ByVal arg As Object)
            ' With no handler subscribed to AgencySettingGetCompleted, the completed result is
            ' discarded.
            If (Not (Me.AgencySettingGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AgencySettingGetCompleted(Me, New AgencySettingGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a whole DB_1_0 dataset and receives one back. The returned object is deserialized
        ''' from the response XML, so it is a separate object from ds, and callers should read the
        ''' server's changes from the return value rather than from ds.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AgencySettingUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AgencySettingUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' ds is the only argument, so it is serialized as the single child element named ds.
            Dim results() As Object = Me.Invoke("AgencySettingUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginAgencySettingUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-element argument array as the blocking call; ds is serialized when the
            ' request is sent.
            Return Me.BeginInvoke("AgencySettingUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The dataset returned here is the server's reply and is distinct from the ds passed to
        ''' BeginAgencySettingUpdate.
        ''' </summary>
        Public Function EndAgencySettingUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub AgencySettingUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.AgencySettingUpdateAsync(ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState passed here comes back in the Completed event args, which is how a handler
        ''' links a reply to the dataset it sent.
        ''' </summary>
        Public Overloads Sub AgencySettingUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.AgencySettingUpdateOperationCompleted Is Nothing) Then
                Me.AgencySettingUpdateOperationCompleted = AddressOf Me.OnAgencySettingUpdateOperationCompleted
            End If
            Me.InvokeAsync("AgencySettingUpdate", New Object() {ds}, Me.AgencySettingUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnAgencySettingUpdateOperationCompleted(ByVal arg As Object)
            ' The check covers only subscription; it says nothing about whether the update
            ' succeeded, which the handler learns from the Error in the args.
            If (Not (Me.AgencySettingUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AgencySettingUpdateCompleted(Me, New AgencySettingUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request and reply shape as AgencySettingUpdate; only the operation name, and so the
        ''' SOAPAction, differs, so whatever separates the two is decided by the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AgencySettingUpdateUnrestricted", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AgencySettingUpdateUnrestricted(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' Sends ds under the "AgencySettingUpdateUnrestricted" name, so using the wrong one of
            ' the two update methods sends the request to the other server operation with no error
            ' on the client.
            Dim results() As Object = Me.Invoke("AgencySettingUpdateUnrestricted", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginAgencySettingUpdateUnrestricted(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string must match this method, not AgencySettingUpdate, or BeginInvoke
            ' would use the other operation's metadata.
            Return Me.BeginInvoke("AgencySettingUpdateUnrestricted", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndAgencySettingUpdateUnrestricted(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Same cast rule as the blocking call: Nothing stays Nothing, a different type throws.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub AgencySettingUpdateUnrestrictedAsync(ByVal ds As M2Common.DB_1_0)
            Me.AgencySettingUpdateUnrestrictedAsync(ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' Stores its own completion delegate, independent of the one for AgencySettingUpdate.
        ''' </summary>
        Public Overloads Sub AgencySettingUpdateUnrestrictedAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.AgencySettingUpdateUnrestrictedOperationCompleted Is Nothing) Then
                Me.AgencySettingUpdateUnrestrictedOperationCompleted = AddressOf Me.OnAgencySettingUpdateUnrestrictedOperationCompleted
            End If
            Me.InvokeAsync("AgencySettingUpdateUnrestricted", New Object() {ds}, Me.AgencySettingUpdateUnrestrictedOperationCompleted, userState)
        End Sub
        
        Private Sub OnAgencySettingUpdateUnrestrictedOperationCompleted(ByVal arg As Object)
            If (Not (Me.AgencySettingUpdateUnrestrictedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base args in AgencySettingUpdateUnrestrictedCompletedEventArgs so
                ' handlers of this event get its own typed args.
                RaiseEvent AgencySettingUpdateUnrestrictedCompleted(Me, New AgencySettingUpdateUnrestrictedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A parameterless read whose reply arrives as a DB_1_0; like the other reads, any
        ''' filtering is done by the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AutoLoginCredentialsGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AutoLoginCredentialsGet() As M2Common.DB_1_0
            ' Empty argument array, as for every parameterless operation here.
            Dim results() As Object = Me.Invoke("AutoLoginCredentialsGet", New Object(-1) {})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginAutoLoginCredentialsGet(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same parameterless request without blocking; the matching End call gives
            ' the dataset.
            Return Me.BeginInvoke("AutoLoginCredentialsGet", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndAutoLoginCredentialsGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub AutoLoginCredentialsGetAsync()
            Me.AutoLoginCredentialsGetAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' A Nothing userState is allowed, but then no second call of this operation may be pending
        ''' with the same Nothing state.
        ''' </summary>
        Public Overloads Sub AutoLoginCredentialsGetAsync(ByVal userState As Object)
            If (Me.AutoLoginCredentialsGetOperationCompleted Is Nothing) Then
                Me.AutoLoginCredentialsGetOperationCompleted = AddressOf Me.OnAutoLoginCredentialsGetOperationCompleted
            End If
            Me.InvokeAsync("AutoLoginCredentialsGet", New Object(-1) {}, Me.AutoLoginCredentialsGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnAutoLoginCredentialsGetOperationCompleted(ByVal arg As Object)
            ' Silently drops the reply when nothing is subscribed.
            If (Not (Me.AutoLoginCredentialsGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AutoLoginCredentialsGetCompleted(Me, New AutoLoginCredentialsGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a DB_1_0 and returns the service's DB_1_0 reply, in the same shape as the other
        ''' update operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AutoLoginCredentialsUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AutoLoginCredentialsUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' The parameter element is named ds, taken from the parameter name, so renaming the
            ' parameter changes the request XML.
            Dim results() As Object = Me.Invoke("AutoLoginCredentialsUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginAutoLoginCredentialsUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin and End must both be called for each update, or any server error is never
            ' observed.
            Return Me.BeginInvoke("AutoLoginCredentialsUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndAutoLoginCredentialsUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub AutoLoginCredentialsUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.AutoLoginCredentialsUpdateAsync(ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily stores the completion delegate, then starts the call with the caller's userState.
        ''' </summary>
        Public Overloads Sub AutoLoginCredentialsUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.AutoLoginCredentialsUpdateOperationCompleted Is Nothing) Then
                Me.AutoLoginCredentialsUpdateOperationCompleted = AddressOf Me.OnAutoLoginCredentialsUpdateOperationCompleted
            End If
            Me.InvokeAsync("AutoLoginCredentialsUpdate", New Object() {ds}, Me.AutoLoginCredentialsUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnAutoLoginCredentialsUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.AutoLoginCredentialsUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raised args carry the caller's userState unchanged from the call that
                ' started it.
                RaiseEvent AutoLoginCredentialsUpdateCompleted(Me, New AutoLoginCredentialsUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes one search string and returns matches as a DB_1_0; how the text is matched is up
        ''' to the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AgencyFind", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AgencyFind(ByVal Search As String) As M2Common.DB_1_0
            ' The search string is the only argument, sent as a child element named Search.
            Dim results() As Object = Me.Invoke("AgencyFind", New Object() {Search})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginAgencyFind(ByVal Search As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same argument array as the blocking call.
            Return Me.BeginInvoke("AgencyFind", New Object() {Search}, callback, asyncState)
        End Function
        
        Public Function EndAgencyFind(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub AgencyFindAsync(ByVal Search As String)
            Me.AgencyFindAsync(Search, Nothing)
        End Sub
        
        ''' <summary>
        ''' Repeated searches issued before earlier ones finish each need their own userState to be
        ''' tracked separately.
        ''' </summary>
        Public Overloads Sub AgencyFindAsync(ByVal Search As String, ByVal userState As Object)
            If (Me.AgencyFindOperationCompleted Is Nothing) Then
                Me.AgencyFindOperationCompleted = AddressOf Me.OnAgencyFindOperationCompleted
            End If
            Me.InvokeAsync("AgencyFind", New Object() {Search}, Me.AgencyFindOperationCompleted, userState)
        End Sub
        
        Private Sub OnAgencyFindOperationCompleted(ByVal arg As Object)
            If (Not (Me.AgencyFindCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises AgencyFindCompleted with the typed args built from the base results.
                RaiseEvent AgencyFindCompleted(Me, New AgencyFindCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an Integer AgencyID and a String AgencyName, sent in that order as two named child
        ''' elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AgencyGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AgencyGet(ByVal AgencyID As Integer, ByVal AgencyName As String) As M2Common.DB_1_0
            ' Position in the array decides the element name, so {AgencyID, AgencyName} must match
            ' the parameter order exactly.
            Dim results() As Object = Me.Invoke("AgencyGet", New Object() {AgencyID, AgencyName})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginAgencyGet(ByVal AgencyID As Integer, ByVal AgencyName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two arguments in the same order as the blocking call.
            Return Me.BeginInvoke("AgencyGet", New Object() {AgencyID, AgencyName}, callback, asyncState)
        End Function
        
        Public Function EndAgencyGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub AgencyGetAsync(ByVal AgencyID As Integer, ByVal AgencyName As String)
            Me.AgencyGetAsync(AgencyID, AgencyName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passes the same ordered pair to InvokeAsync, so the three styles of this call send the
        ''' same request.
        ''' </summary>
        Public Overloads Sub AgencyGetAsync(ByVal AgencyID As Integer, ByVal AgencyName As String, ByVal userState As Object)
            If (Me.AgencyGetOperationCompleted Is Nothing) Then
                Me.AgencyGetOperationCompleted = AddressOf Me.OnAgencyGetOperationCompleted
            End If
            Me.InvokeAsync("AgencyGet", New Object() {AgencyID, AgencyName}, Me.AgencyGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnAgencyGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.AgencyGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises AgencyGetCompleted only when there is a subscriber.
                RaiseEvent AgencyGetCompleted(Me, New AgencyGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a date range, a status string and a department number; Date values are serialized
        ''' as XML dateTime.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/WebsiteDashboardGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WebsiteDashboardGet(ByVal DateFrom As Date, ByVal DateTo As Date, ByVal MeetingStatus As String, ByVal DepartmentID As Integer) As M2Common.DB_1_0
            ' Values map to elements by position, so swapping DateFrom and DateTo in this array
            ' would send the later date under DateFrom, with no client error.
            Dim results() As Object = Me.Invoke("WebsiteDashboardGet", New Object() {DateFrom, DateTo, MeetingStatus, DepartmentID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginWebsiteDashboardGet(ByVal DateFrom As Date, ByVal DateTo As Date, ByVal MeetingStatus As String, ByVal DepartmentID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the same four-value order as the blocking call.
            Return Me.BeginInvoke("WebsiteDashboardGet", New Object() {DateFrom, DateTo, MeetingStatus, DepartmentID}, callback, asyncState)
        End Function
        
        Public Function EndWebsiteDashboardGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Forwards all four filters with a Nothing userState.
        ''' </summary>
        Public Overloads Sub WebsiteDashboardGetAsync(ByVal DateFrom As Date, ByVal DateTo As Date, ByVal MeetingStatus As String, ByVal DepartmentID As Integer)
            Me.WebsiteDashboardGetAsync(DateFrom, DateTo, MeetingStatus, DepartmentID, Nothing)
        End Sub
        
        Public Overloads Sub WebsiteDashboardGetAsync(ByVal DateFrom As Date, ByVal DateTo As Date, ByVal MeetingStatus As String, ByVal DepartmentID As Integer, ByVal userState As Object)
            If (Me.WebsiteDashboardGetOperationCompleted Is Nothing) Then
                Me.WebsiteDashboardGetOperationCompleted = AddressOf Me.OnWebsiteDashboardGetOperationCompleted
            End If
            ' The four filters are copied into a new array per call, so changing the caller's
            ' variables afterwards does not alter the request.
            Me.InvokeAsync("WebsiteDashboardGet", New Object() {DateFrom, DateTo, MeetingStatus, DepartmentID}, Me.WebsiteDashboardGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnWebsiteDashboardGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.WebsiteDashboardGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises WebsiteDashboardGetCompleted with the base results, error, cancel flag
                ' and userState.
                RaiseEvent WebsiteDashboardGetCompleted(Me, New WebsiteDashboardGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes four Integer identifiers and one Long, TranscriptLineID, that are sent as five
        ''' named elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/WebsiteWebcastGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WebsiteWebcastGet(ByVal MeetingID As Integer, ByVal MediaID As Integer, ByVal MinutesItemID As Integer, ByVal MediaEventID As Integer, ByVal TranscriptLineID As Long) As M2Common.DB_1_0
            ' Each value is boxed with its declared type, so TranscriptLineID stays a Long in the
            ' array and is serialized as such.
            Dim results() As Object = Me.Invoke("WebsiteWebcastGet", New Object() {MeetingID, MediaID, MinutesItemID, MediaEventID, TranscriptLineID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginWebsiteWebcastGet(ByVal MeetingID As Integer, ByVal MediaID As Integer, ByVal MinutesItemID As Integer, ByVal MediaEventID As Integer, ByVal TranscriptLineID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same five values in the same order as the blocking call.
            Return Me.BeginInvoke("WebsiteWebcastGet", New Object() {MeetingID, MediaID, MinutesItemID, MediaEventID, TranscriptLineID}, callback, asyncState)
        End Function
        
        Public Function EndWebsiteWebcastGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub WebsiteWebcastGetAsync(ByVal MeetingID As Integer, ByVal MediaID As Integer, ByVal MinutesItemID As Integer, ByVal MediaEventID As Integer, ByVal TranscriptLineID As Long)
            Me.WebsiteWebcastGetAsync(MeetingID, MediaID, MinutesItemID, MediaEventID, TranscriptLineID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Async overload takes the same five identifiers plus userState.
        ''' </summary>
        Public Overloads Sub WebsiteWebcastGetAsync(ByVal MeetingID As Integer, ByVal MediaID As Integer, ByVal MinutesItemID As Integer, ByVal MediaEventID As Integer, ByVal TranscriptLineID As Long, ByVal userState As Object)
            If (Me.WebsiteWebcastGetOperationCompleted Is Nothing) Then
                Me.WebsiteWebcastGetOperationCompleted = AddressOf Me.OnWebsiteWebcastGetOperationCompleted
            End If
            ' The array order here must match WebsiteWebcastGet's parameter order, as with the
            ' blocking call.
            Me.InvokeAsync("WebsiteWebcastGet", New Object() {MeetingID, MediaID, MinutesItemID, MediaEventID, TranscriptLineID}, Me.WebsiteWebcastGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnWebsiteWebcastGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.WebsiteWebcastGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises WebsiteWebcastGetCompleted only when there is a subscriber.
                RaiseEvent WebsiteWebcastGetCompleted(Me, New WebsiteWebcastGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a single MeetingID and returns the meeting's data as a DB_1_0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/WebsiteMeetingDetailGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WebsiteMeetingDetailGet(ByVal MeetingID As Integer) As M2Common.DB_1_0
            ' One-element array holding MeetingID.
            Dim results() As Object = Me.Invoke("WebsiteMeetingDetailGet", New Object() {MeetingID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginWebsiteMeetingDetailGet(ByVal MeetingID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("WebsiteMeetingDetailGet", New Object() {MeetingID}, callback, asyncState)
        End Function
        
        Public Function EndWebsiteMeetingDetailGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub WebsiteMeetingDetailGetAsync(ByVal MeetingID As Integer)
            Me.WebsiteMeetingDetailGetAsync(MeetingID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Stores the completion delegate on first use, then starts the call.
        ''' </summary>
        Public Overloads Sub WebsiteMeetingDetailGetAsync(ByVal MeetingID As Integer, ByVal userState As Object)
            If (Me.WebsiteMeetingDetailGetOperationCompleted Is Nothing) Then
                Me.WebsiteMeetingDetailGetOperationCompleted = AddressOf Me.OnWebsiteMeetingDetailGetOperationCompleted
            End If
            Me.InvokeAsync("WebsiteMeetingDetailGet", New Object() {MeetingID}, Me.WebsiteMeetingDetailGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnWebsiteMeetingDetailGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.WebsiteMeetingDetailGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises WebsiteMeetingDetailGetCompleted with the base results.
                RaiseEvent WebsiteMeetingDetailGetCompleted(Me, New WebsiteMeetingDetailGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A parameterless call returning a DB_1_0; whatever session or connection it sets up is
        ''' kept by the service, not by this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/Connect", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Connect() As M2Common.DB_1_0
            ' Empty argument array; the reply dataset is returned to the caller unchanged.
            Dim results() As Object = Me.Invoke("Connect", New Object(-1) {})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginConnect(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Connect", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndConnect(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub ConnectAsync()
            Me.ConnectAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own delegate field, like every other operation here.
        ''' </summary>
        Public Overloads Sub ConnectAsync(ByVal userState As Object)
            If (Me.ConnectOperationCompleted Is Nothing) Then
                Me.ConnectOperationCompleted = AddressOf Me.OnConnectOperationCompleted
            End If
            Me.InvokeAsync("Connect", New Object(-1) {}, Me.ConnectOperationCompleted, userState)
        End Sub
        
        Private Sub OnConnectOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConnectCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises ConnectCompleted; if no handler is attached the reply is lost.
                RaiseEvent ConnectCompleted(Me, New ConnectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns nothing, but the call still waits for the reply, so server faults surface as
        ''' exceptions here as well.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/Disconnect", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Disconnect()
            ' The result array from Invoke is discarded because the operation has no return value.
            Me.Invoke("Disconnect", New Object(-1) {})
        End Sub
        
        Public Function BeginDisconnect(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts Disconnect without blocking; EndDisconnect must still be called to finish it.
            Return Me.BeginInvoke("Disconnect", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Sub EndDisconnect(ByVal asyncResult As System.IAsyncResult)
            ' The call's result is discarded, but this still waits for completion and rethrows any
            ' failure from the call.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub DisconnectAsync()
            ' Forwards with a Nothing userState, so the call cannot be told apart from another
            ' pending Disconnect started without a state.
            Me.DisconnectAsync(Nothing)
        End Sub
        
    End Class
    
End Namespace
