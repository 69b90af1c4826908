' Sends media-encoder, media-event and media-event-type requests to a remote SOAP service and
' converts each reply to a typed value. Each operation packs its arguments into an object array in
' the order the service declares them, under a fixed operation name. Most operations have three
' calling styles: a blocking call through Invoke, a Begin/End pair on the IAsyncResult pattern,
' and an event-based *Async call. The *Async call finishes in a private handler that raises a
' completed event. For that event-based path, each operation keeps one completion delegate in a
' field, created the first time it is needed and reused after that. Replies arrive as an object
' array whose first element is the return value, and each method casts that element to its
' declared type.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MinuteTraqService
    
    Partial Public Class Data_1_0
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub MediaEncoderUpdateRemoteCommandAsync(ByVal MediaEncoderID As Integer, ByVal sNewRemoteCommand As String)
            ' Passes a Nothing userState, so the completion carries no caller token; a caller with
            ' several requests in flight needs the three-argument overload to tell the completions
            ' apart.
            Me.MediaEncoderUpdateRemoteCommandAsync(MediaEncoderID, sNewRemoteCommand, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MediaEncoderUpdateRemoteCommandAsync(ByVal MediaEncoderID As Integer, ByVal sNewRemoteCommand As String, ByVal userState As Object)
            ' The completion delegate is created only while its field is still Nothing, so every
            ' later call reuses the same delegate instead of building a new one.
            If (Me.MediaEncoderUpdateRemoteCommandOperationCompleted Is Nothing) Then
                Me.MediaEncoderUpdateRemoteCommandOperationCompleted = AddressOf Me.OnMediaEncoderUpdateRemoteCommandOperationCompleted
            End If
            ' Arguments go positionally, so encoder 7 with a new command becomes {7,
            ' sNewRemoteCommand}. InvokeAsync returns at once and later calls the cached delegate
            ' with an InvokeCompletedEventArgs that holds the results, any error, the cancelled
            ' flag and userState.
            Me.InvokeAsync("MediaEncoderUpdateRemoteCommand", New Object() {MediaEncoderID, sNewRemoteCommand}, Me.MediaEncoderUpdateRemoteCommandOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous request ends, whether it succeeded, failed or was cancelled;
        ''' a failure arrives in the Error property and is not thrown here.
        ''' </summary>
        Private Sub OnMediaEncoderUpdateRemoteCommandOperationCompleted(ByVal arg As Object)
            ' Visual Basic keeps the event's handler list in the field named with the Event
            ' suffix, and that field is Nothing until someone subscribes. With no subscribers, the
            ' outcome, including any error, is dropped without notice.
            If (Not (Me.MediaEncoderUpdateRemoteCommandCompletedEvent) Is Nothing) Then
                ' InvokeAsync always passes an InvokeCompletedEventArgs to this callback, so the
                ' cast from Object matches what arrives.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The operation returns no value, so a plain AsyncCompletedEventArgs is enough:
                ' only the error, the cancelled flag and the caller's userState go to subscribers.
                RaiseEvent MediaEncoderUpdateRemoteCommandCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEncoderUpdateStatusAndGetComman" & _
            "d", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MediaEncoderUpdateStatusAndGetCommand(ByVal MediaEncoderID As Integer, ByVal sNewStatus As String) As String
            ' Blocks until the service answers. A SOAP fault or transport failure is thrown as an
            ' exception from Invoke, so the cast below runs only on a reply that arrived.
            Dim results() As Object = Me.Invoke("MediaEncoderUpdateStatusAndGetCommand", New Object() {MediaEncoderID, sNewStatus})
            ' results(0) holds the returned command text; if the reply carries Nothing, CType to
            ' String keeps it Nothing, so callers must allow for that.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMediaEncoderUpdateStatusAndGetCommand(ByVal MediaEncoderID As Integer, ByVal sNewStatus As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The IAsyncResult it returns must later be
            ' passed to EndMediaEncoderUpdateStatusAndGetCommand, and callback, if not Nothing,
            ' runs when the reply arrives.
            Return Me.BeginInvoke("MediaEncoderUpdateStatusAndGetCommand", New Object() {MediaEncoderID, sNewStatus}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMediaEncoderUpdateStatusAndGetCommand(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the reply is not yet in, then rethrows any failure from the
            ' request, so errors from the Begin call show up at this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MediaEncoderUpdateStatusAndGetCommandAsync(ByVal MediaEncoderID As Integer, ByVal sNewStatus As String)
            ' Forwards with userState Nothing to the three-argument overload, as the other short
            ' overloads do.
            Me.MediaEncoderUpdateStatusAndGetCommandAsync(MediaEncoderID, sNewStatus, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MediaEncoderUpdateStatusAndGetCommandAsync(ByVal MediaEncoderID As Integer, ByVal sNewStatus As String, ByVal userState As Object)
            ' This operation has its own cached delegate field, so its completion is routed to its
            ' own handler and never to another operation's handler.
            If (Me.MediaEncoderUpdateStatusAndGetCommandOperationCompleted Is Nothing) Then
                Me.MediaEncoderUpdateStatusAndGetCommandOperationCompleted = AddressOf Me.OnMediaEncoderUpdateStatusAndGetCommandOperationCompleted
            End If
            ' The status text travels with the ID. The command string that the blocking call
            ' returns arrives here later inside invokeArgs.Results instead of as a return value.
            Me.InvokeAsync("MediaEncoderUpdateStatusAndGetCommand", New Object() {MediaEncoderID, sNewStatus}, Me.MediaEncoderUpdateStatusAndGetCommandOperationCompleted, userState)
        End Sub
        
        Private Sub OnMediaEncoderUpdateStatusAndGetCommandOperationCompleted(ByVal arg As Object)
            If (Not (Me.MediaEncoderUpdateStatusAndGetCommandCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Unlike the void operations, this passes the whole Results array, together with
                ' the error, the cancelled flag and userState, into
                ' MediaEncoderUpdateStatusAndGetCommandCompletedEventArgs for subscribers.
                RaiseEvent MediaEncoderUpdateStatusAndGetCommandCompleted(Me, New MediaEncoderUpdateStatusAndGetCommandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEncoderGetStatus", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MediaEncoderGetStatus(ByVal MediaEncoderID As Integer) As Integer
            ' A single-element argument array carries only the encoder ID.
            Dim results() As Object = Me.Invoke("MediaEncoderGetStatus", New Object() {MediaEncoderID})
            ' Under Visual Basic conversion rules, CType of a Nothing object to Integer gives 0. A
            ' reply holding Nothing would therefore read as status 0 and would not raise an error.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginMediaEncoderGetStatus(ByVal MediaEncoderID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The returned IAsyncResult is the only handle for collecting the status and must be
            ' passed to EndMediaEncoderGetStatus.
            Return Me.BeginInvoke("MediaEncoderGetStatus", New Object() {MediaEncoderID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMediaEncoderGetStatus(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The boxed Integer is unboxed only after EndInvoke has rethrown any failure from the
            ' request.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MediaEncoderGetStatusAsync(ByVal MediaEncoderID As Integer)
            ' Forwards with userState Nothing; with this overload, concurrent status requests
            ' cannot be told apart on completion.
            Me.MediaEncoderGetStatusAsync(MediaEncoderID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MediaEncoderGetStatusAsync(ByVal MediaEncoderID As Integer, ByVal userState As Object)
            ' Creates the delegate lazily once, as for the other operations, and shares it across
            ' all status requests made on this instance.
            If (Me.MediaEncoderGetStatusOperationCompleted Is Nothing) Then
                Me.MediaEncoderGetStatusOperationCompleted = AddressOf Me.OnMediaEncoderGetStatusOperationCompleted
            End If
            ' Completion arrives later through OnMediaEncoderGetStatusOperationCompleted with the
            ' integer status inside the Results array.
            Me.InvokeAsync("MediaEncoderGetStatus", New Object() {MediaEncoderID}, Me.MediaEncoderGetStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnMediaEncoderGetStatusOperationCompleted(ByVal arg As Object)
            ' With no handler attached to MediaEncoderGetStatusCompleted, the reply is discarded.
            If (Not (Me.MediaEncoderGetStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is handed through unconverted; reading the status out of it happens in
                ' MediaEncoderGetStatusCompletedEventArgs.
                RaiseEvent MediaEncoderGetStatusCompleted(Me, New MediaEncoderGetStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEncoderGetStatusExtended", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MediaEncoderGetStatusExtended(ByVal MediaEncoderID As Integer) As String
            ' Asks for the same encoder's status, but the service answers with text here, not with
            ' the integer that MediaEncoderGetStatus returns.
            Dim results() As Object = Me.Invoke("MediaEncoderGetStatusExtended", New Object() {MediaEncoderID})
            ' A Nothing reply stays Nothing after the cast, so callers must check before using the
            ' text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMediaEncoderGetStatusExtended(ByVal MediaEncoderID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin/End pair mirrors the blocking call; the returned IAsyncResult goes to
            ' EndMediaEncoderGetStatusExtended.
            Return Me.BeginInvoke("MediaEncoderGetStatusExtended", New Object() {MediaEncoderID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMediaEncoderGetStatusExtended(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Any failure from the request is rethrown by EndInvoke on the line above, before this
            ' cast runs.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MediaEncoderGetStatusExtendedAsync(ByVal MediaEncoderID As Integer)
            Me.MediaEncoderGetStatusExtendedAsync(MediaEncoderID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MediaEncoderGetStatusExtendedAsync(ByVal MediaEncoderID As Integer, ByVal userState As Object)
            ' The delegate field is filled on first use and reused after that, so repeated polling
            ' creates no further delegates.
            If (Me.MediaEncoderGetStatusExtendedOperationCompleted Is Nothing) Then
                Me.MediaEncoderGetStatusExtendedOperationCompleted = AddressOf Me.OnMediaEncoderGetStatusExtendedOperationCompleted
            End If
            ' userState comes back untouched in the completion arguments; it is the only way to
            ' link a completion to the call that started it.
            Me.InvokeAsync("MediaEncoderGetStatusExtended", New Object() {MediaEncoderID}, Me.MediaEncoderGetStatusExtendedOperationCompleted, userState)
        End Sub
        
        Private Sub OnMediaEncoderGetStatusExtendedOperationCompleted(ByVal arg As Object)
            If (Not (Me.MediaEncoderGetStatusExtendedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The text result stays in Results and is wrapped by
                ' MediaEncoderGetStatusExtendedCompletedEventArgs along with the error and
                ' cancellation state.
                RaiseEvent MediaEncoderGetStatusExtendedCompleted(Me, New MediaEncoderGetStatusExtendedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEncoderGetLatestErrors", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MediaEncoderGetLatestErrors(ByVal MediaEncoderID As Integer, ByVal iNumErrors As Integer) As System.Data.DataTable
            ' iNumErrors is sent exactly as given. This method does no range checking, so how zero
            ' or negative counts are treated is left to the service.
            Dim results() As Object = Me.Invoke("MediaEncoderGetLatestErrors", New Object() {MediaEncoderID, iNumErrors})
            ' A DataTable reply is returned as is; a reply of another type would throw
            ' InvalidCastException here, and Nothing passes through as Nothing.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Function BeginMediaEncoderGetLatestErrors(ByVal MediaEncoderID As Integer, ByVal iNumErrors As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Both the encoder ID and the error count go into the array in the same order as in
            ' the blocking call.
            Return Me.BeginInvoke("MediaEncoderGetLatestErrors", New Object() {MediaEncoderID, iNumErrors}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMediaEncoderGetLatestErrors(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke rethrows failures first, so this cast sees only a reply that arrived.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MediaEncoderGetLatestErrorsAsync(ByVal MediaEncoderID As Integer, ByVal iNumErrors As Integer)
            Me.MediaEncoderGetLatestErrorsAsync(MediaEncoderID, iNumErrors, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MediaEncoderGetLatestErrorsAsync(ByVal MediaEncoderID As Integer, ByVal iNumErrors As Integer, ByVal userState As Object)
            ' The lazy delegate set-up matches the other operations; the first call on this
            ' instance creates it.
            If (Me.MediaEncoderGetLatestErrorsOperationCompleted Is Nothing) Then
                Me.MediaEncoderGetLatestErrorsOperationCompleted = AddressOf Me.OnMediaEncoderGetLatestErrorsOperationCompleted
            End If
            ' The DataTable comes back later in invokeArgs.Results, not from this Sub.
            Me.InvokeAsync("MediaEncoderGetLatestErrors", New Object() {MediaEncoderID, iNumErrors}, Me.MediaEncoderGetLatestErrorsOperationCompleted, userState)
        End Sub
        
        Private Sub OnMediaEncoderGetLatestErrorsOperationCompleted(ByVal arg As Object)
            If (Not (Me.MediaEncoderGetLatestErrorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the Results array wrapped in
                ' MediaEncoderGetLatestErrorsCompletedEventArgs, together with any error, the
                ' cancelled flag and userState.
                RaiseEvent MediaEncoderGetLatestErrorsCompleted(Me, New MediaEncoderGetLatestErrorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEncoderUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MediaEncoderUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' The whole ds is serialized into the request. ByVal keeps the caller's reference
            ' unchanged, so callers must use the returned DB_1_0 to see what the service sent
            ' back.
            Dim results() As Object = Me.Invoke("MediaEncoderUpdate", New Object() {ds})
            ' The reply is cast back to DB_1_0; a reply of any other type would throw
            ' InvalidCastException.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginMediaEncoderUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same single-element array as the blocking call, so ds is serialized when the
            ' request is sent.
            Return Me.BeginInvoke("MediaEncoderUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMediaEncoderUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the DB_1_0 from the reply after EndInvoke has rethrown any failure.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MediaEncoderUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.MediaEncoderUpdateAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MediaEncoderUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.MediaEncoderUpdateOperationCompleted Is Nothing) Then
                ' The first MediaEncoderUpdateAsync call on this instance creates the delegate,
                ' and later calls reuse it.
                Me.MediaEncoderUpdateOperationCompleted = AddressOf Me.OnMediaEncoderUpdateOperationCompleted
            End If
            ' Completion is reported through MediaEncoderUpdateCompleted; ds is packed exactly as
            ' in the blocking call.
            Me.InvokeAsync("MediaEncoderUpdate", New Object() {ds}, Me.MediaEncoderUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnMediaEncoderUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.MediaEncoderUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The returned DB_1_0 stays inside Results for
                ' MediaEncoderUpdateCompletedEventArgs to carry to subscribers.
                RaiseEvent MediaEncoderUpdateCompleted(Me, New MediaEncoderUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEncoderStartupData", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MediaEncoderStartupData() As M2Common.DB_1_0
            ' New Object(-1) {} builds a zero-length array, since upper bound -1 means no
            ' elements; this is how an operation with no parameters is sent.
            Dim results() As Object = Me.Invoke("MediaEncoderStartupData", New Object(-1) {})
            ' results(0) is the returned DB_1_0; with no arguments sent, only the reply decides
            ' its content.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginMediaEncoderStartupData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same empty argument array as the blocking call, so the request is identical
            ' apart from its timing.
            Return Me.BeginInvoke("MediaEncoderStartupData", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMediaEncoderStartupData(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast runs only after EndInvoke has waited for the reply and rethrown any
            ' failure.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MediaEncoderStartupDataAsync()
            ' Forwards with userState Nothing; concurrent start-up data requests then cannot be
            ' told apart in the completion.
            Me.MediaEncoderStartupDataAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MediaEncoderStartupDataAsync(ByVal userState As Object)
            If (Me.MediaEncoderStartupDataOperationCompleted Is Nothing) Then
                Me.MediaEncoderStartupDataOperationCompleted = AddressOf Me.OnMediaEncoderStartupDataOperationCompleted
            End If
            ' Even with no parameters, an empty array is passed here, as in the other two styles.
            Me.InvokeAsync("MediaEncoderStartupData", New Object(-1) {}, Me.MediaEncoderStartupDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnMediaEncoderStartupDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.MediaEncoderStartupDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The data set reaches subscribers through
                ' MediaEncoderStartupDataCompletedEventArgs built from Results.
                RaiseEvent MediaEncoderStartupDataCompleted(Me, New MediaEncoderStartupDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEventDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub MediaEventDelete(ByVal MediaEventID As Integer)
            ' The operation has no return value, so the array from Invoke is ignored; success
            ' shows only as the absence of an exception.
            Me.Invoke("MediaEventDelete", New Object() {MediaEventID})
        End Sub
        
        '''<remarks/>
        Public Function BeginMediaEventDelete(ByVal MediaEventID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The IAsyncResult must still be passed to EndMediaEventDelete, even though there is
            ' no result to collect.
            Return Me.BeginInvoke("MediaEventDelete", New Object() {MediaEventID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndMediaEventDelete(ByVal asyncResult As System.IAsyncResult)
            ' Calling EndInvoke here is the only way a failed delete started with
            ' BeginMediaEventDelete becomes visible, because EndInvoke rethrows it.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MediaEventDeleteAsync(ByVal MediaEventID As Integer)
            Me.MediaEventDeleteAsync(MediaEventID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MediaEventDeleteAsync(ByVal MediaEventID As Integer, ByVal userState As Object)
            If (Me.MediaEventDeleteOperationCompleted Is Nothing) Then
                Me.MediaEventDeleteOperationCompleted = AddressOf Me.OnMediaEventDeleteOperationCompleted
            End If
            ' Only the event ID is sent; the outcome arrives through MediaEventDeleteCompleted.
            Me.InvokeAsync("MediaEventDelete", New Object() {MediaEventID}, Me.MediaEventDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnMediaEventDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.MediaEventDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with the remote-command update, a void operation needs only
                ' AsyncCompletedEventArgs, and its Error property is the only sign of a failed
                ' delete.
                RaiseEvent MediaEventDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEventGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MediaEventGet(ByVal MediaEventID As Integer) As M2Common.DB_1_0
            ' Fetches one media event by ID and returns it packaged as a DB_1_0.
            Dim results() As Object = Me.Invoke("MediaEventGet", New Object() {MediaEventID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginMediaEventGet(ByVal MediaEventID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MediaEventGet", New Object() {MediaEventID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMediaEventGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast follows EndInvoke, so any failure from the request surfaces before it.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MediaEventGetAsync(ByVal MediaEventID As Integer)
            Me.MediaEventGetAsync(MediaEventID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MediaEventGetAsync(ByVal MediaEventID As Integer, ByVal userState As Object)
            If (Me.MediaEventGetOperationCompleted Is Nothing) Then
                ' This operation's delegate is cached on first use in the same way as the others.
                Me.MediaEventGetOperationCompleted = AddressOf Me.OnMediaEventGetOperationCompleted
            End If
            Me.InvokeAsync("MediaEventGet", New Object() {MediaEventID}, Me.MediaEventGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnMediaEventGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.MediaEventGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed on in MediaEventGetCompletedEventArgs; nothing is converted in
                ' this handler.
                RaiseEvent MediaEventGetCompleted(Me, New MediaEventGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEventUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MediaEventUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' ds is serialized into the request, and the DB_1_0 the service sends back is
            ' returned. Callers must use the returned DB_1_0, since the reference held in ds is
            ' not reassigned.
            Dim results() As Object = Me.Invoke("MediaEventUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginMediaEventUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same packing as the blocking call; finish the request with EndMediaEventUpdate.
            Return Me.BeginInvoke("MediaEventUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMediaEventUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the DB_1_0 from the reply after EndInvoke has rethrown any failure.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MediaEventUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.MediaEventUpdateAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MediaEventUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.MediaEventUpdateOperationCompleted Is Nothing) Then
                Me.MediaEventUpdateOperationCompleted = AddressOf Me.OnMediaEventUpdateOperationCompleted
            End If
            ' The completion is raised as MediaEventUpdateCompleted, with the returned data set
            ' inside Results.
            Me.InvokeAsync("MediaEventUpdate", New Object() {ds}, Me.MediaEventUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnMediaEventUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.MediaEventUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' If no handler is subscribed, the returned data set and any error are discarded.
                RaiseEvent MediaEventUpdateCompleted(Me, New MediaEventUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEventTypeDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub MediaEventTypeDelete(ByVal MediaEventTypeID As Integer)
            ' Like MediaEventDelete, this returns nothing and signals failure only by throwing
            ' from Invoke.
            Me.Invoke("MediaEventTypeDelete", New Object() {MediaEventTypeID})
        End Sub
        
        '''<remarks/>
        Public Function BeginMediaEventTypeDelete(ByVal MediaEventTypeID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MediaEventTypeDelete", New Object() {MediaEventTypeID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndMediaEventTypeDelete(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke must still be called so that a failed delete is rethrown to the caller.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MediaEventTypeDeleteAsync(ByVal MediaEventTypeID As Integer)
            Me.MediaEventTypeDeleteAsync(MediaEventTypeID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MediaEventTypeDeleteAsync(ByVal MediaEventTypeID As Integer, ByVal userState As Object)
            If (Me.MediaEventTypeDeleteOperationCompleted Is Nothing) Then
                Me.MediaEventTypeDeleteOperationCompleted = AddressOf Me.OnMediaEventTypeDeleteOperationCompleted
            End If
            ' Failures from this delete reach subscribers only through the Error property of the
            ' completion.
            Me.InvokeAsync("MediaEventTypeDelete", New Object() {MediaEventTypeID}, Me.MediaEventTypeDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnMediaEventTypeDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.MediaEventTypeDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs, because the operation has no result to carry.
                RaiseEvent MediaEventTypeDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEventTypeGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MediaEventTypeGet(ByVal MediaEventTypeID As Integer) As M2Common.DB_1_0
            ' Fetches one media event type by ID as a DB_1_0.
            Dim results() As Object = Me.Invoke("MediaEventTypeGet", New Object() {MediaEventTypeID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginMediaEventTypeGet(ByVal MediaEventTypeID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MediaEventTypeGet", New Object() {MediaEventTypeID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMediaEventTypeGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast follows EndInvoke, so any request failure is thrown first.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MediaEventTypeGetAsync(ByVal MediaEventTypeID As Integer)
            Me.MediaEventTypeGetAsync(MediaEventTypeID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MediaEventTypeGetAsync(ByVal MediaEventTypeID As Integer, ByVal userState As Object)
            If (Me.MediaEventTypeGetOperationCompleted Is Nothing) Then
                Me.MediaEventTypeGetOperationCompleted = AddressOf Me.OnMediaEventTypeGetOperationCompleted
            End If
            ' The completion later reaches OnMediaEventTypeGetOperationCompleted with the returned
            ' data set in Results.
            Me.InvokeAsync("MediaEventTypeGet", New Object() {MediaEventTypeID}, Me.MediaEventTypeGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnMediaEventTypeGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.MediaEventTypeGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The data set is handed on in MediaEventTypeGetCompletedEventArgs together with
                ' any error, the cancelled flag and userState.
                RaiseEvent MediaEventTypeGetCompleted(Me, New MediaEventTypeGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEventTypeUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MediaEventTypeUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' ds is serialized into the request, and the returned DB_1_0 is what callers should
            ' keep, since the ds reference is not reassigned.
            Dim results() As Object = Me.Invoke("MediaEventTypeUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginMediaEventTypeUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin half of the update; the IAsyncResult must go to EndMediaEventTypeUpdate.
            Return Me.BeginInvoke("MediaEventTypeUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMediaEventTypeUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply after EndInvoke has rethrown any failure from the request.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MediaEventTypeUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Forwards with userState Nothing to the two-argument overload.
            Me.MediaEventTypeUpdateAsync(ds, Nothing)
        End Sub
        
    End Class
    
End Namespace
