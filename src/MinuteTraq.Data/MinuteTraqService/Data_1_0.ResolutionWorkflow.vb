' Client-side SOAP proxy calls for one transcoding submission and a series of resolution
' operations, each offered in three call styles that send the same wrapped, literal SOAP message
' through the inherited SoapHttpClientProtocol machinery. The synchronous method blocks on Invoke
' and casts element 0 of the returned array. The Begin/End pair splits that into an IAsyncResult
' handshake, where End must receive the object Begin returned. The ...Async overloads use the
' event-based pattern: they lazily create one completion delegate per operation, and a private
' On...OperationCompleted handler turns the framework's InvokeCompletedEventArgs into a typed
' ...Completed event. Each operation is identified only by the method-name string handed to
' Invoke, BeginInvoke and InvokeAsync, and the object array must follow the attributed method's
' parameter order. Option Strict Off lets callers pass a Long where an Integer is declared, and
' the narrowing is checked at run time.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MinuteTraqService
    
    Partial Public Class Data_1_0
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/Transcode_SubmitJob", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Transcode_SubmitJob(ByVal MediaID As Integer) As M2Common.DB_1_0
            ' Invoke finds the SoapDocumentMethodAttribute on the method whose name matches this
            ' string, serializes the array in parameter order, posts it to the proxy's Url and
            ' blocks until the reply arrives. A SOAP fault surfaces as a SoapException and a
            ' transport failure as a WebException, so the cast below runs only after a successful
            ' reply. Renaming the method without changing the string breaks the lookup.
            Dim results() As Object = Me.Invoke("Transcode_SubmitJob", New Object() {MediaID})
            ' Element 0 is the deserialized return value. If the reply carries no element, it is
            ' Nothing and CType returns Nothing instead of throwing, so callers should test for
            ' Nothing. A value of any other type throws InvalidCastException.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginTranscode_SubmitJob(ByVal MediaID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The returned IAsyncResult must later be
            ' handed to EndTranscode_SubmitJob; callback, when given, runs once the reply is
            ' available, and asyncState comes back as IAsyncResult.AsyncState.
            Return Me.BeginInvoke("Transcode_SubmitJob", New Object() {MediaID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTranscode_SubmitJob(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' EndInvoke waits if the call is still in flight and then rethrows any fault or
            ' transport error from the call, so failures of the Begin half appear here rather than
            ' in BeginTranscode_SubmitJob.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Transcode_SubmitJobAsync(ByVal MediaID As Integer)
            ' Forwards Nothing as the user state, so handlers cannot tell concurrent submissions
            ' apart by UserState; use the two-argument overload with a distinct object to match
            ' replies to calls.
            Me.Transcode_SubmitJobAsync(MediaID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Transcode_SubmitJobAsync(ByVal MediaID As Integer, ByVal userState As Object)
            ' The completion delegate is built only on the first event-based call and then reused,
            ' so every Transcode_SubmitJobAsync call on this proxy instance completes through the
            ' same handler.
            If (Me.Transcode_SubmitJobOperationCompleted Is Nothing) Then
                Me.Transcode_SubmitJobOperationCompleted = AddressOf Me.OnTranscode_SubmitJobOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context and later posts the
            ' delegate with an InvokeCompletedEventArgs. Errors do not throw here; they travel in
            ' that argument's Error property.
            Me.InvokeAsync("Transcode_SubmitJob", New Object() {MediaID}, Me.Transcode_SubmitJobOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs through the context captured by InvokeAsync, which means a UI-thread caller
        ''' receives the completion back on its UI thread.
        ''' </summary>
        Private Sub OnTranscode_SubmitJobOperationCompleted(ByVal arg As Object)
            ' Transcode_SubmitJobCompletedEvent is the delegate field Visual Basic generates
            ' behind the Transcode_SubmitJobCompleted event. With no handler attached, the reply
            ' is discarded without building event arguments, so subscribing after the call has
            ' completed yields nothing.
            If (Not (Me.Transcode_SubmitJobCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync passing InvokeCompletedEventArgs as the state
                ' object of the posted callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed in that order to the typed
                ' arguments; when Error is set, Results holds no usable reply, so handlers should
                ' look at Error first.
                RaiseEvent Transcode_SubmitJobCompleted(Me, New Transcode_SubmitJobCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionLock", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionLock(ByVal ResolutionID As Long) As M2Common.DB_1_0
            ' ResolutionID is declared Long here and is serialized as an XML long element, so
            ' identifiers above Integer.MaxValue pass through unchanged.
            Dim results() As Object = Me.Invoke("ResolutionLock", New Object() {ResolutionID})
            ' Same unwrapping as the other DB_1_0 calls: a missing reply element gives Nothing,
            ' not an exception.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginResolutionLock(ByVal ResolutionID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Each BeginResolutionLock should be finished by exactly one EndResolutionLock on the
            ' returned IAsyncResult; otherwise the reply and any error raised during the call are
            ' never observed.
            Return Me.BeginInvoke("ResolutionLock", New Object() {ResolutionID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolutionLock(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' The cast below assumes the IAsyncResult came from BeginResolutionLock; a result
            ' whose reply is not a DB_1_0 would fail with InvalidCastException at this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolutionLockAsync(ByVal ResolutionID As Long)
            ' Delegates to the userState overload with Nothing, so all state-less lock calls
            ' report the same UserState.
            Me.ResolutionLockAsync(ResolutionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolutionLockAsync(ByVal ResolutionID As Long, ByVal userState As Object)
            ' Lazy one-time setup: the delegate stored here is reused by every later
            ' ResolutionLockAsync call on this proxy instance.
            If (Me.ResolutionLockOperationCompleted Is Nothing) Then
                Me.ResolutionLockOperationCompleted = AddressOf Me.OnResolutionLockOperationCompleted
            End If
            ' The array must list values in the same order and with the same types as
            ' ResolutionLock's parameters, because InvokeAsync serializes them using that method's
            ' metadata, located by the name string.
            Me.InvokeAsync("ResolutionLock", New Object() {ResolutionID}, Me.ResolutionLockOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ResolutionLockAsync; it runs once per call, whether the call
        ''' succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnResolutionLockOperationCompleted(ByVal arg As Object)
            ' Skips raising when nothing is subscribed to ResolutionLockCompleted, which also
            ' avoids the cast and allocation below.
            If (Not (Me.ResolutionLockCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments receive the raw Results array; the Error and Cancelled flags
                ' travel alongside it unchanged.
                RaiseEvent ResolutionLockCompleted(Me, New ResolutionLockCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionUnlock", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionUnlock(ByVal ResolutionID As Long) As M2Common.DB_1_0
            ' Blocking counterpart of ResolutionLock for the same Long identifier; the two calls
            ' go to separate service operations and share no state in this proxy.
            Dim results() As Object = Me.Invoke("ResolutionUnlock", New Object() {ResolutionID})
            ' A Nothing reply is returned as Nothing; only a reply of an unexpected type throws
            ' here.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginResolutionUnlock(ByVal ResolutionID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half of the unlock call; the request is sent with the same SOAP action as the
            ' synchronous ResolutionUnlock.
            Return Me.BeginInvoke("ResolutionUnlock", New Object() {ResolutionID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolutionUnlock(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Blocks until the unlock reply arrives, then rethrows any SoapException or
            ' WebException raised during the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolutionUnlockAsync(ByVal ResolutionID As Long)
            ' Passes Nothing as user state to the two-argument overload.
            Me.ResolutionUnlockAsync(ResolutionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolutionUnlockAsync(ByVal ResolutionID As Long, ByVal userState As Object)
            ' First use creates the shared completion delegate; later calls find it set and reuse
            ' it.
            If (Me.ResolutionUnlockOperationCompleted Is Nothing) Then
                Me.ResolutionUnlockOperationCompleted = AddressOf Me.OnResolutionUnlockOperationCompleted
            End If
            ' Only ResolutionID is sent; userState stays on the client and comes back in the
            ' completion arguments.
            Me.InvokeAsync("ResolutionUnlock", New Object() {ResolutionID}, Me.ResolutionUnlockOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs posted for ResolutionUnlockAsync.
        ''' </summary>
        Private Sub OnResolutionUnlockOperationCompleted(ByVal arg As Object)
            ' No subscribers means no event and no work; the reply or error is then silently
            ' dropped.
            If (Not (Me.ResolutionUnlockCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get the unlock reply, error, cancellation flag and caller state in a
                ' ResolutionUnlockCompletedEventArgs.
                RaiseEvent ResolutionUnlockCompleted(Me, New ResolutionUnlockCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionClerkLock", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionClerkLock(ByVal ResolutionIDs As String, ByVal MeetingID As Integer) As M2Common.DB_1_0
            ' ResolutionIDs travels as one string element and MeetingID as an Integer; this proxy
            ' neither parses nor validates the string, so its format is whatever the service
            ' expects.
            Dim results() As Object = Me.Invoke("ResolutionClerkLock", New Object() {ResolutionIDs, MeetingID})
            ' As with the single-resolution lock, the reply is cast straight to DB_1_0.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginResolutionClerkLock(ByVal ResolutionIDs As String, ByVal MeetingID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The two values are boxed into the array in declared order: ResolutionIDs first, then
            ' MeetingID.
            Return Me.BeginInvoke("ResolutionClerkLock", New Object() {ResolutionIDs, MeetingID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolutionClerkLock(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Any failure of the clerk lock request surfaces here as an exception, not from
            ' BeginResolutionClerkLock.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolutionClerkLockAsync(ByVal ResolutionIDs As String, ByVal MeetingID As Integer)
            ' Forwards both values plus a Nothing user state.
            Me.ResolutionClerkLockAsync(ResolutionIDs, MeetingID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolutionClerkLockAsync(ByVal ResolutionIDs As String, ByVal MeetingID As Integer, ByVal userState As Object)
            ' One delegate per operation: the clerk lock has its own field, separate from
            ' ResolutionLockOperationCompleted, so their completions raise different events.
            If (Me.ResolutionClerkLockOperationCompleted Is Nothing) Then
                Me.ResolutionClerkLockOperationCompleted = AddressOf Me.OnResolutionClerkLockOperationCompleted
            End If
            ' Sends the same two-element array as the synchronous and Begin forms, so all three
            ' styles hit the service identically.
            Me.InvokeAsync("ResolutionClerkLock", New Object() {ResolutionIDs, MeetingID}, Me.ResolutionClerkLockOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Posted back by InvokeAsync when a ResolutionClerkLockAsync call finishes.
        ''' </summary>
        Private Sub OnResolutionClerkLockOperationCompleted(ByVal arg As Object)
            ' Guard on the generated event field: handlers attached only after completion receive
            ' nothing.
            If (Not (Me.ResolutionClerkLockCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Packs the clerk lock outcome into ResolutionClerkLockCompletedEventArgs for
                ' subscribers.
                RaiseEvent ResolutionClerkLockCompleted(Me, New ResolutionClerkLockCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionClerkUnLock", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionClerkUnLock(ByVal ResolutionIDs As String, ByVal fKeepMeetingID As Boolean) As M2Common.DB_1_0
            ' fKeepMeetingID is a Boolean value type, so it is always sent, with False when the
            ' caller leaves it unset; ResolutionIDs is passed through as an unparsed string.
            Dim results() As Object = Me.Invoke("ResolutionClerkUnLock", New Object() {ResolutionIDs, fKeepMeetingID})
            ' The returned DB_1_0 comes from deserializing the reply; Nothing is possible when no
            ' element is returned.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginResolutionClerkUnLock(ByVal ResolutionIDs As String, ByVal fKeepMeetingID As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the clerk unlock in the background with the same two-value array as the
            ' blocking call.
            Return Me.BeginInvoke("ResolutionClerkUnLock", New Object() {ResolutionIDs, fKeepMeetingID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolutionClerkUnLock(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' EndInvoke pairs with the IAsyncResult from BeginResolutionClerkUnLock and rethrows
            ' any error from that request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolutionClerkUnLockAsync(ByVal ResolutionIDs As String, ByVal fKeepMeetingID As Boolean)
            ' Convenience overload that supplies Nothing for userState.
            Me.ResolutionClerkUnLockAsync(ResolutionIDs, fKeepMeetingID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolutionClerkUnLockAsync(ByVal ResolutionIDs As String, ByVal fKeepMeetingID As Boolean, ByVal userState As Object)
            ' Creates the clerk unlock completion delegate once and keeps it for later calls on
            ' this instance.
            If (Me.ResolutionClerkUnLockOperationCompleted Is Nothing) Then
                Me.ResolutionClerkUnLockOperationCompleted = AddressOf Me.OnResolutionClerkUnLockOperationCompleted
            End If
            ' The method-name string uses the capital L of ResolutionClerkUnLock; it must match
            ' the method name exactly or Invoke-style lookup fails.
            Me.InvokeAsync("ResolutionClerkUnLock", New Object() {ResolutionIDs, fKeepMeetingID}, Me.ResolutionClerkUnLockOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for ResolutionClerkUnLockAsync, running in the context captured when the
        ''' call started.
        ''' </summary>
        Private Sub OnResolutionClerkUnLockOperationCompleted(ByVal arg As Object)
            ' Events without handlers are skipped entirely.
            If (Not (Me.ResolutionClerkUnLockCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards reply, error, cancellation and user state to
                ' ResolutionClerkUnLockCompleted subscribers.
                RaiseEvent ResolutionClerkUnLockCompleted(Me, New ResolutionClerkUnLockCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionSubmit", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionSubmit(ByVal ResolutionID As Long) As M2Common.DB_1_0
            ' Submits one resolution by Long identifier and blocks until the service answers with
            ' a DB_1_0 or a fault.
            Dim results() As Object = Me.Invoke("ResolutionSubmit", New Object() {ResolutionID})
            ' Element 0 of the reply array is the submit result; Nothing passes through unchanged.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginResolutionSubmit(ByVal ResolutionID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of the submit request; callback and asyncState are handed to the
            ' framework untouched.
            Return Me.BeginInvoke("ResolutionSubmit", New Object() {ResolutionID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolutionSubmit(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Waits for and returns the submit reply, rethrowing any error raised while the
            ' request was in flight.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolutionSubmitAsync(ByVal ResolutionID As Long)
            ' Uses Nothing as user state, so overlapping submits through this overload share the
            ' same UserState.
            Me.ResolutionSubmitAsync(ResolutionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolutionSubmitAsync(ByVal ResolutionID As Long, ByVal userState As Object)
            ' Shared delegate, created on the first ResolutionSubmitAsync call only.
            If (Me.ResolutionSubmitOperationCompleted Is Nothing) Then
                Me.ResolutionSubmitOperationCompleted = AddressOf Me.OnResolutionSubmitOperationCompleted
            End If
            ' Sends the identifier alone; errors come back through the completion arguments
            ' instead of an exception here.
            Me.InvokeAsync("ResolutionSubmit", New Object() {ResolutionID}, Me.ResolutionSubmitOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the framework's completion for ResolutionSubmitAsync.
        ''' </summary>
        Private Sub OnResolutionSubmitOperationCompleted(ByVal arg As Object)
            ' Without a ResolutionSubmitCompleted subscriber, the result is discarded.
            If (Not (Me.ResolutionSubmitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the submit outcome for handlers; Error should be checked before the reply
                ' is used.
                RaiseEvent ResolutionSubmitCompleted(Me, New ResolutionSubmitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionAbandon", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionAbandon(ByVal ResolutionID As Long) As M2Common.DB_1_0
            ' Abandon request for one resolution; like the other Long-keyed calls, the identifier
            ' is the only payload.
            Dim results() As Object = Me.Invoke("ResolutionAbandon", New Object() {ResolutionID})
            ' Returns the deserialized DB_1_0 reply, or Nothing when the reply is empty.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginResolutionAbandon(ByVal ResolutionID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Background form of the abandon request.
            Return Me.BeginInvoke("ResolutionAbandon", New Object() {ResolutionID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolutionAbandon(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Completes BeginResolutionAbandon; a fault from the service is raised here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolutionAbandonAsync(ByVal ResolutionID As Long)
            ' Forwards with a Nothing user state.
            Me.ResolutionAbandonAsync(ResolutionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolutionAbandonAsync(ByVal ResolutionID As Long, ByVal userState As Object)
            ' Lazily assigns the abandon completion delegate the first time it is needed.
            If (Me.ResolutionAbandonOperationCompleted Is Nothing) Then
                Me.ResolutionAbandonOperationCompleted = AddressOf Me.OnResolutionAbandonOperationCompleted
            End If
            ' The same one-element array as the blocking call, so both styles send identical
            ' messages.
            Me.InvokeAsync("ResolutionAbandon", New Object() {ResolutionID}, Me.ResolutionAbandonOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked through the captured context when ResolutionAbandonAsync completes.
        ''' </summary>
        Private Sub OnResolutionAbandonOperationCompleted(ByVal arg As Object)
            ' Returns early when nobody listens to ResolutionAbandonCompleted.
            If (Not (Me.ResolutionAbandonCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands subscribers the abandon reply together with Error, Cancelled and
                ' UserState.
                RaiseEvent ResolutionAbandonCompleted(Me, New ResolutionAbandonCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionReset", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionReset(ByVal ResolutionID As Long) As M2Common.DB_1_0
            ' Reset request for a single resolution, carrying only its Long identifier.
            Dim results() As Object = Me.Invoke("ResolutionReset", New Object() {ResolutionID})
            ' Cast of the single return value; the array holds nothing else because the operation
            ' has no out parameters.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginResolutionReset(ByVal ResolutionID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the reset call.
            Return Me.BeginInvoke("ResolutionReset", New Object() {ResolutionID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolutionReset(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Blocks if needed and yields the reset reply, or throws the error captured during the
            ' call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolutionResetAsync(ByVal ResolutionID As Long)
            ' Delegates with Nothing as userState.
            Me.ResolutionResetAsync(ResolutionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolutionResetAsync(ByVal ResolutionID As Long, ByVal userState As Object)
            ' First ResolutionResetAsync call sets the delegate; later calls reuse it.
            If (Me.ResolutionResetOperationCompleted Is Nothing) Then
                Me.ResolutionResetOperationCompleted = AddressOf Me.OnResolutionResetOperationCompleted
            End If
            ' Reset is dispatched by name, so the string must stay in step with the
            ' ResolutionReset method.
            Me.InvokeAsync("ResolutionReset", New Object() {ResolutionID}, Me.ResolutionResetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ResolutionResetAsync.
        ''' </summary>
        Private Sub OnResolutionResetOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when the ResolutionResetCompleted event has no handlers.
            If (Not (Me.ResolutionResetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the reset outcome in a ResolutionResetCompletedEventArgs.
                RaiseEvent ResolutionResetCompleted(Me, New ResolutionResetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionChangePreparer", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionChangePreparer(ByVal ResolutionID As Long, ByVal PreparerID As Long, ByVal InitiatorID As Long, ByVal DepartmentID As Long) As M2Common.DB_1_0
            ' All four values are Long, so a call that swaps PreparerID and InitiatorID still
            ' compiles; each element name comes from its position in this array, not from the
            ' caller's variable names.
            Dim results() As Object = Me.Invoke("ResolutionChangePreparer", New Object() {ResolutionID, PreparerID, InitiatorID, DepartmentID})
            ' Returns the service's DB_1_0 reply to the preparer change.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginResolutionChangePreparer(ByVal ResolutionID As Long, ByVal PreparerID As Long, ByVal InitiatorID As Long, ByVal DepartmentID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same four-value array, in the same order, for the asynchronous start.
            Return Me.BeginInvoke("ResolutionChangePreparer", New Object() {ResolutionID, PreparerID, InitiatorID, DepartmentID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolutionChangePreparer(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Completes the preparer change and surfaces any fault raised during the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolutionChangePreparerAsync(ByVal ResolutionID As Long, ByVal PreparerID As Long, ByVal InitiatorID As Long, ByVal DepartmentID As Long)
            ' Forwards the four identifiers with a Nothing user state.
            Me.ResolutionChangePreparerAsync(ResolutionID, PreparerID, InitiatorID, DepartmentID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolutionChangePreparerAsync(ByVal ResolutionID As Long, ByVal PreparerID As Long, ByVal InitiatorID As Long, ByVal DepartmentID As Long, ByVal userState As Object)
            ' One delegate for all ResolutionChangePreparerAsync calls on this proxy, created on
            ' demand.
            If (Me.ResolutionChangePreparerOperationCompleted Is Nothing) Then
                Me.ResolutionChangePreparerOperationCompleted = AddressOf Me.OnResolutionChangePreparerOperationCompleted
            End If
            ' Argument order here must match the synchronous method exactly, because serialization
            ' uses that method's parameter list.
            Me.InvokeAsync("ResolutionChangePreparer", New Object() {ResolutionID, PreparerID, InitiatorID, DepartmentID}, Me.ResolutionChangePreparerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a ResolutionChangePreparerAsync call finishes, successfully or not.
        ''' </summary>
        Private Sub OnResolutionChangePreparerOperationCompleted(ByVal arg As Object)
            ' Guard against raising with no subscribers.
            If (Not (Me.ResolutionChangePreparerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Delivers the preparer change result to ResolutionChangePreparerCompleted
                ' handlers.
                RaiseEvent ResolutionChangePreparerCompleted(Me, New ResolutionChangePreparerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' The DB_1_0 argument is serialized into the request and the reply is deserialized
            ' into a new object, so changes made by the service appear only in the returned value,
            ' not in ds.
            Dim results() As Object = Me.Invoke("ResolutionUpdate", New Object() {ds})
            ' Callers should continue with this returned instance rather than the one they sent.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginResolutionUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Serializes ds when the request is started; the reply object only becomes available
            ' from EndResolutionUpdate.
            Return Me.BeginInvoke("ResolutionUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolutionUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Returns the updated DB_1_0 from the service, or throws the error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolutionUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Convenience overload passing Nothing for userState.
            Me.ResolutionUpdateAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolutionUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' Lazily creates the update completion delegate on first use.
            If (Me.ResolutionUpdateOperationCompleted Is Nothing) Then
                Me.ResolutionUpdateOperationCompleted = AddressOf Me.OnResolutionUpdateOperationCompleted
            End If
            ' Passes ds in a one-element array; the updated copy arrives later in the completion
            ' arguments.
            Me.InvokeAsync("ResolutionUpdate", New Object() {ds}, Me.ResolutionUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ResolutionUpdateAsync.
        ''' </summary>
        Private Sub OnResolutionUpdateOperationCompleted(ByVal arg As Object)
            ' Skips the event when there are no listeners, so an unobserved update result is lost.
            If (Not (Me.ResolutionUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the update reply, error, cancellation flag and user state.
                RaiseEvent ResolutionUpdateCompleted(Me, New ResolutionUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionRequiresClerkSecurityPasswor"& _ 
            "d", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionRequiresClerkSecurityPassword(ByVal ResolutionID As Integer) As Boolean
            ' ResolutionID is an Integer here, unlike the Long used by the other resolution calls.
            ' Under Option Strict Off, passing a Long such as 3000000000 throws OverflowException
            ' before any request is sent.
            Dim results() As Object = Me.Invoke("ResolutionRequiresClerkSecurityPassword", New Object() {ResolutionID})
            ' CType of Nothing to Boolean yields False, so an empty reply reads as "not required"
            ' rather than raising an error.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginResolutionRequiresClerkSecurityPassword(ByVal ResolutionID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the Boolean query; its result must be collected with
            ' EndResolutionRequiresClerkSecurityPassword.
            Return Me.BeginInvoke("ResolutionRequiresClerkSecurityPassword", New Object() {ResolutionID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolutionRequiresClerkSecurityPassword(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Waits for the reply and rethrows any error raised during the query.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Boolean conversion as the synchronous form: a missing value becomes False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolutionRequiresClerkSecurityPasswordAsync(ByVal ResolutionID As Integer)
            ' Forwards with Nothing as the user state.
            Me.ResolutionRequiresClerkSecurityPasswordAsync(ResolutionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolutionRequiresClerkSecurityPasswordAsync(ByVal ResolutionID As Integer, ByVal userState As Object)
            ' Creates the completion delegate once per proxy instance for this query.
            If (Me.ResolutionRequiresClerkSecurityPasswordOperationCompleted Is Nothing) Then
                Me.ResolutionRequiresClerkSecurityPasswordOperationCompleted = AddressOf Me.OnResolutionRequiresClerkSecurityPasswordOperationCompleted
            End If
            ' The Integer identifier is the only argument sent.
            Me.InvokeAsync("ResolutionRequiresClerkSecurityPassword", New Object() {ResolutionID}, Me.ResolutionRequiresClerkSecurityPasswordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion of ResolutionRequiresClerkSecurityPasswordAsync.
        ''' </summary>
        Private Sub OnResolutionRequiresClerkSecurityPasswordOperationCompleted(ByVal arg As Object)
            ' No handler on the Completed event means no event is raised.
            If (Not (Me.ResolutionRequiresClerkSecurityPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the Boolean answer from the typed arguments, after checking Error.
                RaiseEvent ResolutionRequiresClerkSecurityPasswordCompleted(Me, New ResolutionRequiresClerkSecurityPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionFind", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionFind(ByVal TextFields As ResolutionFindTextFields, ByVal Text As String, ByVal Status As String, ByVal DateFields As ResolutionFindDateFields, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal Department As String, ByVal UserFields As ResolutionFindUserFields, ByVal User As String, ByVal Category As String, ByVal Project As String, ByVal FunctionalCategory As String, ByVal Meetings As String, ByVal MeetingStatus As String, ByVal Limit As Integer, ByVal DocType As String, ByVal MeetingGroup As String, ByVal Tags As String, ByVal VoteResult As String) As M2Common.DB_1_0
            ' Nineteen positional values, in declared order. Date and Integer cannot be Nothing,
            ' so DateFrom, DateTo and Limit are always sent, and an unset Date goes out as Date's
            ' default value. An enum value not defined in its type makes XmlSerializer throw
            ' before the request leaves.
            Dim results() As Object = Me.Invoke("ResolutionFind", New Object() {TextFields, Text, Status, DateFields, DateFrom, DateTo, Department, UserFields, User, Category, Project, FunctionalCategory, Meetings, MeetingStatus, Limit, DocType, MeetingGroup, Tags, VoteResult})
            ' The search result comes back as a single DB_1_0, or Nothing when the reply is empty.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginResolutionFind(ByVal TextFields As ResolutionFindTextFields, ByVal Text As String, ByVal Status As String, ByVal DateFields As ResolutionFindDateFields, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal Department As String, ByVal UserFields As ResolutionFindUserFields, ByVal User As String, ByVal Category As String, ByVal Project As String, ByVal FunctionalCategory As String, ByVal Meetings As String, ByVal MeetingStatus As String, ByVal Limit As Integer, ByVal DocType As String, ByVal MeetingGroup As String, ByVal Tags As String, ByVal VoteResult As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array here must stay in the same nineteen-value order as the synchronous
            ' ResolutionFind, since both are serialized against that method's parameter list.
            Return Me.BeginInvoke("ResolutionFind", New Object() {TextFields, Text, Status, DateFields, DateFrom, DateTo, Department, UserFields, User, Category, Project, FunctionalCategory, Meetings, MeetingStatus, Limit, DocType, MeetingGroup, Tags, VoteResult}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolutionFind(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Completes the search started by BeginResolutionFind, rethrowing any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolutionFindAsync(ByVal TextFields As ResolutionFindTextFields, ByVal Text As String, ByVal Status As String, ByVal DateFields As ResolutionFindDateFields, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal Department As String, ByVal UserFields As ResolutionFindUserFields, ByVal User As String, ByVal Category As String, ByVal Project As String, ByVal FunctionalCategory As String, ByVal Meetings As String, ByVal MeetingStatus As String, ByVal Limit As Integer, ByVal DocType As String, ByVal MeetingGroup As String, ByVal Tags As String, ByVal VoteResult As String)
            ' Forwards all nineteen search values unchanged to the overload that also accepts a
            ' user state, supplying Nothing for it.
            Me.ResolutionFindAsync(TextFields, Text, Status, DateFields, DateFrom, DateTo, Department, UserFields, User, Category, Project, FunctionalCategory, Meetings, MeetingStatus, Limit, DocType, MeetingGroup, Tags, VoteResult, Nothing)
        End Sub
        
    End Class
    
End Namespace
