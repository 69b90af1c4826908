' Calls remote SOAP operations for media routing, meetings, document revisions, documents and
' document types, offering each operation in three calling styles on one client object. A blocking
' method passes the operation name and an argument array to the inherited Invoke and casts element
' 0 of the reply to M2Common.DB_1_0. Begin/End pairs do the same through BeginInvoke and
' EndInvoke. Async overloads call InvokeAsync and later raise a typed Completed event from a
' private handler. All three styles use the same operation string, which the base class uses to
' find the attributed blocking method's SOAP metadata, so that method's name and parameter order
' set the message format for every style. Each operation keeps one lazily created callback
' delegate in a field, and later calls reuse it.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MinuteTraqService
    
    Partial Public Class Data_1_0
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts the update without blocking. The DB_1_0 argument travels in a one-element array,
        ''' and the outcome arrives through MediaEventTypeUpdateCompleted, not as a return value.
        ''' </summary>
        Public Overloads Sub MediaEventTypeUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' The callback delegate is created on the first call and kept in the field, so later
            ' calls hand InvokeAsync the same delegate instead of allocating a new one each time.
            If (Me.MediaEventTypeUpdateOperationCompleted Is Nothing) Then
                Me.MediaEventTypeUpdateOperationCompleted = AddressOf Me.OnMediaEventTypeUpdateOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply or a failure comes back, the base class
            ' calls the stored delegate with an InvokeCompletedEventArgs, posted through the
            ' synchronization context captured at this call, which for a UI caller is normally its
            ' UI thread.
            Me.InvokeAsync("MediaEventTypeUpdate", New Object() {ds}, Me.MediaEventTypeUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's completion object and turns it into this operation's own event
        ''' arguments. Errors and cancellation are carried inside those arguments rather than thrown
        ''' here.
        ''' </summary>
        Private Sub OnMediaEventTypeUpdateOperationCompleted(ByVal arg As Object)
            ' MediaEventTypeUpdateCompletedEvent is the hidden backing field of the event. Nothing
            ' means no handler is attached, so the reply is dropped without building any event
            ' arguments.
            If (Not (Me.MediaEventTypeUpdateCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs typed as Object, so
                ' the cast recovers Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole reply array is passed on, and the typed arguments pick out the DB_1_0
                ' value. UserState comes back unchanged, so a handler can match the reply to the
                ' call that started it.
                RaiseEvent MediaEventTypeUpdateCompleted(Me, New MediaEventTypeUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attribute fixes the SOAP action and the request and response namespaces. Literal
        ''' with Wrapped sends the parameters as child elements of one element named after the
        ''' operation, so changing any of these alters the message the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaRoutingGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MediaRoutingGet() As M2Common.DB_1_0
            ' New Object(-1) {} declares an array whose upper bound is -1, meaning zero elements,
            ' because the operation takes no parameters. The call blocks until the reply arrives
            ' and throws on a SOAP fault or transport error.
            Dim results() As Object = Me.Invoke("MediaRoutingGet", New Object(-1) {})
            ' With a wrapped response, the return value is the first element of results, so index
            ' 0 is cast to DB_1_0.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Begins the same operation using the IAsyncResult pattern. The callback, if given, runs
        ''' when the reply is ready, and asyncState is exposed through the returned IAsyncResult.
        ''' </summary>
        Public Function BeginMediaRoutingGet(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MediaRoutingGet", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Expects the IAsyncResult returned by BeginMediaRoutingGet. EndInvoke waits if the call
        ''' is still running and rethrows any failure from it; element 0 is then cast as in the
        ''' blocking form.
        ''' </summary>
        Public Function EndMediaRoutingGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState, so the completion event's UserState will be Nothing.
        ''' </summary>
        Public Overloads Sub MediaRoutingGetAsync()
            Me.MediaRoutingGetAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Sends the same empty argument array as MediaRoutingGet and reports back only through
        ''' MediaRoutingGetCompleted.
        ''' </summary>
        Public Overloads Sub MediaRoutingGetAsync(ByVal userState As Object)
            If (Me.MediaRoutingGetOperationCompleted Is Nothing) Then
                Me.MediaRoutingGetOperationCompleted = AddressOf Me.OnMediaRoutingGetOperationCompleted
            End If
            Me.InvokeAsync("MediaRoutingGet", New Object(-1) {}, Me.MediaRoutingGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises MediaRoutingGetCompleted only when a handler is attached, wrapping the reply
        ''' array, error, cancel flag and userState.
        ''' </summary>
        Private Sub OnMediaRoutingGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.MediaRoutingGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MediaRoutingGetCompleted(Me, New MediaRoutingGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaRoutingUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MediaRoutingUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' The DB_1_0 is sent as the single parameter ds, and the service answers with a DB_1_0
            ' that is deserialized from the reply. Callers that need the service's version must
            ' use the returned value, not the object they passed in.
            Dim results() As Object = Me.Invoke("MediaRoutingUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Takes ds, then the callback and state. BeginInvoke receives ds in the same one-element
        ''' array as the blocking form, so both produce the same request.
        ''' </summary>
        Public Function BeginMediaRoutingUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MediaRoutingUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the DB_1_0 from the call begun by BeginMediaRoutingUpdate. Any exception raised
        ''' by that call surfaces here, not in the callback.
        ''' </summary>
        Public Function EndMediaRoutingUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so overlapping MediaRoutingUpdate calls started this way
        ''' cannot be told apart by UserState in their completion events.
        ''' </summary>
        Public Overloads Sub MediaRoutingUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.MediaRoutingUpdateAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub MediaRoutingUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.MediaRoutingUpdateOperationCompleted Is Nothing) Then
                Me.MediaRoutingUpdateOperationCompleted = AddressOf Me.OnMediaRoutingUpdateOperationCompleted
            End If
            Me.InvokeAsync("MediaRoutingUpdate", New Object() {ds}, Me.MediaRoutingUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Hands the full reply array to MediaRoutingUpdateCompletedEventArgs, which is responsible
        ''' for exposing the returned DB_1_0.
        ''' </summary>
        Private Sub OnMediaRoutingUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.MediaRoutingUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MediaRoutingUpdateCompleted(Me, New MediaRoutingUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Delete operations are Subs: the proxy reads no value from the service's reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MeetingDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub MeetingDelete(ByVal MeetingID As Integer)
            ' The Integer MeetingID is boxed into a one-element array. The reply array from Invoke
            ' is discarded, so success is known only by the absence of an exception.
            Me.Invoke("MeetingDelete", New Object() {MeetingID})
        End Sub
        
        Public Function BeginMeetingDelete(ByVal MeetingID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MeetingDelete", New Object() {MeetingID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Still needs to be called to observe failures, because EndInvoke rethrows an error from
        ''' the call even though there is no value to return.
        ''' </summary>
        Public Sub EndMeetingDelete(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub MeetingDeleteAsync(ByVal MeetingID As Integer)
            ' Forwards to the two-argument overload with Nothing as userState.
            Me.MeetingDeleteAsync(MeetingID, Nothing)
        End Sub
        
        Public Overloads Sub MeetingDeleteAsync(ByVal MeetingID As Integer, ByVal userState As Object)
            If (Me.MeetingDeleteOperationCompleted Is Nothing) Then
                Me.MeetingDeleteOperationCompleted = AddressOf Me.OnMeetingDeleteOperationCompleted
            End If
            Me.InvokeAsync("MeetingDelete", New Object() {MeetingID}, Me.MeetingDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnMeetingDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.MeetingDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result exists, so the plain AsyncCompletedEventArgs is raised with only
                ' Error, Cancelled and UserState, and invokeArgs.Results is not used.
                RaiseEvent MeetingDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DateFrom and DateTo are value types, so a caller passing Nothing sends Date.MinValue
        ''' rather than leaving them out of the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MeetingGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MeetingGet(ByVal MeetingID As Integer, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal MeetingStatus As String, ByVal DepartmentID As Integer) As M2Common.DB_1_0
            ' The five values fill the array in the declared parameter order, and the serializer
            ' pairs them by position with MeetingID, DateFrom, DateTo, MeetingStatus and
            ' DepartmentID. Reordering the array without changing the signature would send values
            ' under the wrong element names.
            Dim results() As Object = Me.Invoke("MeetingGet", New Object() {MeetingID, DateFrom, DateTo, MeetingStatus, DepartmentID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginMeetingGet(ByVal MeetingID As Integer, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal MeetingStatus As String, ByVal DepartmentID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same five-element array in the same order as MeetingGet, so a change to
            ' the parameters has to be repeated here and in MeetingGetAsync.
            Return Me.BeginInvoke("MeetingGet", New Object() {MeetingID, DateFrom, DateTo, MeetingStatus, DepartmentID}, callback, asyncState)
        End Function
        
        Public Function EndMeetingGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub MeetingGetAsync(ByVal MeetingID As Integer, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal MeetingStatus As String, ByVal DepartmentID As Integer)
            ' Forwards all five query values unchanged, plus Nothing as userState.
            Me.MeetingGetAsync(MeetingID, DateFrom, DateTo, MeetingStatus, DepartmentID, Nothing)
        End Sub
        
        Public Overloads Sub MeetingGetAsync(ByVal MeetingID As Integer, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal MeetingStatus As String, ByVal DepartmentID As Integer, ByVal userState As Object)
            If (Me.MeetingGetOperationCompleted Is Nothing) Then
                Me.MeetingGetOperationCompleted = AddressOf Me.OnMeetingGetOperationCompleted
            End If
            Me.InvokeAsync("MeetingGet", New Object() {MeetingID, DateFrom, DateTo, MeetingStatus, DepartmentID}, Me.MeetingGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnMeetingGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.MeetingGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' MeetingGetCompletedEventArgs receives the whole reply array, from which the
                ' DB_1_0 result is taken.
                RaiseEvent MeetingGetCompleted(Me, New MeetingGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MeetingUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MeetingUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' The returned DB_1_0 is a separate object built from the service's reply, so any
            ' values the service filled in appear only in the return value.
            Dim results() As Object = Me.Invoke("MeetingUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginMeetingUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MeetingUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndMeetingUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the finished call's reply is the service's DB_1_0, matching the
            ' blocking MeetingUpdate.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub MeetingUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.MeetingUpdateAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub MeetingUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.MeetingUpdateOperationCompleted Is Nothing) Then
                Me.MeetingUpdateOperationCompleted = AddressOf Me.OnMeetingUpdateOperationCompleted
            End If
            Me.InvokeAsync("MeetingUpdate", New Object() {ds}, Me.MeetingUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnMeetingUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.MeetingUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MeetingUpdateCompleted(Me, New MeetingUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/DocRevisionGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DocRevisionGet(ByVal DocRevisionID As Long) As M2Common.DB_1_0
            ' DocRevisionID is a Long, unlike the Integer IDs used by the meeting and document
            ' calls, so the value boxed into the array is 64-bit.
            Dim results() As Object = Me.Invoke("DocRevisionGet", New Object() {DocRevisionID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginDocRevisionGet(ByVal DocRevisionID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DocRevisionGet", New Object() {DocRevisionID}, callback, asyncState)
        End Function
        
        Public Function EndDocRevisionGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub DocRevisionGetAsync(ByVal DocRevisionID As Long)
            ' Forwards with Nothing as userState. The Long ID is passed through without narrowing.
            Me.DocRevisionGetAsync(DocRevisionID, Nothing)
        End Sub
        
        Public Overloads Sub DocRevisionGetAsync(ByVal DocRevisionID As Long, ByVal userState As Object)
            If (Me.DocRevisionGetOperationCompleted Is Nothing) Then
                Me.DocRevisionGetOperationCompleted = AddressOf Me.OnDocRevisionGetOperationCompleted
            End If
            Me.InvokeAsync("DocRevisionGet", New Object() {DocRevisionID}, Me.DocRevisionGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnDocRevisionGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.DocRevisionGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises DocRevisionGetCompleted with the reply array only when a handler is
                ' attached; without one, the result is discarded.
                RaiseEvent DocRevisionGetCompleted(Me, New DocRevisionGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/DocumentDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DocumentDelete(ByVal DocumentID As Integer)
            ' Like MeetingDelete, the reply array is ignored, and failure is reported only as an
            ' exception from Invoke.
            Me.Invoke("DocumentDelete", New Object() {DocumentID})
        End Sub
        
        Public Function BeginDocumentDelete(ByVal DocumentID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DocumentDelete", New Object() {DocumentID}, callback, asyncState)
        End Function
        
        Public Sub EndDocumentDelete(ByVal asyncResult As System.IAsyncResult)
            ' Rethrows any failure of the delete begun by BeginDocumentDelete. Nothing is returned
            ' on success.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub DocumentDeleteAsync(ByVal DocumentID As Integer)
            Me.DocumentDeleteAsync(DocumentID, Nothing)
        End Sub
        
        Public Overloads Sub DocumentDeleteAsync(ByVal DocumentID As Integer, ByVal userState As Object)
            If (Me.DocumentDeleteOperationCompleted Is Nothing) Then
                Me.DocumentDeleteOperationCompleted = AddressOf Me.OnDocumentDeleteOperationCompleted
            End If
            Me.InvokeAsync("DocumentDelete", New Object() {DocumentID}, Me.DocumentDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnDocumentDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.DocumentDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion carries no result, so subscribers see only the error, the cancel flag
                ' and userState.
                RaiseEvent DocumentDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetFileDataIfNewerThan is sent as the second element after DocumentID. Because Date is a
        ''' value type, passing Nothing sends Date.MinValue.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/DocumentGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DocumentGet(ByVal DocumentID As Integer, ByVal GetFileDataIfNewerThan As Date) As M2Common.DB_1_0
            ' The order DocumentID then GetFileDataIfNewerThan must match the declared parameters,
            ' because the serializer pairs array elements with parameters by position.
            Dim results() As Object = Me.Invoke("DocumentGet", New Object() {DocumentID, GetFileDataIfNewerThan})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginDocumentGet(ByVal DocumentID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DocumentGet", New Object() {DocumentID, GetFileDataIfNewerThan}, callback, asyncState)
        End Function
        
        Public Function EndDocumentGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub DocumentGetAsync(ByVal DocumentID As Integer, ByVal GetFileDataIfNewerThan As Date)
            ' Forwards both values and Nothing as userState to the three-argument overload.
            Me.DocumentGetAsync(DocumentID, GetFileDataIfNewerThan, Nothing)
        End Sub
        
        Public Overloads Sub DocumentGetAsync(ByVal DocumentID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal userState As Object)
            If (Me.DocumentGetOperationCompleted Is Nothing) Then
                Me.DocumentGetOperationCompleted = AddressOf Me.OnDocumentGetOperationCompleted
            End If
            Me.InvokeAsync("DocumentGet", New Object() {DocumentID, GetFileDataIfNewerThan}, Me.DocumentGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnDocumentGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.DocumentGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the reply array in DocumentGetCompletedEventArgs, so the DB_1_0 reaches
                ' subscribers through that type.
                RaiseEvent DocumentGetCompleted(Me, New DocumentGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/DocumentUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DocumentUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' Sends the whole DB_1_0 and returns the service's reply as a new DB_1_0 built from
            ' the response.
            Dim results() As Object = Me.Invoke("DocumentUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginDocumentUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DocumentUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndDocumentUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub DocumentUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Passes Nothing as userState, so the completion event cannot identify which of
            ' several pending DocumentUpdate calls it belongs to.
            Me.DocumentUpdateAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub DocumentUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.DocumentUpdateOperationCompleted Is Nothing) Then
                Me.DocumentUpdateOperationCompleted = AddressOf Me.OnDocumentUpdateOperationCompleted
            End If
            Me.InvokeAsync("DocumentUpdate", New Object() {ds}, Me.DocumentUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnDocumentUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.DocumentUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises DocumentUpdateCompleted only when a handler is attached, carrying the
                ' reply array, error, cancel flag and userState.
                RaiseEvent DocumentUpdateCompleted(Me, New DocumentUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The text, date, lookup and number field selectors are enum types, which the XML
        ''' serializer writes as their member names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/DocumentFind", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DocumentFind(ByVal DocumentType As Integer, ByVal TextFields As DocumentFindTextFields, ByVal Text As String, ByVal DateFields As DocumentFindDateFields, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal LookupFields As DocumentFindLookupFields, ByVal Lookup As String, ByVal NumberFields As DocumentFindNumberFields, ByVal NumberFrom As Long, ByVal NumberTo As Long, ByVal Limit As Integer) As M2Common.DB_1_0
            ' Twelve values are sent in declaration order: type; text selector and text; date
            ' selector, from and to; lookup selector and value; number selector, from and to; and
            ' Limit. Each position must line up with the matching parameter.
            Dim results() As Object = Me.Invoke("DocumentFind", New Object() {DocumentType, TextFields, Text, DateFields, DateFrom, DateTo, LookupFields, Lookup, NumberFields, NumberFrom, NumberTo, Limit})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginDocumentFind(ByVal DocumentType As Integer, ByVal TextFields As DocumentFindTextFields, ByVal Text As String, ByVal DateFields As DocumentFindDateFields, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal LookupFields As DocumentFindLookupFields, ByVal Lookup As String, ByVal NumberFields As DocumentFindNumberFields, ByVal NumberFrom As Long, ByVal NumberTo As Long, ByVal Limit As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form builds the same twelve-element array. An edit to one argument list
            ' must be repeated here, in the blocking method and in DocumentFindAsync to keep the
            ' requests identical.
            Return Me.BeginInvoke("DocumentFind", New Object() {DocumentType, TextFields, Text, DateFields, DateFrom, DateTo, LookupFields, Lookup, NumberFields, NumberFrom, NumberTo, Limit}, callback, asyncState)
        End Function
        
        Public Function EndDocumentFind(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns element 0 of the finished search's reply as a DB_1_0, and rethrows any
            ' failure of the call.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub DocumentFindAsync(ByVal DocumentType As Integer, ByVal TextFields As DocumentFindTextFields, ByVal Text As String, ByVal DateFields As DocumentFindDateFields, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal LookupFields As DocumentFindLookupFields, ByVal Lookup As String, ByVal NumberFields As DocumentFindNumberFields, ByVal NumberFrom As Long, ByVal NumberTo As Long, ByVal Limit As Integer)
            ' Forwards all twelve search values in order, plus Nothing as userState.
            Me.DocumentFindAsync(DocumentType, TextFields, Text, DateFields, DateFrom, DateTo, LookupFields, Lookup, NumberFields, NumberFrom, NumberTo, Limit, Nothing)
        End Sub
        
        Public Overloads Sub DocumentFindAsync(ByVal DocumentType As Integer, ByVal TextFields As DocumentFindTextFields, ByVal Text As String, ByVal DateFields As DocumentFindDateFields, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal LookupFields As DocumentFindLookupFields, ByVal Lookup As String, ByVal NumberFields As DocumentFindNumberFields, ByVal NumberFrom As Long, ByVal NumberTo As Long, ByVal Limit As Integer, ByVal userState As Object)
            If (Me.DocumentFindOperationCompleted Is Nothing) Then
                Me.DocumentFindOperationCompleted = AddressOf Me.OnDocumentFindOperationCompleted
            End If
            ' Builds the same twelve-element array as DocumentFind, and the completion delegate
            ' receives the full reply later.
            Me.InvokeAsync("DocumentFind", New Object() {DocumentType, TextFields, Text, DateFields, DateFrom, DateTo, LookupFields, Lookup, NumberFields, NumberFrom, NumberTo, Limit}, Me.DocumentFindOperationCompleted, userState)
        End Sub
        
        Private Sub OnDocumentFindOperationCompleted(ByVal arg As Object)
            If (Not (Me.DocumentFindCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The full reply array goes to DocumentFindCompletedEventArgs, whose subscribers
                ' read the search result from it.
                RaiseEvent DocumentFindCompleted(Me, New DocumentFindCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/DocumentTypeDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DocumentTypeDelete(ByVal DocumentTypeID As Integer)
            ' The Integer DocumentTypeID is the only element sent, and the empty reply is ignored.
            Me.Invoke("DocumentTypeDelete", New Object() {DocumentTypeID})
        End Sub
        
        Public Function BeginDocumentTypeDelete(ByVal DocumentTypeID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DocumentTypeDelete", New Object() {DocumentTypeID}, callback, asyncState)
        End Function
        
        Public Sub EndDocumentTypeDelete(ByVal asyncResult As System.IAsyncResult)
            ' Rethrows any failure of the delete begun by BeginDocumentTypeDelete, and nothing is
            ' returned on success.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub DocumentTypeDeleteAsync(ByVal DocumentTypeID As Integer)
            ' Forwards the ID with Nothing as userState to the two-argument overload.
            Me.DocumentTypeDeleteAsync(DocumentTypeID, Nothing)
        End Sub
        
        Public Overloads Sub DocumentTypeDeleteAsync(ByVal DocumentTypeID As Integer, ByVal userState As Object)
            If (Me.DocumentTypeDeleteOperationCompleted Is Nothing) Then
                Me.DocumentTypeDeleteOperationCompleted = AddressOf Me.OnDocumentTypeDeleteOperationCompleted
            End If
            Me.InvokeAsync("DocumentTypeDelete", New Object() {DocumentTypeID}, Me.DocumentTypeDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnDocumentTypeDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.DocumentTypeDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the plain AsyncCompletedEventArgs because a delete yields no result.
                RaiseEvent DocumentTypeDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/DocumentTypeGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DocumentTypeGet(ByVal DocumentTypeID As Integer) As M2Common.DB_1_0
            ' Sends one Integer ID and returns element 0 of the reply cast to DB_1_0. The call
            ' throws on a SOAP fault or transport error.
            Dim results() As Object = Me.Invoke("DocumentTypeGet", New Object() {DocumentTypeID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginDocumentTypeGet(ByVal DocumentTypeID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same one-element array as DocumentTypeGet. The result is read back through
            ' EndDocumentTypeGet.
            Return Me.BeginInvoke("DocumentTypeGet", New Object() {DocumentTypeID}, callback, asyncState)
        End Function
        
        Public Function EndDocumentTypeGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Expects the IAsyncResult from BeginDocumentTypeGet, and EndInvoke waits for the call
            ' if it has not finished.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub DocumentTypeGetAsync(ByVal DocumentTypeID As Integer)
            ' Forwards the ID and Nothing as userState to the two-argument overload.
            Me.DocumentTypeGetAsync(DocumentTypeID, Nothing)
        End Sub
        
        Public Overloads Sub DocumentTypeGetAsync(ByVal DocumentTypeID As Integer, ByVal userState As Object)
            ' On the first call, the field is set to OnDocumentTypeGetOperationCompleted, and
            ' later calls reuse that delegate.
            If (Me.DocumentTypeGetOperationCompleted Is Nothing) Then
                Me.DocumentTypeGetOperationCompleted = AddressOf Me.OnDocumentTypeGetOperationCompleted
            End If
            ' Starts DocumentTypeGet and returns at once. The stored delegate runs when the reply
            ' or an error arrives, with userState passed back unchanged.
            Me.InvokeAsync("DocumentTypeGet", New Object() {DocumentTypeID}, Me.DocumentTypeGetOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
