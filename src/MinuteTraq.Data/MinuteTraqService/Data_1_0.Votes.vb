' Calls the remote SOAP service's vote-result, vote-term, vote-pass-basis and transcript
' operations, exchanging integer IDs or M2Common.DB_1_0 values over HTTP. Each operation has three
' forms that send the same wire call: a blocking method built on Invoke, a Begin/End pair built on
' BeginInvoke/EndInvoke, and an event-based Async overload built on InvokeAsync. The event form
' creates a completion delegate the first time it is used, stores it in a per-operation field, and
' reuses it for later calls. When the call finishes, the matching On...OperationCompleted handler
' repackages the library's InvokeCompletedEventArgs and raises that operation's Completed event.
' Operation names are passed as strings and must match the method names, because the base class
' finds the method by that name to read its SOAP attribute.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MinuteTraqService
    
    Partial Public Class Data_1_0
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The attribute sets the SOAPAction header and the request and response namespaces. With
        ''' Literal use and Wrapped style, the body is one element named after the operation,
        ''' holding one child element per parameter. Renaming VoteResultID therefore changes the XML
        ''' the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/VoteResultDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub VoteResultDelete(ByVal VoteResultID As Integer)
            ' Blocks until the response arrives. A SOAP fault surfaces as a SoapException and a
            ' transport failure as a WebException. The returned array is ignored because this
            ' operation yields no value.
            Me.Invoke("VoteResultDelete", New Object() {VoteResultID})
        End Sub
        
        ''' <summary>
        ''' asyncState comes back as the IAsyncResult's AsyncState, and the callback may run on a
        ''' thread other than the caller's. The caller must later pass the returned IAsyncResult to
        ''' EndVoteResultDelete.
        ''' </summary>
        Public Function BeginVoteResultDelete(ByVal VoteResultID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VoteResultDelete", New Object() {VoteResultID}, callback, asyncState)
        End Function
        
        Public Sub EndVoteResultDelete(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke waits if the call is still running and rethrows any fault or transport
            ' error from it, so skipping this step hides failures.
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState, which leaves the completion event with no token to tell
        ''' this call apart from other pending ones.
        ''' </summary>
        Public Overloads Sub VoteResultDeleteAsync(ByVal VoteResultID As Integer)
            Me.VoteResultDeleteAsync(VoteResultID, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back in the Completed event's arguments and is the token CancelAsync
        ''' uses to find this pending call.
        ''' </summary>
        Public Overloads Sub VoteResultDeleteAsync(ByVal VoteResultID As Integer, ByVal userState As Object)
            ' The delegate is created once, so every later call on this instance reuses the same
            ' SendOrPostCallback.
            If (Me.VoteResultDeleteOperationCompleted Is Nothing) Then
                Me.VoteResultDeleteOperationCompleted = AddressOf Me.OnVoteResultDeleteOperationCompleted
            End If
            ' Returns at once. When the response or an error arrives, the library posts
            ' OnVoteResultDeleteOperationCompleted through the synchronization context captured
            ' here, so under a UI context the event runs on the calling thread.
            Me.InvokeAsync("VoteResultDelete", New Object() {VoteResultID}, Me.VoteResultDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnVoteResultDeleteOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the outcome of the call, including any error, is dropped
            ' without notice.
            If (Not (Me.VoteResultDeleteCompletedEvent) Is Nothing) Then
                ' The library hands this completion callback an InvokeCompletedEventArgs, which is
                ' why the cast holds for calls started by VoteResultDeleteAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Deletion returns nothing, so the plain AsyncCompletedEventArgs carries only the
                ' error, the cancelled flag and userState. Handlers must check Error before
                ' assuming the call succeeded.
                RaiseEvent VoteResultDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding shape as the delete call. The response's wrapped return element becomes the
        ''' first entry of the result array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/VoteResultGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VoteResultGet(ByVal VoteResultID As Integer) As M2Common.DB_1_0
            ' For VoteResultGet(5) the parameter array is {5}, which the serializer writes as a
            ' VoteResultID element with value 5.
            Dim results() As Object = Me.Invoke("VoteResultGet", New Object() {VoteResultID})
            ' results(0) holds the deserialized return value. If the response has no return
            ' element, it is Nothing, and CType then yields Nothing instead of throwing.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginVoteResultGet(ByVal VoteResultID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VoteResultGet", New Object() {VoteResultID}, callback, asyncState)
        End Function
        
        Public Function EndVoteResultGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke returns the same array Invoke would, so this cast mirrors the blocking
            ' form; any fault is thrown here, not at Begin.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub VoteResultGetAsync(ByVal VoteResultID As Integer)
            Me.VoteResultGetAsync(VoteResultID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Every VoteResultGetAsync call on this instance shares the one delegate field, so
        ''' concurrent calls are told apart only by their userState.
        ''' </summary>
        Public Overloads Sub VoteResultGetAsync(ByVal VoteResultID As Integer, ByVal userState As Object)
            If (Me.VoteResultGetOperationCompleted Is Nothing) Then
                Me.VoteResultGetOperationCompleted = AddressOf Me.OnVoteResultGetOperationCompleted
            End If
            Me.InvokeAsync("VoteResultGet", New Object() {VoteResultID}, Me.VoteResultGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnVoteResultGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.VoteResultGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole result array is passed on uncast, together with the error, the
                ' cancelled flag and userState from the same call.
                RaiseEvent VoteResultGetCompleted(Me, New VoteResultGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The entire DB_1_0 value is serialized into the request body, so the request grows with
        ''' the data it holds.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/VoteResultUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VoteResultUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' The value returned is deserialized from the response, so it is a different object
            ' from ds. Anything the server changed shows up only in the returned value, not in ds.
            Dim results() As Object = Me.Invoke("VoteResultUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginVoteResultUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VoteResultUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndVoteResultUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts the first result exactly as the blocking VoteResultUpdate does; if EndInvoke
            ' throws, no value is produced.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub VoteResultUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.VoteResultUpdateAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub VoteResultUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.VoteResultUpdateOperationCompleted Is Nothing) Then
                Me.VoteResultUpdateOperationCompleted = AddressOf Me.OnVoteResultUpdateOperationCompleted
            End If
            ' ds is captured in the parameter array when this call starts, so it is serialized
            ' from its state at that point in the call's processing, not from any later copy.
            Me.InvokeAsync("VoteResultUpdate", New Object() {ds}, Me.VoteResultUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnVoteResultUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.VoteResultUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when a handler is attached; the result array from the response
                ' travels unchanged into the event arguments.
                RaiseEvent VoteResultUpdateCompleted(Me, New VoteResultUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Follows the same Literal, Wrapped binding as the other update calls, with ds as the only
        ''' child element of the request wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/VoteTermUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VoteTermUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' For VoteTermUpdate, one DB_1_0 goes out and one DB_1_0 comes back in results(0), the
            ' same shape as VoteResultUpdate.
            Dim results() As Object = Me.Invoke("VoteTermUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginVoteTermUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VoteTermUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndVoteTermUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub VoteTermUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.VoteTermUpdateAsync(ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate field set here is used only for VoteTermUpdate calls. Each operation keeps
        ''' its own field, so the completion handlers never cross.
        ''' </summary>
        Public Overloads Sub VoteTermUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.VoteTermUpdateOperationCompleted Is Nothing) Then
                Me.VoteTermUpdateOperationCompleted = AddressOf Me.OnVoteTermUpdateOperationCompleted
            End If
            Me.InvokeAsync("VoteTermUpdate", New Object() {ds}, Me.VoteTermUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnVoteTermUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.VoteTermUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should read Error first; when it is set, the result array does not hold
                ' a usable DB_1_0.
                RaiseEvent VoteTermUpdateCompleted(Me, New VoteTermUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request wrapper holds a single VotePassBasisID element taken from the integer
        ''' argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/VotePassBasisGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VotePassBasisGet(ByVal VotePassBasisID As Integer) As M2Common.DB_1_0
            Dim results() As Object = Me.Invoke("VotePassBasisGet", New Object() {VotePassBasisID})
            ' The first array entry is the only return value the operation yields, cast to DB_1_0.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginVotePassBasisGet(ByVal VotePassBasisID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VotePassBasisGet", New Object() {VotePassBasisID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The IAsyncResult must come from BeginVotePassBasisGet; EndInvoke rethrows any error
        ''' raised while that call ran.
        ''' </summary>
        Public Function EndVotePassBasisGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub VotePassBasisGetAsync(ByVal VotePassBasisID As Integer)
            Me.VotePassBasisGetAsync(VotePassBasisID, Nothing)
        End Sub
        
        Public Overloads Sub VotePassBasisGetAsync(ByVal VotePassBasisID As Integer, ByVal userState As Object)
            If (Me.VotePassBasisGetOperationCompleted Is Nothing) Then
                Me.VotePassBasisGetOperationCompleted = AddressOf Me.OnVotePassBasisGetOperationCompleted
            End If
            ' Passes the cached delegate with userState, so the library calls
            ' OnVotePassBasisGetOperationCompleted once per started call.
            Me.InvokeAsync("VotePassBasisGet", New Object() {VotePassBasisID}, Me.VotePassBasisGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnVotePassBasisGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.VotePassBasisGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Built only when a handler is attached, so no event-args object is allocated for
                ' calls nobody is listening to.
                RaiseEvent VotePassBasisGetCompleted(Me, New VotePassBasisGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The binding matches the other update calls: the DB_1_0 argument is written as the ds
        ''' element inside the operation wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/VotePassBasisUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VotePassBasisUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            Dim results() As Object = Me.Invoke("VotePassBasisUpdate", New Object() {ds})
            ' The caller receives the server's returned DB_1_0, a new object; ds itself is not
            ' updated by this method.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginVotePassBasisUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VotePassBasisUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Mirrors VotePassBasisUpdate: EndInvoke yields the result array, and its first entry is
        ''' cast to DB_1_0.
        ''' </summary>
        Public Function EndVotePassBasisUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub VotePassBasisUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.VotePassBasisUpdateAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub VotePassBasisUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.VotePassBasisUpdateOperationCompleted Is Nothing) Then
                Me.VotePassBasisUpdateOperationCompleted = AddressOf Me.OnVotePassBasisUpdateOperationCompleted
            End If
            ' Starts the update without blocking; the outcome reaches callers only through
            ' VotePassBasisUpdateCompleted.
            Me.InvokeAsync("VotePassBasisUpdate", New Object() {ds}, Me.VotePassBasisUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnVotePassBasisUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.VotePassBasisUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results, error, cancelled flag and userState are all copied from the same
                ' InvokeCompletedEventArgs, so the event reports exactly one finished call.
                RaiseEvent VotePassBasisUpdateCompleted(Me, New VotePassBasisUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' TranscriptDelete takes its ID as a 64-bit Long, so the request element carries a long
        ''' value, while TranscriptGet takes an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TranscriptDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub TranscriptDelete(ByVal TranscriptID As Long)
            ' Nothing is returned; success is signalled only by the absence of an exception from
            ' Invoke.
            Me.Invoke("TranscriptDelete", New Object() {TranscriptID})
        End Sub
        
        ''' <summary>
        ''' The Long ID goes into the parameter array the same way as in the blocking call; the
        ''' result must be collected with EndTranscriptDelete.
        ''' </summary>
        Public Function BeginTranscriptDelete(ByVal TranscriptID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TranscriptDelete", New Object() {TranscriptID}, callback, asyncState)
        End Function
        
        Public Sub EndTranscriptDelete(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub TranscriptDeleteAsync(ByVal TranscriptID As Long)
            Me.TranscriptDeleteAsync(TranscriptID, Nothing)
        End Sub
        
        Public Overloads Sub TranscriptDeleteAsync(ByVal TranscriptID As Long, ByVal userState As Object)
            If (Me.TranscriptDeleteOperationCompleted Is Nothing) Then
                Me.TranscriptDeleteOperationCompleted = AddressOf Me.OnTranscriptDeleteOperationCompleted
            End If
            Me.InvokeAsync("TranscriptDelete", New Object() {TranscriptID}, Me.TranscriptDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Follows the same pattern as the vote-result delete handler: nothing is raised without a
        ''' subscriber.
        ''' </summary>
        Private Sub OnTranscriptDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.TranscriptDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Because no value comes back, the plain AsyncCompletedEventArgs is used instead
                ' of a result-carrying type.
                RaiseEvent TranscriptDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two parameters are sent in declaration order, as TranscriptID and MeetingID elements
        ''' inside the wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TranscriptGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TranscriptGet(ByVal TranscriptID As Integer, ByVal MeetingID As Integer) As M2Common.DB_1_0
            ' For TranscriptGet(12, 3) the array is {12, 3}; the positions map to the signature,
            ' so swapping them would send 12 as MeetingID.
            Dim results() As Object = Me.Invoke("TranscriptGet", New Object() {TranscriptID, MeetingID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginTranscriptGet(ByVal TranscriptID As Integer, ByVal MeetingID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TranscriptGet", New Object() {TranscriptID, MeetingID}, callback, asyncState)
        End Function
        
        Public Function EndTranscriptGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub TranscriptGetAsync(ByVal TranscriptID As Integer, ByVal MeetingID As Integer)
            ' Forwards both IDs unchanged with Nothing as userState.
            Me.TranscriptGetAsync(TranscriptID, MeetingID, Nothing)
        End Sub
        
        Public Overloads Sub TranscriptGetAsync(ByVal TranscriptID As Integer, ByVal MeetingID As Integer, ByVal userState As Object)
            If (Me.TranscriptGetOperationCompleted Is Nothing) Then
                Me.TranscriptGetOperationCompleted = AddressOf Me.OnTranscriptGetOperationCompleted
            End If
            ' The array order here must match the one in TranscriptGet, because the same method
            ' metadata maps positions to element names.
            Me.InvokeAsync("TranscriptGet", New Object() {TranscriptID, MeetingID}, Me.TranscriptGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnTranscriptGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.TranscriptGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result array is handed to TranscriptGetCompletedEventArgs uncast.
                RaiseEvent TranscriptGetCompleted(Me, New TranscriptGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The whole DB_1_0 argument is serialized as the single ds element of the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TranscriptUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TranscriptUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' Blocks for the round trip, and a SOAP fault aborts it with an exception before any
            ' cast runs.
            Dim results() As Object = Me.Invoke("TranscriptUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginTranscriptUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TranscriptUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke must receive the IAsyncResult from BeginTranscriptUpdate; the first result
        ''' entry is then cast exactly as in the blocking form.
        ''' </summary>
        Public Function EndTranscriptUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub TranscriptUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.TranscriptUpdateAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub TranscriptUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.TranscriptUpdateOperationCompleted Is Nothing) Then
                Me.TranscriptUpdateOperationCompleted = AddressOf Me.OnTranscriptUpdateOperationCompleted
            End If
            ' As with the other event-based calls, userState is what identifies this call in the
            ' Completed event and in CancelAsync.
            Me.InvokeAsync("TranscriptUpdate", New Object() {ds}, Me.TranscriptUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnTranscriptUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.TranscriptUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the context captured by TranscriptUpdateAsync, carrying that call's
                ' results, error, cancelled flag and userState.
                RaiseEvent TranscriptUpdateCompleted(Me, New TranscriptUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
