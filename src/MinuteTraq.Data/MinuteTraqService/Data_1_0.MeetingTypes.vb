' Wraps a group of remote SOAP operations as methods of a partial web-service client class:
' meeting locations, meeting types, minutes, and one resolution-approval update. Each operation is
' offered in up to four forms. There is a blocking call through Invoke, a Begin/End pair built on
' IAsyncResult, event-based Async overloads that take an optional userState, and a private
' completion handler that turns the framework's InvokeCompletedEventArgs into a typed completed
' event. Arguments are packed into an Object array in the order the service expects. Any returned
' value is the first element of the results array, cast to M2Common.DB_1_0. The Async methods
' cache one completion delegate per operation and reuse it on later calls.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MinuteTraqService

    Partial Public Class Data_1_0
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Starts the resolution-approval update and returns at once; the outcome arrives later
        ''' through the ResolutionApprovalUpdateCompleted event. userState is carried back in the
        ''' event args so a handler can match the event to this call. The six values are sent by
        ''' position, so their order in the array must match the service's parameter order.
        ''' </summary>
        Public Overloads Sub ResolutionApprovalUpdateAsync(ByVal ResolutionApprovalID As Long, ByVal ResolutionApprovalStatusID As Integer, ByVal Comment As String, ByVal OriginalUpdated As Date, ByVal ToApprovalID As Long, ByVal ClearApprovals As Boolean, ByVal userState As Object)
            ' The completion delegate is created once per client instance and kept in the field,
            ' so repeated calls reuse it instead of building a new delegate each time.
            If (Me.ResolutionApprovalUpdateOperationCompleted Is Nothing) Then
                Me.ResolutionApprovalUpdateOperationCompleted = AddressOf Me.OnResolutionApprovalUpdateOperationCompleted
            End If
            ' InvokeAsync serializes the arguments, sends the request, and later calls the cached
            ' delegate with an InvokeCompletedEventArgs. The operation name string must match the
            ' synchronous method that carries the SoapDocumentMethod attribute, because the
            ' framework takes the message layout from that method.
            Me.InvokeAsync("ResolutionApprovalUpdate", New Object() {ResolutionApprovalID, ResolutionApprovalStatusID, Comment, OriginalUpdated, ToApprovalID, ClearApprovals}, Me.ResolutionApprovalUpdateOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Receives the framework's completion object typed as Object and forwards it as a typed
        ''' event. If no handler is subscribed, the result is discarded, and so is any error.
        ''' </summary>
        Private Sub OnResolutionApprovalUpdateOperationCompleted(ByVal arg As Object)
            ' Visual Basic generates a hidden backing field named after the event with an Event
            ' suffix, so testing it for Nothing tells whether any handler is attached.
            If (Not (Me.ResolutionApprovalUpdateCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this callback an InvokeCompletedEventArgs for calls started
                ' above, so the cast succeeds for them.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. A handler
                ' should check Error and Cancelled before relying on any returned data.
                RaiseEvent ResolutionApprovalUpdateCompleted(Me, New ResolutionApprovalUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Document/literal wrapped style puts the parameters inside one element named after the
        ''' operation, and each parameter name becomes a child element name. Renaming
        ''' MeetingLocationID would therefore change the message the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MeetingLocationDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub MeetingLocationDelete(ByVal MeetingLocationID As Integer)
            ' Blocks until the server replies. The operation returns nothing, so the results array
            ' is ignored. A SOAP fault or transport failure surfaces as an exception thrown from
            ' Invoke.
            Me.Invoke("MeetingLocationDelete", New Object() {MeetingLocationID})
        End Sub

        ''' <summary>
        ''' Begins the delete without blocking. callback runs when the request finishes, and
        ''' asyncState comes back through IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginMeetingLocationDelete(ByVal MeetingLocationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MeetingLocationDelete", New Object() {MeetingLocationID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes a call started by BeginMeetingLocationDelete and needs the IAsyncResult it
        ''' returned. It blocks if the request is still running and rethrows any failure from the
        ''' call.
        ''' </summary>
        Public Sub EndMeetingLocationDelete(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub

        ''' <summary>
        ''' Passes Nothing as userState, so the completed event carries no state object to tell this
        ''' call apart from other calls.
        ''' </summary>
        Public Overloads Sub MeetingLocationDeleteAsync(ByVal MeetingLocationID As Integer)
            Me.MeetingLocationDeleteAsync(MeetingLocationID, Nothing)
        End Sub

        ''' <summary>
        ''' The lazy delegate setup and the InvokeAsync call follow the same pattern as
        ''' ResolutionApprovalUpdateAsync, keyed to the location-delete operation.
        ''' </summary>
        Public Overloads Sub MeetingLocationDeleteAsync(ByVal MeetingLocationID As Integer, ByVal userState As Object)
            If (Me.MeetingLocationDeleteOperationCompleted Is Nothing) Then
                Me.MeetingLocationDeleteOperationCompleted = AddressOf Me.OnMeetingLocationDeleteOperationCompleted
            End If
            Me.InvokeAsync("MeetingLocationDelete", New Object() {MeetingLocationID}, Me.MeetingLocationDeleteOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs when the asynchronous delete finishes and raises MeetingLocationDeleteCompleted
        ''' only if a handler is attached.
        ''' </summary>
        Private Sub OnMeetingLocationDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.MeetingLocationDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A delete returns no data, so the plain AsyncCompletedEventArgs is used; only
                ' error, cancellation and user state reach the handler.
                RaiseEvent MeetingLocationDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Fetches one location by ID and returns whatever DB_1_0 object the service sends back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MeetingLocationGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function MeetingLocationGet(ByVal MeetingLocationID As Integer) As M2Common.DB_1_0
            ' Invoke returns the deserialized response parts as an Object array, and for this
            ' wrapped response the return value is element 0.
            Dim results() As Object = Me.Invoke("MeetingLocationGet", New Object() {MeetingLocationID})
            ' CType yields Nothing if element 0 is Nothing, and throws InvalidCastException if
            ' element 0 holds another type.
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        ''' <summary>
        ''' The IAsyncResult returned here must later be passed to EndMeetingLocationGet to get the
        ''' result.
        ''' </summary>
        Public Function BeginMeetingLocationGet(ByVal MeetingLocationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MeetingLocationGet", New Object() {MeetingLocationID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' EndInvoke returns the same array shape as Invoke, so the value is again read from
        ''' element 0. Any failure from the request is thrown here rather than from
        ''' BeginMeetingLocationGet.
        ''' </summary>
        Public Function EndMeetingLocationGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub MeetingLocationGetAsync(ByVal MeetingLocationID As Integer)
            Me.MeetingLocationGetAsync(MeetingLocationID, Nothing)
        End Sub

        ''' <summary>
        ''' The first call stores the completion delegate, and later calls reuse it.
        ''' </summary>
        Public Overloads Sub MeetingLocationGetAsync(ByVal MeetingLocationID As Integer, ByVal userState As Object)
            If (Me.MeetingLocationGetOperationCompleted Is Nothing) Then
                Me.MeetingLocationGetOperationCompleted = AddressOf Me.OnMeetingLocationGetOperationCompleted
            End If
            Me.InvokeAsync("MeetingLocationGet", New Object() {MeetingLocationID}, Me.MeetingLocationGetOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Unlike the delete handlers, this one passes Results into typed event args, so a
        ''' subscriber reads the returned DB_1_0 from the event instead of calling an End method.
        ''' </summary>
        Private Sub OnMeetingLocationGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.MeetingLocationGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MeetingLocationGetCompleted(Me, New MeetingLocationGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends a whole DB_1_0 object and returns the one the service replies with. The reply is
        ''' deserialized into a new instance, so callers that need the server's version must use the
        ''' return value rather than their own ds.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MeetingLocationUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function MeetingLocationUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' The single DB_1_0 argument is serialized into the request body under the wrapped
            ' element ds.
            Dim results() As Object = Me.Invoke("MeetingLocationUpdate", New Object() {ds})
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        ''' <summary>
        ''' Starts the update without blocking. The reply is only available after
        ''' EndMeetingLocationUpdate is called with the returned IAsyncResult.
        ''' </summary>
        Public Function BeginMeetingLocationUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MeetingLocationUpdate", New Object() {ds}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Reads the returned DB_1_0 from element 0 of the array EndInvoke produces, and rethrows
        ''' the call's failure if it had one.
        ''' </summary>
        Public Function EndMeetingLocationUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        ''' <summary>
        ''' Sends no userState, so the completed event carries Nothing as its state.
        ''' </summary>
        Public Overloads Sub MeetingLocationUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.MeetingLocationUpdateAsync(ds, Nothing)
        End Sub

        ''' <summary>
        ''' Shares the cached-delegate pattern: the field is filled on the first call and reused
        ''' afterwards.
        ''' </summary>
        Public Overloads Sub MeetingLocationUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.MeetingLocationUpdateOperationCompleted Is Nothing) Then
                Me.MeetingLocationUpdateOperationCompleted = AddressOf Me.OnMeetingLocationUpdateOperationCompleted
            End If
            Me.InvokeAsync("MeetingLocationUpdate", New Object() {ds}, Me.MeetingLocationUpdateOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Forwards the update's result to MeetingLocationUpdateCompleted only when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnMeetingLocationUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.MeetingLocationUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw Results array, so the handler sees the DB_1_0 the
                ' server returned.
                RaiseEvent MeetingLocationUpdateCompleted(Me, New MeetingLocationUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same shape as MeetingLocationDelete, but keyed by MeetingTypeID, which travels as the
        ''' wrapped element of that name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MeetingTypeDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub MeetingTypeDelete(ByVal MeetingTypeID As Integer)
            ' No return value is read, so only an exception from Invoke signals that the delete
            ' failed.
            Me.Invoke("MeetingTypeDelete", New Object() {MeetingTypeID})
        End Sub

        ''' <summary>
        ''' Begins the meeting-type delete. callback and asyncState behave as in
        ''' BeginMeetingLocationDelete.
        ''' </summary>
        Public Function BeginMeetingTypeDelete(ByVal MeetingTypeID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MeetingTypeDelete", New Object() {MeetingTypeID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must receive the IAsyncResult from BeginMeetingTypeDelete; it blocks until the call ends
        ''' and rethrows any failure.
        ''' </summary>
        Public Sub EndMeetingTypeDelete(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub

        Public Overloads Sub MeetingTypeDeleteAsync(ByVal MeetingTypeID As Integer)
            Me.MeetingTypeDeleteAsync(MeetingTypeID, Nothing)
        End Sub

        ''' <summary>
        ''' Caches the completion delegate on first use, then starts the request without blocking.
        ''' </summary>
        Public Overloads Sub MeetingTypeDeleteAsync(ByVal MeetingTypeID As Integer, ByVal userState As Object)
            If (Me.MeetingTypeDeleteOperationCompleted Is Nothing) Then
                Me.MeetingTypeDeleteOperationCompleted = AddressOf Me.OnMeetingTypeDeleteOperationCompleted
            End If
            Me.InvokeAsync("MeetingTypeDelete", New Object() {MeetingTypeID}, Me.MeetingTypeDeleteOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises MeetingTypeDeleteCompleted with plain AsyncCompletedEventArgs, because the delete
        ''' returns no data.
        ''' </summary>
        Private Sub OnMeetingTypeDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.MeetingTypeDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MeetingTypeDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Fetches one meeting type by ID and returns the service's DB_1_0 reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MeetingTypeGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function MeetingTypeGet(ByVal MeetingTypeID As Integer) As M2Common.DB_1_0
            Dim results() As Object = Me.Invoke("MeetingTypeGet", New Object() {MeetingTypeID})
            ' The return value is element 0 of the results array, cast with CType, which throws if
            ' it is not a DB_1_0.
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Function BeginMeetingTypeGet(ByVal MeetingTypeID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MeetingTypeGet", New Object() {MeetingTypeID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes BeginMeetingTypeGet and takes its result from element 0, as the blocking form
        ''' does.
        ''' </summary>
        Public Function EndMeetingTypeGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Overloads Sub MeetingTypeGetAsync(ByVal MeetingTypeID As Integer)
            Me.MeetingTypeGetAsync(MeetingTypeID, Nothing)
        End Sub

        ''' <summary>
        ''' The event-based form; the reply reaches MeetingTypeGetCompleted through the cached
        ''' delegate.
        ''' </summary>
        Public Overloads Sub MeetingTypeGetAsync(ByVal MeetingTypeID As Integer, ByVal userState As Object)
            If (Me.MeetingTypeGetOperationCompleted Is Nothing) Then
                Me.MeetingTypeGetOperationCompleted = AddressOf Me.OnMeetingTypeGetOperationCompleted
            End If
            Me.InvokeAsync("MeetingTypeGet", New Object() {MeetingTypeID}, Me.MeetingTypeGetOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Drops the result when nothing is subscribed to MeetingTypeGetCompleted.
        ''' </summary>
        Private Sub OnMeetingTypeGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.MeetingTypeGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MeetingTypeGetCompleted(Me, New MeetingTypeGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends a DB_1_0 object to the meeting-type update operation and returns the service's
        ''' reply as a separate deserialized object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MeetingTypeUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function MeetingTypeUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            Dim results() As Object = Me.Invoke("MeetingTypeUpdate", New Object() {ds})
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        ''' <summary>
        ''' Non-blocking start of the update; EndMeetingTypeUpdate must be called to get the reply
        ''' or the error.
        ''' </summary>
        Public Function BeginMeetingTypeUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MeetingTypeUpdate", New Object() {ds}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Reads element 0 of the EndInvoke results and casts it to DB_1_0.
        ''' </summary>
        Public Function EndMeetingTypeUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Overloads Sub MeetingTypeUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.MeetingTypeUpdateAsync(ds, Nothing)
        End Sub

        ''' <summary>
        ''' Fills the completion delegate field once, then starts the request without blocking.
        ''' </summary>
        Public Overloads Sub MeetingTypeUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.MeetingTypeUpdateOperationCompleted Is Nothing) Then
                Me.MeetingTypeUpdateOperationCompleted = AddressOf Me.OnMeetingTypeUpdateOperationCompleted
            End If
            Me.InvokeAsync("MeetingTypeUpdate", New Object() {ds}, Me.MeetingTypeUpdateOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises MeetingTypeUpdateCompleted with the raw results when a handler is attached.
        ''' </summary>
        Private Sub OnMeetingTypeUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.MeetingTypeUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MeetingTypeUpdateCompleted(Me, New MeetingTypeUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The ID is a Long here, so it goes out as a 64-bit integer element. Values above
        ''' Integer.MaxValue, such as 3000000000, pass through unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub MinutesDelete(ByVal MinutesID As Long)
            ' Nothing is read from the reply, so success is signalled only by the absence of an
            ' exception.
            Me.Invoke("MinutesDelete", New Object() {MinutesID})
        End Sub

        ''' <summary>
        ''' Begins the minutes delete without blocking; pair it with EndMinutesDelete.
        ''' </summary>
        Public Function BeginMinutesDelete(ByVal MinutesID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MinutesDelete", New Object() {MinutesID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Blocks until the delete finishes and rethrows any failure from the server.
        ''' </summary>
        Public Sub EndMinutesDelete(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub

        Public Overloads Sub MinutesDeleteAsync(ByVal MinutesID As Long)
            Me.MinutesDeleteAsync(MinutesID, Nothing)
        End Sub

        ''' <summary>
        ''' Caches the minutes-delete completion delegate on first use before starting the request.
        ''' </summary>
        Public Overloads Sub MinutesDeleteAsync(ByVal MinutesID As Long, ByVal userState As Object)
            If (Me.MinutesDeleteOperationCompleted Is Nothing) Then
                Me.MinutesDeleteOperationCompleted = AddressOf Me.OnMinutesDeleteOperationCompleted
            End If
            Me.InvokeAsync("MinutesDelete", New Object() {MinutesID}, Me.MinutesDeleteOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Forwards completion as plain AsyncCompletedEventArgs, because the delete returns no
        ''' data.
        ''' </summary>
        Private Sub OnMinutesDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.MinutesDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MinutesDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes two Integer IDs and two Date cutoffs. Date is a value type, so both cutoffs are
        ''' always serialized, and a caller with no cutoff in mind must still pass some date.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function MinutesGet(ByVal MinutesID As Integer, ByVal MeetingID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal GetPublicFileDataIfNewerThan As Date) As M2Common.DB_1_0
            ' The array order is MinutesID, MeetingID, then the file-data and public-file-data
            ' dates. Swapping the two Date arguments at a call site still compiles but sends each
            ' value under the other's element.
            Dim results() As Object = Me.Invoke("MinutesGet", New Object() {MinutesID, MeetingID, GetFileDataIfNewerThan, GetPublicFileDataIfNewerThan})
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        ''' <summary>
        ''' The Begin form takes the same four values in the same order, followed by callback and
        ''' asyncState.
        ''' </summary>
        Public Function BeginMinutesGet(ByVal MinutesID As Integer, ByVal MeetingID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal GetPublicFileDataIfNewerThan As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MinutesGet", New Object() {MinutesID, MeetingID, GetFileDataIfNewerThan, GetPublicFileDataIfNewerThan}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns element 0 of the EndInvoke results as DB_1_0, or throws the call's failure.
        ''' </summary>
        Public Function EndMinutesGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        ''' <summary>
        ''' Passes all four query values through and supplies Nothing as userState.
        ''' </summary>
        Public Overloads Sub MinutesGetAsync(ByVal MinutesID As Integer, ByVal MeetingID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal GetPublicFileDataIfNewerThan As Date)
            Me.MinutesGetAsync(MinutesID, MeetingID, GetFileDataIfNewerThan, GetPublicFileDataIfNewerThan, Nothing)
        End Sub

        ''' <summary>
        ''' Caches the MinutesGet completion delegate, then sends the four values in the same order
        ''' as the blocking form.
        ''' </summary>
        Public Overloads Sub MinutesGetAsync(ByVal MinutesID As Integer, ByVal MeetingID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal GetPublicFileDataIfNewerThan As Date, ByVal userState As Object)
            If (Me.MinutesGetOperationCompleted Is Nothing) Then
                Me.MinutesGetOperationCompleted = AddressOf Me.OnMinutesGetOperationCompleted
            End If
            Me.InvokeAsync("MinutesGet", New Object() {MinutesID, MeetingID, GetFileDataIfNewerThan, GetPublicFileDataIfNewerThan}, Me.MinutesGetOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises MinutesGetCompleted with the results array so a handler can read the returned
        ''' DB_1_0.
        ''' </summary>
        Private Sub OnMinutesGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.MinutesGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MinutesGetCompleted(Me, New MinutesGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends the list of IDs as one string. This client does no splitting or checking, so the
        ''' string reaches the service exactly as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesGet_FromIDList", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function MinutesGet_FromIDList(ByVal MinutesIDs As String) As M2Common.DB_1_0
            ' The single string argument becomes the wrapped element MinutesIDs.
            Dim results() As Object = Me.Invoke("MinutesGet_FromIDList", New Object() {MinutesIDs})
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        ''' <summary>
        ''' Begins the ID-list fetch; the reply is read later through EndMinutesGet_FromIDList.
        ''' </summary>
        Public Function BeginMinutesGet_FromIDList(ByVal MinutesIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MinutesGet_FromIDList", New Object() {MinutesIDs}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Casts element 0 of the EndInvoke results to DB_1_0.
        ''' </summary>
        Public Function EndMinutesGet_FromIDList(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Overloads Sub MinutesGet_FromIDListAsync(ByVal MinutesIDs As String)
            Me.MinutesGet_FromIDListAsync(MinutesIDs, Nothing)
        End Sub

        ''' <summary>
        ''' Stores the completion delegate on first use and starts the request without blocking.
        ''' </summary>
        Public Overloads Sub MinutesGet_FromIDListAsync(ByVal MinutesIDs As String, ByVal userState As Object)
            If (Me.MinutesGet_FromIDListOperationCompleted Is Nothing) Then
                Me.MinutesGet_FromIDListOperationCompleted = AddressOf Me.OnMinutesGet_FromIDListOperationCompleted
            End If
            Me.InvokeAsync("MinutesGet_FromIDList", New Object() {MinutesIDs}, Me.MinutesGet_FromIDListOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises MinutesGet_FromIDListCompleted only when a handler is attached; otherwise the
        ''' reply is discarded.
        ''' </summary>
        Private Sub OnMinutesGet_FromIDListOperationCompleted(ByVal arg As Object)
            If (Not (Me.MinutesGet_FromIDListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MinutesGet_FromIDListCompleted(Me, New MinutesGet_FromIDListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Combines two IDs, a status string and a MeetingFilter object. The MeetingFilter is
        ''' serialized by the XML serializer as a nested element of the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesGet_Wizard", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function MinutesGet_Wizard(ByVal MinutesID As Integer, ByVal MeetingID As Integer, ByVal ResStatus As String, ByVal MeetingFilter As MeetingFilter) As M2Common.DB_1_0
            ' The four values are sent in the order MinutesID, MeetingID, ResStatus,
            ' MeetingFilter.
            Dim results() As Object = Me.Invoke("MinutesGet_Wizard", New Object() {MinutesID, MeetingID, ResStatus, MeetingFilter})
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        ''' <summary>
        ''' Non-blocking form with the same four values; finish it with EndMinutesGet_Wizard.
        ''' </summary>
        Public Function BeginMinutesGet_Wizard(ByVal MinutesID As Integer, ByVal MeetingID As Integer, ByVal ResStatus As String, ByVal MeetingFilter As MeetingFilter, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MinutesGet_Wizard", New Object() {MinutesID, MeetingID, ResStatus, MeetingFilter}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Reads the DB_1_0 reply from element 0 and rethrows any failure.
        ''' </summary>
        Public Function EndMinutesGet_Wizard(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Overloads Sub MinutesGet_WizardAsync(ByVal MinutesID As Integer, ByVal MeetingID As Integer, ByVal ResStatus As String, ByVal MeetingFilter As MeetingFilter)
            Me.MinutesGet_WizardAsync(MinutesID, MeetingID, ResStatus, MeetingFilter, Nothing)
        End Sub

        ''' <summary>
        ''' Caches the wizard completion delegate on first use and forwards userState so the event
        ''' can be matched to this call.
        ''' </summary>
        Public Overloads Sub MinutesGet_WizardAsync(ByVal MinutesID As Integer, ByVal MeetingID As Integer, ByVal ResStatus As String, ByVal MeetingFilter As MeetingFilter, ByVal userState As Object)
            If (Me.MinutesGet_WizardOperationCompleted Is Nothing) Then
                Me.MinutesGet_WizardOperationCompleted = AddressOf Me.OnMinutesGet_WizardOperationCompleted
            End If
            Me.InvokeAsync("MinutesGet_Wizard", New Object() {MinutesID, MeetingID, ResStatus, MeetingFilter}, Me.MinutesGet_WizardOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises MinutesGet_WizardCompleted with the raw results when a handler is attached.
        ''' </summary>
        Private Sub OnMinutesGet_WizardOperationCompleted(ByVal arg As Object)
            If (Not (Me.MinutesGet_WizardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MinutesGet_WizardCompleted(Me, New MinutesGet_WizardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The XmlElement attribute makes the byte array travel as base64 text, which adds about
        ''' one third to its size. For example, a 300,000-byte document becomes 400,000 characters
        ''' in the SOAP body. ImportingHints is serialized as a repeated element array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesImport", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function MinutesImport(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal aWordDoc() As Byte, ByVal MeetingID As Long, ByVal SaveImmediately As Boolean, ByVal ImportingHints() As ImportingHint) As M2Common.DB_1_0
            ' Sends the document bytes, the meeting ID, the save flag and the hints, and returns
            ' the service's DB_1_0 reply.
            Dim results() As Object = Me.Invoke("MinutesImport", New Object() {aWordDoc, MeetingID, SaveImmediately, ImportingHints})
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        ''' <summary>
        ''' This method carries no XmlElement attribute on aWordDoc. The framework takes the message
        ''' layout from MinutesImport, so the bytes are still sent as base64.
        ''' </summary>
        Public Function BeginMinutesImport(ByVal aWordDoc() As Byte, ByVal MeetingID As Long, ByVal SaveImmediately As Boolean, ByVal ImportingHints() As ImportingHint, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MinutesImport", New Object() {aWordDoc, MeetingID, SaveImmediately, ImportingHints}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns element 0 of the EndInvoke results, or throws the import's failure.
        ''' </summary>
        Public Function EndMinutesImport(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Overloads Sub MinutesImportAsync(ByVal aWordDoc() As Byte, ByVal MeetingID As Long, ByVal SaveImmediately As Boolean, ByVal ImportingHints() As ImportingHint)
            Me.MinutesImportAsync(aWordDoc, MeetingID, SaveImmediately, ImportingHints, Nothing)
        End Sub

        ''' <summary>
        ''' Caches the import completion delegate, then starts the request with the same four values
        ''' and userState.
        ''' </summary>
        Public Overloads Sub MinutesImportAsync(ByVal aWordDoc() As Byte, ByVal MeetingID As Long, ByVal SaveImmediately As Boolean, ByVal ImportingHints() As ImportingHint, ByVal userState As Object)
            If (Me.MinutesImportOperationCompleted Is Nothing) Then
                Me.MinutesImportOperationCompleted = AddressOf Me.OnMinutesImportOperationCompleted
            End If
            Me.InvokeAsync("MinutesImport", New Object() {aWordDoc, MeetingID, SaveImmediately, ImportingHints}, Me.MinutesImportOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises MinutesImportCompleted with the results when subscribed; an import error is seen
        ''' only through the event args' Error.
        ''' </summary>
        Private Sub OnMinutesImportOperationCompleted(ByVal arg As Object)
            If (Not (Me.MinutesImportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MinutesImportCompleted(Me, New MinutesImportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends the search text, a full-text flag, a date range and a video-only flag. This client
        ''' passes all five values as given and does not check that DateFrom precedes DateTo.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesItemFind", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function MinutesItemFind(ByVal Text As String, ByVal SearchFullText As Boolean, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal VideoOnly As Boolean) As M2Common.DB_1_0
            ' The order in the array must stay Text, SearchFullText, DateFrom, DateTo, VideoOnly,
            ' because the values are matched to parameters by position.
            Dim results() As Object = Me.Invoke("MinutesItemFind", New Object() {Text, SearchFullText, DateFrom, DateTo, VideoOnly})
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        ''' <summary>
        ''' Begins the search without blocking; the matches are read through EndMinutesItemFind.
        ''' </summary>
        Public Function BeginMinutesItemFind(ByVal Text As String, ByVal SearchFullText As Boolean, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal VideoOnly As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MinutesItemFind", New Object() {Text, SearchFullText, DateFrom, DateTo, VideoOnly}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes BeginMinutesItemFind and needs the IAsyncResult it returned; it blocks if the
        ''' search is still running.
        ''' </summary>
        Public Function EndMinutesItemFind(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The search result is element 0 of the results array, cast to DB_1_0, and is Nothing
            ' if the server sent no value.
            Return CType(results(0), M2Common.DB_1_0)
        End Function

    End Class

End Namespace
