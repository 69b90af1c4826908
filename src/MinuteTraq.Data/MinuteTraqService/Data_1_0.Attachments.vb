' Wraps a group of SOAP operations on a remote service so callers can run each one in three ways:
' blocking, Begin/End with an IAsyncResult, or fire-and-notify with a Completed event. Every path
' passes the operation name string and a positional argument array to the base
' SoapHttpClientProtocol, which finds the matching SoapDocumentMethod-attributed method on this
' class by that name, serializes the arguments and sends the request. The event-based path stores
' one completion delegate per operation in a field and creates it on first use. That delegate
' unpacks the InvokeCompletedEventArgs and raises the operation's Completed event. Most operations
' return a DB_1_0; MakeInactive and MakeActive return nothing.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MinuteTraqService
    
    Partial Public Class Data_1_0
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function EndAttachmentGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' EndInvoke blocks until the reply arrives if the call is still running. It rethrows
            ' any SOAP fault or transport error from the request. It must receive the IAsyncResult
            ' returned by the matching Begin call on this same instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Slot 0 of the array holds the operation's return value. A reply that does not
            ' deserialize to DB_1_0 fails this cast with InvalidCastException, while a Nothing
            ' return passes through as Nothing.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AttachmentGetAsync(ByVal AttachmentID As Long, ByVal GetFileDataIfNewerThan As Date)
            ' The state passed here is Nothing, so UserState on the Completed event args is
            ' Nothing as well. A caller that starts several AttachmentGet calls this way cannot
            ' tell their completions apart, and cannot target one of them with CancelAsync.
            Me.AttachmentGetAsync(AttachmentID, GetFileDataIfNewerThan, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AttachmentGetAsync(ByVal AttachmentID As Long, ByVal GetFileDataIfNewerThan As Date, ByVal userState As Object)
            ' The delegate is created only on the first asynchronous call and then cached in the
            ' field. Every later call reuses the same SendOrPostCallback instead of building a new
            ' one.
            If (Me.AttachmentGetOperationCompleted Is Nothing) Then
                Me.AttachmentGetOperationCompleted = AddressOf Me.OnAttachmentGetOperationCompleted
            End If
            ' The array is positional and must follow the parameter order of the attributed
            ' AttachmentGet method. For example, ID 42 and a cutoff date become {42, cutoff}, and
            ' swapping them would break serialization. The base class captures the current
            ' synchronization context here and later posts the callback to it.
            Me.InvokeAsync("AttachmentGet", New Object() {AttachmentID, GetFileDataIfNewerThan}, Me.AttachmentGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the synchronization context that was current when InvokeAsync was called, so in
        ''' a UI application Completed handlers run on the thread that started the call.
        ''' </summary>
        Private Sub OnAttachmentGetOperationCompleted(ByVal arg As Object)
            ' This reads the backing delegate field that Visual Basic declares for the
            ' AttachmentGetCompleted event. It is Nothing when no handler is attached, and in that
            ' case the result, including any error, is dropped without notice.
            If (Not (Me.AttachmentGetCompletedEvent) Is Nothing) Then
                ' The base class always hands this callback an InvokeCompletedEventArgs, which is
                ' why a direct CType is used rather than a checked cast.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed or cancelled call does not throw here. The exception travels in the
                ' Error argument and the flag travels in Cancelled, so handlers must check them
                ' before using the results.
                RaiseEvent AttachmentGetCompleted(Me, New AttachmentGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AttachmentGet_FromIDList", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AttachmentGet_FromIDList(ByVal AttachmentIDs As String) As M2Common.DB_1_0
            ' The name string must equal the name of this method, because the base class finds the
            ' SOAP metadata through that name. Under the wrapped, literal style, the parameter
            ' name AttachmentIDs becomes the XML element name on the wire. Renaming either the
            ' method or the parameter therefore changes the request the server receives. The ID
            ' list is sent as one string exactly as given, without any parsing on this side.
            Dim results() As Object = Me.Invoke("AttachmentGet_FromIDList", New Object() {AttachmentIDs})
            ' As in the other getters, the first result slot is cast to DB_1_0, and the cast fails
            ' if the reply holds some other type.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginAttachmentGet_FromIDList(ByVal AttachmentIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once without waiting for the reply. The callback, if one is given, may
            ' run on a worker thread rather than the caller's context, unlike the event-based
            ' AttachmentGet_FromIDListAsync path.
            Return Me.BeginInvoke("AttachmentGet_FromIDList", New Object() {AttachmentIDs}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAttachmentGet_FromIDList(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Call this exactly once per Begin call. Errors raised during the request surface
            ' here, not in BeginAttachmentGet_FromIDList.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AttachmentGet_FromIDListAsync(ByVal AttachmentIDs As String)
            ' Starts the call without a user state, so the Completed event cannot be matched to a
            ' particular request when several are running at once.
            Me.AttachmentGet_FromIDListAsync(AttachmentIDs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AttachmentGet_FromIDListAsync(ByVal AttachmentIDs As String, ByVal userState As Object)
            ' The completion delegate for this operation is built once and kept for all later
            ' calls.
            If (Me.AttachmentGet_FromIDListOperationCompleted Is Nothing) Then
                Me.AttachmentGet_FromIDListOperationCompleted = AddressOf Me.OnAttachmentGet_FromIDListOperationCompleted
            End If
            ' The single argument is wrapped in a one-element array. The cached delegate receives
            ' the completion on the context captured at this point.
            Me.InvokeAsync("AttachmentGet_FromIDList", New Object() {AttachmentIDs}, Me.AttachmentGet_FromIDListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class completion into the operation-specific
        ''' AttachmentGet_FromIDListCompleted event.
        ''' </summary>
        Private Sub OnAttachmentGet_FromIDListOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the completion is discarded and any error it carries goes
            ' unseen.
            If (Not (Me.AttachmentGet_FromIDListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the typed event args
                ' unchanged.
                RaiseEvent AttachmentGet_FromIDListCompleted(Me, New AttachmentGet_FromIDListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AttachmentUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AttachmentUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' The whole ds object is serialized into the request. The DB_1_0 that comes back is
            ' deserialized from the reply, so it is a separate object from ds. Callers must use
            ' the returned value to see whatever the server changed, because ds itself is not
            ' updated.
            Dim results() As Object = Me.Invoke("AttachmentUpdate", New Object() {ds})
            ' A fault from the server arrives as an exception from Invoke before this line, so
            ' reaching the cast means a reply was received.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginAttachmentUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' ds is serialized when the request is sent, so changes made to it after this call
            ' returns may or may not reach the server. Leave it alone until EndAttachmentUpdate
            ' returns.
            Return Me.BeginInvoke("AttachmentUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAttachmentUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Completes the update started by BeginAttachmentUpdate and rethrows any failure from
            ' that request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The returned DB_1_0 is the server's reply, not the object that was sent.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AttachmentUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Forwards with a Nothing user state, so the Completed event cannot identify which
            ' update finished.
            Me.AttachmentUpdateAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AttachmentUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' Builds the completion delegate once and reuses it for later updates.
            If (Me.AttachmentUpdateOperationCompleted Is Nothing) Then
                Me.AttachmentUpdateOperationCompleted = AddressOf Me.OnAttachmentUpdateOperationCompleted
            End If
            ' The same positional packing as the blocking AttachmentUpdate, with ds as the only
            ' element.
            Me.InvokeAsync("AttachmentUpdate", New Object() {ds}, Me.AttachmentUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context that started the call and raises AttachmentUpdateCompleted.
        ''' </summary>
        Private Sub OnAttachmentUpdateOperationCompleted(ByVal arg As Object)
            ' Without a handler, both the reply and any error are discarded.
            If (Not (Me.AttachmentUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply DB_1_0 is carried inside Results and is separate from the ds that was
                ' passed in.
                RaiseEvent AttachmentUpdateCompleted(Me, New AttachmentUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AttachmentLock", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AttachmentLock(ByVal AttachmentID As Long) As M2Common.DB_1_0
            ' Sends only the numeric ID, and the server's reply comes back as a DB_1_0. Nothing on
            ' this side records the lock, so the caller must keep track of which IDs it has
            ' locked.
            Dim results() As Object = Me.Invoke("AttachmentLock", New Object() {AttachmentID})
            ' The first result slot holds the reply, cast to DB_1_0.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginAttachmentLock(ByVal AttachmentID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the lock request without blocking. Pair it with EndAttachmentLock to collect
            ' the reply and any error.
            Return Me.BeginInvoke("AttachmentLock", New Object() {AttachmentID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAttachmentLock(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Rethrows any failure from the lock request and must be given the IAsyncResult from
            ' BeginAttachmentLock.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AttachmentLockAsync(ByVal AttachmentID As Long)
            ' Nothing is passed as the user state, so concurrent lock calls started this way are
            ' indistinguishable in the Completed event.
            Me.AttachmentLockAsync(AttachmentID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AttachmentLockAsync(ByVal AttachmentID As Long, ByVal userState As Object)
            ' The delegate is cached, as with every other operation in this class.
            If (Me.AttachmentLockOperationCompleted Is Nothing) Then
                Me.AttachmentLockOperationCompleted = AddressOf Me.OnAttachmentLockOperationCompleted
            End If
            ' The ID is boxed into the argument array, and the completion is posted back to the
            ' captured context.
            Me.InvokeAsync("AttachmentLock", New Object() {AttachmentID}, Me.AttachmentLockOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises AttachmentLockCompleted when at least one handler is attached.
        ''' </summary>
        Private Sub OnAttachmentLockOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the result of the lock call is lost.
            If (Not (Me.AttachmentLockCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A lock failure reaches handlers only through the Error argument and is never
                ' thrown.
                RaiseEvent AttachmentLockCompleted(Me, New AttachmentLockCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AttachmentUnlock", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AttachmentUnlock(ByVal AttachmentID As Long) As M2Common.DB_1_0
            ' Mirrors AttachmentLock, with only the operation name differing. A fault from the
            ' server is thrown to the caller from Invoke.
            Dim results() As Object = Me.Invoke("AttachmentUnlock", New Object() {AttachmentID})
            ' The first result slot holds the reply, cast to DB_1_0.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginAttachmentUnlock(ByVal AttachmentID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. The outcome of the unlock is known only after EndAttachmentUnlock.
            Return Me.BeginInvoke("AttachmentUnlock", New Object() {AttachmentID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAttachmentUnlock(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Rethrows errors from the unlock request and otherwise returns the deserialized
            ' reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AttachmentUnlockAsync(ByVal AttachmentID As Long)
            ' Forwards with a Nothing user state.
            Me.AttachmentUnlockAsync(AttachmentID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AttachmentUnlockAsync(ByVal AttachmentID As Long, ByVal userState As Object)
            ' The completion delegate for this operation is created once and then reused.
            If (Me.AttachmentUnlockOperationCompleted Is Nothing) Then
                Me.AttachmentUnlockOperationCompleted = AddressOf Me.OnAttachmentUnlockOperationCompleted
            End If
            ' Positional packing of the single ID, matching the blocking AttachmentUnlock.
            Me.InvokeAsync("AttachmentUnlock", New Object() {AttachmentID}, Me.AttachmentUnlockOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises AttachmentUnlockCompleted on the captured context.
        ''' </summary>
        Private Sub OnAttachmentUnlockOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the unlock result, including any failure, is discarded.
            If (Not (Me.AttachmentUnlockCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply travels in Results and any failure in Error, unchanged.
                RaiseEvent AttachmentUnlockCompleted(Me, New AttachmentUnlockCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/WebsiteMediaCenterGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WebsiteMediaCenterGet(ByVal DateFrom As Date, ByVal DateTo As Date) As M2Common.DB_1_0
            ' DateFrom and DateTo are sent by position, so passing them in the wrong order sends
            ' them swapped without any error. Date values are written by the XML serializer, so
            ' each value's Kind decides whether a time-zone offset appears in the request.
            Dim results() As Object = Me.Invoke("WebsiteMediaCenterGet", New Object() {DateFrom, DateTo})
            ' The first result slot holds the reply, cast to DB_1_0.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginWebsiteMediaCenterGet(ByVal DateFrom As Date, ByVal DateTo As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same two positional dates as the blocking call. The reply is collected with
            ' EndWebsiteMediaCenterGet.
            Return Me.BeginInvoke("WebsiteMediaCenterGet", New Object() {DateFrom, DateTo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndWebsiteMediaCenterGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Blocks until the reply arrives if the call is still running, and rethrows request
            ' errors.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WebsiteMediaCenterGetAsync(ByVal DateFrom As Date, ByVal DateTo As Date)
            ' Forwards both dates and a Nothing user state to the three-argument overload.
            Me.WebsiteMediaCenterGetAsync(DateFrom, DateTo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WebsiteMediaCenterGetAsync(ByVal DateFrom As Date, ByVal DateTo As Date, ByVal userState As Object)
            ' Creates the completion delegate once and keeps it in the field.
            If (Me.WebsiteMediaCenterGetOperationCompleted Is Nothing) Then
                Me.WebsiteMediaCenterGetOperationCompleted = AddressOf Me.OnWebsiteMediaCenterGetOperationCompleted
            End If
            ' The order inside the array must stay DateFrom then DateTo to match the attributed
            ' method.
            Me.InvokeAsync("WebsiteMediaCenterGet", New Object() {DateFrom, DateTo}, Me.WebsiteMediaCenterGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises WebsiteMediaCenterGetCompleted on the captured context.
        ''' </summary>
        Private Sub OnWebsiteMediaCenterGetOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the reply is thrown away.
            If (Not (Me.WebsiteMediaCenterGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed to the typed args as
                ' received.
                RaiseEvent WebsiteMediaCenterGetCompleted(Me, New WebsiteMediaCenterGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/WebsiteCurrentMeetingByMostRecentMediaGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WebsiteCurrentMeetingByMostRecentMediaGet(ByVal iMeetingGroupID As Integer) As M2Common.DB_1_0
            ' The meeting group ID is an Integer here, while the attachment operations use Long
            ' IDs. A wider value must be converted by the caller before this call.
            Dim results() As Object = Me.Invoke("WebsiteCurrentMeetingByMostRecentMediaGet", New Object() {iMeetingGroupID})
            ' The first result slot holds the reply, cast to DB_1_0.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginWebsiteCurrentMeetingByMostRecentMediaGet(ByVal iMeetingGroupID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request without waiting, and EndWebsiteCurrentMeetingByMostRecentMediaGet
            ' collects it.
            Return Me.BeginInvoke("WebsiteCurrentMeetingByMostRecentMediaGet", New Object() {iMeetingGroupID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndWebsiteCurrentMeetingByMostRecentMediaGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Rethrows any error from the request and returns the deserialized reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WebsiteCurrentMeetingByMostRecentMediaGetAsync(ByVal iMeetingGroupID As Integer)
            ' Forwards with a Nothing user state.
            Me.WebsiteCurrentMeetingByMostRecentMediaGetAsync(iMeetingGroupID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WebsiteCurrentMeetingByMostRecentMediaGetAsync(ByVal iMeetingGroupID As Integer, ByVal userState As Object)
            ' The delegate is created lazily, once, and then reused.
            If (Me.WebsiteCurrentMeetingByMostRecentMediaGetOperationCompleted Is Nothing) Then
                Me.WebsiteCurrentMeetingByMostRecentMediaGetOperationCompleted = AddressOf Me.OnWebsiteCurrentMeetingByMostRecentMediaGetOperationCompleted
            End If
            ' Packs the single group ID and posts the completion to the captured context.
            Me.InvokeAsync("WebsiteCurrentMeetingByMostRecentMediaGet", New Object() {iMeetingGroupID}, Me.WebsiteCurrentMeetingByMostRecentMediaGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises WebsiteCurrentMeetingByMostRecentMediaGetCompleted.
        ''' </summary>
        Private Sub OnWebsiteCurrentMeetingByMostRecentMediaGetOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the result is dropped.
            If (Not (Me.WebsiteCurrentMeetingByMostRecentMediaGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Values are copied from the base args without change.
                RaiseEvent WebsiteCurrentMeetingByMostRecentMediaGetCompleted(Me, New WebsiteCurrentMeetingByMostRecentMediaGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/WebsiteCurrentMeetingGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WebsiteCurrentMeetingGet(ByVal iMeetingGroupID As Integer) As M2Common.DB_1_0
            ' Has the same argument shape as WebsiteCurrentMeetingByMostRecentMediaGet; only the
            ' operation name sent to the server differs.
            Dim results() As Object = Me.Invoke("WebsiteCurrentMeetingGet", New Object() {iMeetingGroupID})
            ' The first result slot holds the reply, cast to DB_1_0.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginWebsiteCurrentMeetingGet(ByVal iMeetingGroupID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once, and the reply is read with EndWebsiteCurrentMeetingGet.
            Return Me.BeginInvoke("WebsiteCurrentMeetingGet", New Object() {iMeetingGroupID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndWebsiteCurrentMeetingGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Rethrows any failure from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WebsiteCurrentMeetingGetAsync(ByVal iMeetingGroupID As Integer)
            ' Forwards with a Nothing user state.
            Me.WebsiteCurrentMeetingGetAsync(iMeetingGroupID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WebsiteCurrentMeetingGetAsync(ByVal iMeetingGroupID As Integer, ByVal userState As Object)
            ' Caches the completion delegate on first use.
            If (Me.WebsiteCurrentMeetingGetOperationCompleted Is Nothing) Then
                Me.WebsiteCurrentMeetingGetOperationCompleted = AddressOf Me.OnWebsiteCurrentMeetingGetOperationCompleted
            End If
            ' Packs the group ID and hands the call to the base class.
            Me.InvokeAsync("WebsiteCurrentMeetingGet", New Object() {iMeetingGroupID}, Me.WebsiteCurrentMeetingGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises WebsiteCurrentMeetingGetCompleted on the captured context.
        ''' </summary>
        Private Sub OnWebsiteCurrentMeetingGetOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the result is discarded.
            If (Not (Me.WebsiteCurrentMeetingGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the base values through unchanged.
                RaiseEvent WebsiteCurrentMeetingGetCompleted(Me, New WebsiteCurrentMeetingGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MakeInactive", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub MakeInactive(ByVal ListName As String, ByVal ID As Long)
            ' The reply array is ignored because the operation returns nothing. A fault is still
            ' thrown from Invoke, so returning normally means the server accepted the request.
            ' ListName and ID are sent by position, in that order.
            Me.Invoke("MakeInactive", New Object() {ListName, ID})
        End Sub
        
        '''<remarks/>
        Public Function BeginMakeInactive(ByVal ListName As String, ByVal ID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. Call EndMakeInactive even though it has no result, because that is
            ' the only place an error from this path is observed.
            Return Me.BeginInvoke("MakeInactive", New Object() {ListName, ID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndMakeInactive(ByVal asyncResult As System.IAsyncResult)
            ' Rethrows any failure from the request. The result array is discarded.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MakeInactiveAsync(ByVal ListName As String, ByVal ID As Long)
            ' Forwards with a Nothing user state.
            Me.MakeInactiveAsync(ListName, ID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MakeInactiveAsync(ByVal ListName As String, ByVal ID As Long, ByVal userState As Object)
            ' Creates the completion delegate once.
            If (Me.MakeInactiveOperationCompleted Is Nothing) Then
                Me.MakeInactiveOperationCompleted = AddressOf Me.OnMakeInactiveOperationCompleted
            End If
            ' The two arguments keep the ListName, ID order of the attributed MakeInactive method.
            Me.InvokeAsync("MakeInactive", New Object() {ListName, ID}, Me.MakeInactiveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises MakeInactiveCompleted, and the event carries no result.
        ''' </summary>
        Private Sub OnMakeInactiveOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, even a failure of this call goes unnoticed.
            If (Not (Me.MakeInactiveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The plain AsyncCompletedEventArgs is used because there is no return value.
                ' invokeArgs.Results is not read.
                RaiseEvent MakeInactiveCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MakeActive", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub MakeActive(ByVal ListName As String, ByVal ID As Long)
            ' Shares the argument shape of MakeInactive. The reply is ignored, but faults are
            ' still thrown from Invoke.
            Me.Invoke("MakeActive", New Object() {ListName, ID})
        End Sub
        
        '''<remarks/>
        Public Function BeginMakeActive(ByVal ListName As String, ByVal ID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Start the request here and finish it with EndMakeActive to observe errors.
            Return Me.BeginInvoke("MakeActive", New Object() {ListName, ID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndMakeActive(ByVal asyncResult As System.IAsyncResult)
            ' Rethrows any failure. There is no result to return.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MakeActiveAsync(ByVal ListName As String, ByVal ID As Long)
            ' Forwards with a Nothing user state.
            Me.MakeActiveAsync(ListName, ID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MakeActiveAsync(ByVal ListName As String, ByVal ID As Long, ByVal userState As Object)
            ' Builds the completion delegate on first use.
            If (Me.MakeActiveOperationCompleted Is Nothing) Then
                Me.MakeActiveOperationCompleted = AddressOf Me.OnMakeActiveOperationCompleted
            End If
            ' ListName then ID, in the same order as the blocking call.
            Me.InvokeAsync("MakeActive", New Object() {ListName, ID}, Me.MakeActiveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises MakeActiveCompleted without a result value.
        ''' </summary>
        Private Sub OnMakeActiveOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the outcome is silently dropped.
            If (Not (Me.MakeActiveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only Error, Cancelled and UserState are forwarded, since the operation returns
                ' nothing.
                RaiseEvent MakeActiveCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/VerifyMissing", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyMissing(ByVal ListName As String, ByVal Name As String) As M2Common.DB_1_0
            ' Sends two strings by position, ListName then Name. Swapping them changes the request
            ' without any error being raised here.
            Dim results() As Object = Me.Invoke("VerifyMissing", New Object() {ListName, Name})
            ' The first result slot holds the reply, cast to DB_1_0.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginVerifyMissing(ByVal ListName As String, ByVal Name As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once, and EndVerifyMissing collects the reply.
            Return Me.BeginInvoke("VerifyMissing", New Object() {ListName, Name}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndVerifyMissing(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Rethrows any failure from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VerifyMissingAsync(ByVal ListName As String, ByVal Name As String)
            ' Forwards with a Nothing user state.
            Me.VerifyMissingAsync(ListName, Name, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VerifyMissingAsync(ByVal ListName As String, ByVal Name As String, ByVal userState As Object)
            ' The delegate is cached on first use.
            If (Me.VerifyMissingOperationCompleted Is Nothing) Then
                Me.VerifyMissingOperationCompleted = AddressOf Me.OnVerifyMissingOperationCompleted
            End If
            ' Keeps the ListName, Name order of the attributed method.
            Me.InvokeAsync("VerifyMissing", New Object() {ListName, Name}, Me.VerifyMissingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises VerifyMissingCompleted on the captured context.
        ''' </summary>
        Private Sub OnVerifyMissingOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the reply is discarded.
            If (Not (Me.VerifyMissingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the base values through unchanged.
                RaiseEvent VerifyMissingCompleted(Me, New VerifyMissingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/QuickFind", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function QuickFind(ByVal ListName As String, ByVal Find As String) As M2Common.DB_1_0
            ' ListName and Find are sent by position as given, and any matching rules are applied
            ' by the server.
            Dim results() As Object = Me.Invoke("QuickFind", New Object() {ListName, Find})
            ' The first result slot holds the reply, cast to DB_1_0.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginQuickFind(ByVal ListName As String, ByVal Find As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. Pair it with EndQuickFind.
            Return Me.BeginInvoke("QuickFind", New Object() {ListName, Find}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndQuickFind(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Rethrows any failure from the search request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub QuickFindAsync(ByVal ListName As String, ByVal Find As String)
            ' Forwards with a Nothing user state, so overlapping searches cannot be told apart on
            ' completion.
            Me.QuickFindAsync(ListName, Find, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub QuickFindAsync(ByVal ListName As String, ByVal Find As String, ByVal userState As Object)
            ' Creates the completion delegate once.
            If (Me.QuickFindOperationCompleted Is Nothing) Then
                Me.QuickFindOperationCompleted = AddressOf Me.OnQuickFindOperationCompleted
            End If
            ' Positional packing matching the blocking QuickFind.
            Me.InvokeAsync("QuickFind", New Object() {ListName, Find}, Me.QuickFindOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises QuickFindCompleted on the captured context.
        ''' </summary>
        Private Sub OnQuickFindOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the search result is dropped.
            If (Not (Me.QuickFindCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Values are copied from the base args as received.
                RaiseEvent QuickFindCompleted(Me, New QuickFindCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ListGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ListGet(ByVal ListString As String) As M2Common.DB_1_0
            ' The single string argument is sent exactly as given.
            Dim results() As Object = Me.Invoke("ListGet", New Object() {ListString})
            ' The first result slot holds the reply, cast to DB_1_0.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginListGet(ByVal ListString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once, and EndListGet collects the reply.
            Return Me.BeginInvoke("ListGet", New Object() {ListString}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndListGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Rethrows any failure from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ListGetAsync(ByVal ListString As String)
            ' Forwards with a Nothing user state.
            Me.ListGetAsync(ListString, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ListGetAsync(ByVal ListString As String, ByVal userState As Object)
            ' Builds and caches the completion delegate on first use.
            If (Me.ListGetOperationCompleted Is Nothing) Then
                Me.ListGetOperationCompleted = AddressOf Me.OnListGetOperationCompleted
            End If
            ' Wraps the single argument and posts the completion to the captured context.
            Me.InvokeAsync("ListGet", New Object() {ListString}, Me.ListGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ListGetCompleted for attached handlers.
        ''' </summary>
        Private Sub OnListGetOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the reply is discarded.
            If (Not (Me.ListGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState reach handlers unchanged.
                RaiseEvent ListGetCompleted(Me, New ListGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
