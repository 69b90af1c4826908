' Exposes remote SOAP operations of the data service as methods on a SoapHttpClientProtocol
' subclass, with one group of members per remote operation. Each group offers a blocking call
' through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and two event-based
' overloads through InvokeAsync. The event-based calls finish in a private handler that raises the
' matching Completed event. The operation name string passed to the base class must equal the name
' of the synchronous method carrying the SoapDocumentMethod attribute, because the base class
' looks up that method's metadata by name and maps the object array to its parameters by position.
' Get and Update operations hand back a DB_1_0 taken from the first element of the result array;
' delete operations return nothing, and their events carry only error, cancellation and user
' state.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MinuteTraqService
    
    Partial Public Class Data_1_0
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs when an event-based UserSettingGet call finishes. The base class posts it through
        ''' the synchronization context captured when InvokeAsync was called, so a call started on a
        ''' UI thread is completed on that thread.
        ''' </summary>
        Private Sub OnUserSettingGetOperationCompleted(ByVal arg As Object)
            ' UserSettingGetCompletedEvent is the hidden delegate field Visual Basic creates for
            ' the UserSettingGetCompleted event. Testing it first skips the cast and the
            ' event-args allocation when no handler is attached.
            If (Not (Me.UserSettingGetCompletedEvent) Is Nothing) Then
                ' The base class passes its callback an InvokeCompletedEventArgs, so this direct
                ' cast holds. It carries the result array, any exception, the cancel flag and the
                ' caller's state object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw result array is forwarded together with Error and Cancelled. A handler
                ' should check those two first, because a failed or cancelled call produces no
                ' server result to read.
                RaiseEvent UserSettingGetCompleted(Me, New UserSettingGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/UserSettingUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserSettingUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' Invoke serializes ds as the single wrapped parameter and sends the request on the
            ' calling thread, blocking until the reply is parsed. An error reply from the service
            ' surfaces here as a SoapException and a transport failure as a WebException.
            Dim results() As Object = Me.Invoke("UserSettingUpdate", New Object() {ds})
            ' The operation's return value sits at index 0 of the result array. CType turns
            ' Nothing into Nothing, so a reply without a return value yields Nothing rather than
            ' an exception.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginUserSettingUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The IAsyncResult returned here must later
            ' be handed to EndUserSettingUpdate on this same proxy to get the result or to observe
            ' a failure.
            Return Me.BeginInvoke("UserSettingUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUserSettingUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' EndInvoke waits if the call is still running and rethrows any exception raised
            ' during it. It only accepts an IAsyncResult produced by BeginInvoke on this instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacks the result exactly as the blocking call does: index 0 holds the returned
            ' DB_1_0.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UserSettingUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Delegates to the two-argument overload with Nothing as the state, so UserState in
            ' the Completed event will be Nothing.
            Me.UserSettingUpdateAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UserSettingUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' The completion delegate is built on the first event-based call and reused
            ' afterwards; the Is Nothing test stops a new delegate from being allocated on every
            ' call.
            If (Me.UserSettingUpdateOperationCompleted Is Nothing) Then
                Me.UserSettingUpdateOperationCompleted = AddressOf Me.OnUserSettingUpdateOperationCompleted
            End If
            ' InvokeAsync returns at once. userState comes back unchanged in the event args, which
            ' is how a handler tells overlapping calls apart, and a non-Nothing state also
            ' identifies the call for CancelAsync.
            Me.InvokeAsync("UserSettingUpdate", New Object() {ds}, Me.UserSettingUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion target for UserSettingUpdateAsync. It only fires the event, and only when at
        ''' least one handler is subscribed.
        ''' </summary>
        Private Sub OnUserSettingUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.UserSettingUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args wrap the base class's result array, so the updated DB_1_0 is read
                ' through them once Error is Nothing and Cancelled is False.
                RaiseEvent UserSettingUpdateCompleted(Me, New UserSettingUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/UserCommentGetFromList", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserCommentGetFromList(ByVal UsersList As String, ByVal ResolutionsList As String, ByVal AttachmentsList As String, ByVal CommunicationsList As String, ByVal PublicHearingsList As String, ByVal AcceptMinutesList As String, ByVal MeetingList As String) As M2Common.DB_1_0
            ' The seven strings go out in this fixed order as separate elements of the wrapped
            ' request. They are not checked, split or trimmed here, so any format the service
            ' requires for these lists must be produced by the caller.
            Dim results() As Object = Me.Invoke("UserCommentGetFromList", New Object() {UsersList, ResolutionsList, AttachmentsList, CommunicationsList, PublicHearingsList, AcceptMinutesList, MeetingList})
            ' A single DB_1_0 comes back for all seven lists combined, taken from index 0 like
            ' every other result in this class.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginUserCommentGetFromList(ByVal UsersList As String, ByVal ResolutionsList As String, ByVal AttachmentsList As String, ByVal CommunicationsList As String, ByVal PublicHearingsList As String, ByVal AcceptMinutesList As String, ByVal MeetingList As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array order must match the synchronous UserCommentGetFromList signature, because
            ' the base class binds elements to parameters by position. Swapping two list arguments
            ' here would send them under each other's element names without raising any error.
            Return Me.BeginInvoke("UserCommentGetFromList", New Object() {UsersList, ResolutionsList, AttachmentsList, CommunicationsList, PublicHearingsList, AcceptMinutesList, MeetingList}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUserCommentGetFromList(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Rethrows whatever the remote call raised, so failures of the begun request are seen
            ' only when this method is called.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UserCommentGetFromListAsync(ByVal UsersList As String, ByVal ResolutionsList As String, ByVal AttachmentsList As String, ByVal CommunicationsList As String, ByVal PublicHearingsList As String, ByVal AcceptMinutesList As String, ByVal MeetingList As String)
            ' Same seven lists in the same order, with Nothing as the user state.
            Me.UserCommentGetFromListAsync(UsersList, ResolutionsList, AttachmentsList, CommunicationsList, PublicHearingsList, AcceptMinutesList, MeetingList, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UserCommentGetFromListAsync(ByVal UsersList As String, ByVal ResolutionsList As String, ByVal AttachmentsList As String, ByVal CommunicationsList As String, ByVal PublicHearingsList As String, ByVal AcceptMinutesList As String, ByVal MeetingList As String, ByVal userState As Object)
            ' Lazily binds OnUserCommentGetFromListOperationCompleted the first time the
            ' event-based form is used on this proxy.
            If (Me.UserCommentGetFromListOperationCompleted Is Nothing) Then
                Me.UserCommentGetFromListOperationCompleted = AddressOf Me.OnUserCommentGetFromListOperationCompleted
            End If
            ' Repeats the parameter array of the blocking call. The two must be kept in step
            ' whenever the signature changes, or the event-based call will send different elements
            ' from the blocking one.
            Me.InvokeAsync("UserCommentGetFromList", New Object() {UsersList, ResolutionsList, AttachmentsList, CommunicationsList, PublicHearingsList, AcceptMinutesList, MeetingList}, Me.UserCommentGetFromListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class's completion callback into the UserCommentGetFromListCompleted
        ''' event.
        ''' </summary>
        Private Sub OnUserCommentGetFromListOperationCompleted(ByVal arg As Object)
            If (Not (Me.UserCommentGetFromListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Result, error, cancel flag and state are passed on in that order, matching the
                ' event-args constructor shared by the other result-bearing operations in this
                ' class.
                RaiseEvent UserCommentGetFromListCompleted(Me, New UserCommentGetFromListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/UserCommentGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserCommentGet(ByVal UserCommentID As Integer, ByVal ResolutionID As Integer, ByVal CommunicationID As Integer, ByVal PublicHearingID As Integer, ByVal AttachmentID As Integer, ByVal AcceptMinutesID As Integer, ByVal MeetingID As Integer) As M2Common.DB_1_0
            ' All seven IDs are always sent, including ones the caller does not mean to filter on;
            ' no defaulting or skipping of zero values happens on this side. Each Integer is
            ' serialized as a 32-bit XML integer.
            Dim results() As Object = Me.Invoke("UserCommentGet", New Object() {UserCommentID, ResolutionID, CommunicationID, PublicHearingID, AttachmentID, AcceptMinutesID, MeetingID})
            ' Returns Nothing if the reply carries no return value, so a caller should test the
            ' result before reading its tables.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginUserCommentGet(ByVal UserCommentID As Integer, ByVal ResolutionID As Integer, ByVal CommunicationID As Integer, ByVal PublicHearingID As Integer, ByVal AttachmentID As Integer, ByVal AcceptMinutesID As Integer, ByVal MeetingID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same positional array as the blocking call; the callback, if given, runs when the
            ' request completes and should call EndUserCommentGet to collect the outcome.
            Return Me.BeginInvoke("UserCommentGet", New Object() {UserCommentID, ResolutionID, CommunicationID, PublicHearingID, AttachmentID, AcceptMinutesID, MeetingID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUserCommentGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Must be called once for each BeginUserCommentGet, even when only success or failure
            ' matters, since an exception is reported only through this call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UserCommentGetAsync(ByVal UserCommentID As Integer, ByVal ResolutionID As Integer, ByVal CommunicationID As Integer, ByVal PublicHearingID As Integer, ByVal AttachmentID As Integer, ByVal AcceptMinutesID As Integer, ByVal MeetingID As Integer)
            ' Forwards the seven IDs unchanged and leaves the user state as Nothing.
            Me.UserCommentGetAsync(UserCommentID, ResolutionID, CommunicationID, PublicHearingID, AttachmentID, AcceptMinutesID, MeetingID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UserCommentGetAsync(ByVal UserCommentID As Integer, ByVal ResolutionID As Integer, ByVal CommunicationID As Integer, ByVal PublicHearingID As Integer, ByVal AttachmentID As Integer, ByVal AcceptMinutesID As Integer, ByVal MeetingID As Integer, ByVal userState As Object)
            ' Shares one completion delegate across all UserCommentGetAsync calls made through
            ' this instance.
            If (Me.UserCommentGetOperationCompleted Is Nothing) Then
                Me.UserCommentGetOperationCompleted = AddressOf Me.OnUserCommentGetOperationCompleted
            End If
            ' Sends the request in the background; the handler below receives the outcome on the
            ' caller's synchronization context.
            Me.InvokeAsync("UserCommentGet", New Object() {UserCommentID, ResolutionID, CommunicationID, PublicHearingID, AttachmentID, AcceptMinutesID, MeetingID}, Me.UserCommentGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the finished UserCommentGet call into the UserCommentGetCompleted event.
        ''' </summary>
        Private Sub OnUserCommentGetOperationCompleted(ByVal arg As Object)
            ' When no handler is attached the finished call's outcome is simply dropped, including
            ' any error.
            If (Not (Me.UserCommentGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UserCommentGetCompleted(Me, New UserCommentGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/UserCommentUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserCommentUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' The whole ds object is serialized into the request, and the reply is deserialized
            ' into a new DB_1_0. The caller's ds is not changed by this call, so values set by the
            ' server are visible only in the returned instance.
            Dim results() As Object = Me.Invoke("UserCommentUpdate", New Object() {ds})
            ' The updated data comes back at index 0; callers that keep using ds instead of this
            ' return value will not see the server's changes.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginUserCommentUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the update without blocking. ds is serialized when the request is written, so
            ' changing it before that point can change what is sent.
            Return Me.BeginInvoke("UserCommentUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUserCommentUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Blocks until the update has finished, then returns the server's copy or rethrows its
            ' failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UserCommentUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Convenience overload that passes Nothing as the user state.
            Me.UserCommentUpdateAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UserCommentUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' Binds the completion handler on first use; later calls reuse the same delegate.
            If (Me.UserCommentUpdateOperationCompleted Is Nothing) Then
                Me.UserCommentUpdateOperationCompleted = AddressOf Me.OnUserCommentUpdateOperationCompleted
            End If
            ' Event-based form of UserCommentUpdate; the returned DB_1_0 reaches the caller only
            ' through UserCommentUpdateCompleted.
            Me.InvokeAsync("UserCommentUpdate", New Object() {ds}, Me.UserCommentUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion target for UserCommentUpdateAsync, raising its event when a handler is
        ''' subscribed.
        ''' </summary>
        Private Sub OnUserCommentUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.UserCommentUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UserCommentUpdateCompleted(Me, New UserCommentUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/UserCommentDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UserCommentDelete(ByVal UserCommentID As Long)
            ' The delete returns no data, so the result array is discarded. Returning without an
            ' exception is the only sign that the service accepted the request. The ID is a Long
            ' and is serialized as a 64-bit XML integer.
            Me.Invoke("UserCommentDelete", New Object() {UserCommentID})
        End Sub
        
        '''<remarks/>
        Public Function BeginUserCommentDelete(ByVal UserCommentID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete in the background with the same single-element array as the
            ' blocking form.
            Return Me.BeginInvoke("UserCommentDelete", New Object() {UserCommentID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndUserCommentDelete(ByVal asyncResult As System.IAsyncResult)
            ' No value is returned, but this call is still needed to learn whether the delete
            ' failed, because EndInvoke is where that exception is rethrown.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UserCommentDeleteAsync(ByVal UserCommentID As Long)
            ' Passes Nothing as the state, so the Completed event reports UserState as Nothing.
            Me.UserCommentDeleteAsync(UserCommentID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UserCommentDeleteAsync(ByVal UserCommentID As Long, ByVal userState As Object)
            ' Creates the completion delegate once per proxy instance.
            If (Me.UserCommentDeleteOperationCompleted Is Nothing) Then
                Me.UserCommentDeleteOperationCompleted = AddressOf Me.OnUserCommentDeleteOperationCompleted
            End If
            ' Background delete; success or failure is reported only through
            ' UserCommentDeleteCompleted.
            Me.InvokeAsync("UserCommentDelete", New Object() {UserCommentID}, Me.UserCommentDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion target for UserCommentDeleteAsync.
        ''' </summary>
        Private Sub OnUserCommentDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.UserCommentDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses plain AsyncCompletedEventArgs because the operation has no result to carry;
                ' invokeArgs.Results is not passed on.
                RaiseEvent UserCommentDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TagDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub TagDelete(ByVal TagID As Long)
            ' TagID is declared Long here and is sent as a 64-bit XML integer. Nothing is
            ' returned, so an exception is the only signal of failure.
            Me.Invoke("TagDelete", New Object() {TagID})
        End Sub
        
        '''<remarks/>
        Public Function BeginTagDelete(ByVal TagID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts TagDelete without blocking; pair it with EndTagDelete on the same instance.
            Return Me.BeginInvoke("TagDelete", New Object() {TagID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndTagDelete(ByVal asyncResult As System.IAsyncResult)
            ' Rethrows any failure of the begun delete, since there is no return value to inspect.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TagDeleteAsync(ByVal TagID As Long)
            ' Leaves the user state as Nothing.
            Me.TagDeleteAsync(TagID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TagDeleteAsync(ByVal TagID As Long, ByVal userState As Object)
            ' Builds the TagDelete completion delegate only once.
            If (Me.TagDeleteOperationCompleted Is Nothing) Then
                Me.TagDeleteOperationCompleted = AddressOf Me.OnTagDeleteOperationCompleted
            End If
            ' Background TagDelete whose outcome arrives through TagDeleteCompleted.
            Me.InvokeAsync("TagDelete", New Object() {TagID}, Me.TagDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnTagDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.TagDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Result-free event args, as for the other delete operations.
                RaiseEvent TagDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TagGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TagGet(ByVal TagID As Integer) As M2Common.DB_1_0
            ' TagID is an Integer here and is sent as a 32-bit XML integer. The reply's first
            ' element is the returned DB_1_0.
            Dim results() As Object = Me.Invoke("TagGet", New Object() {TagID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginTagGet(ByVal TagID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-ID array as TagGet; EndTagGet collects the result.
            Return Me.BeginInvoke("TagGet", New Object() {TagID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTagGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Blocks until TagGet completes and rethrows its failure if it had one.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TagGetAsync(ByVal TagID As Integer)
            ' Passes Nothing as the state to the full overload.
            Me.TagGetAsync(TagID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TagGetAsync(ByVal TagID As Integer, ByVal userState As Object)
            ' Reuses one delegate for all TagGetAsync calls on this proxy.
            If (Me.TagGetOperationCompleted Is Nothing) Then
                Me.TagGetOperationCompleted = AddressOf Me.OnTagGetOperationCompleted
            End If
            ' The result is delivered only through TagGetCompleted; nothing is returned here.
            Me.InvokeAsync("TagGet", New Object() {TagID}, Me.TagGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnTagGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.TagGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the full result array so the handler can read the returned DB_1_0 once
                ' Error is Nothing.
                RaiseEvent TagGetCompleted(Me, New TagGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TagUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TagUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' Sends ds and returns the server's reply as a new DB_1_0; the ds passed in is not
            ' altered by the call.
            Dim results() As Object = Me.Invoke("TagUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginTagUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking TagUpdate; EndTagUpdate yields the server's copy.
            Return Me.BeginInvoke("TagUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTagUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Waits for completion, then unpacks index 0 or rethrows the call's exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TagUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Nothing becomes the user state echoed by TagUpdateCompleted.
            Me.TagUpdateAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TagUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' Lazily binds the TagUpdate completion handler.
            If (Me.TagUpdateOperationCompleted Is Nothing) Then
                Me.TagUpdateOperationCompleted = AddressOf Me.OnTagUpdateOperationCompleted
            End If
            ' The updated DB_1_0 reaches the caller only through TagUpdateCompleted.
            Me.InvokeAsync("TagUpdate", New Object() {ds}, Me.TagUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnTagUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.TagUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes result, error, cancel flag and state on to the TagUpdateCompleted
                ' handler.
                RaiseEvent TagUpdateCompleted(Me, New TagUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TaidenConfigDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub TaidenConfigDelete(ByVal TaidenConfigID As Integer)
            ' TaidenConfigID is an Integer and is sent as a 32-bit XML integer; the call returns
            ' nothing and signals failure only by throwing.
            Me.Invoke("TaidenConfigDelete", New Object() {TaidenConfigID})
        End Sub
        
        '''<remarks/>
        Public Function BeginTaidenConfigDelete(ByVal TaidenConfigID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete in the background; EndTaidenConfigDelete reports the outcome.
            Return Me.BeginInvoke("TaidenConfigDelete", New Object() {TaidenConfigID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndTaidenConfigDelete(ByVal asyncResult As System.IAsyncResult)
            ' Needed to observe a failure of the begun delete, since there is no result value.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TaidenConfigDeleteAsync(ByVal TaidenConfigID As Integer)
            ' Forwards with Nothing as the user state.
            Me.TaidenConfigDeleteAsync(TaidenConfigID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TaidenConfigDeleteAsync(ByVal TaidenConfigID As Integer, ByVal userState As Object)
            ' Creates the completion delegate the first time the event-based form is used.
            If (Me.TaidenConfigDeleteOperationCompleted Is Nothing) Then
                Me.TaidenConfigDeleteOperationCompleted = AddressOf Me.OnTaidenConfigDeleteOperationCompleted
            End If
            ' Background delete reported through TaidenConfigDeleteCompleted.
            Me.InvokeAsync("TaidenConfigDelete", New Object() {TaidenConfigID}, Me.TaidenConfigDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnTaidenConfigDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.TaidenConfigDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Delete operations carry no result, so only error, cancel flag and state are
                ' passed on.
                RaiseEvent TaidenConfigDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TaidenConfigGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TaidenConfigGet(ByVal TaidenConfigID As Integer) As M2Common.DB_1_0
            ' Fetches by a single Integer ID; the returned DB_1_0 is read from index 0, and
            ' Nothing comes back if the reply has no return value.
            Dim results() As Object = Me.Invoke("TaidenConfigGet", New Object() {TaidenConfigID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginTaidenConfigGet(ByVal TaidenConfigID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking TaidenConfigGet with the same one-element array.
            Return Me.BeginInvoke("TaidenConfigGet", New Object() {TaidenConfigID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTaidenConfigGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Returns the fetched DB_1_0 once the begun call finishes, or rethrows its failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TaidenConfigGetAsync(ByVal TaidenConfigID As Integer)
            ' Uses Nothing as the state.
            Me.TaidenConfigGetAsync(TaidenConfigID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TaidenConfigGetAsync(ByVal TaidenConfigID As Integer, ByVal userState As Object)
            ' Binds the TaidenConfigGet completion handler once per proxy.
            If (Me.TaidenConfigGetOperationCompleted Is Nothing) Then
                Me.TaidenConfigGetOperationCompleted = AddressOf Me.OnTaidenConfigGetOperationCompleted
            End If
            ' The fetched data reaches the caller through TaidenConfigGetCompleted.
            Me.InvokeAsync("TaidenConfigGet", New Object() {TaidenConfigID}, Me.TaidenConfigGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnTaidenConfigGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.TaidenConfigGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the full result array so the handler can read the fetched DB_1_0.
                RaiseEvent TaidenConfigGetCompleted(Me, New TaidenConfigGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TaidenConfigUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TaidenConfigUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' Serializes ds and returns the server's version as a new object; ds itself stays as
            ' the caller left it.
            Dim results() As Object = Me.Invoke("TaidenConfigUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginTaidenConfigUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins TaidenConfigUpdate; ds is serialized when the request is written, not at this
            ' call.
            Return Me.BeginInvoke("TaidenConfigUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTaidenConfigUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Blocks until the update completes, then unpacks index 0 or rethrows.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TaidenConfigUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Nothing becomes the user state.
            Me.TaidenConfigUpdateAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TaidenConfigUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' Creates the TaidenConfigUpdate completion delegate on first use.
            If (Me.TaidenConfigUpdateOperationCompleted Is Nothing) Then
                Me.TaidenConfigUpdateOperationCompleted = AddressOf Me.OnTaidenConfigUpdateOperationCompleted
            End If
            ' The returned DB_1_0 arrives only through TaidenConfigUpdateCompleted.
            Me.InvokeAsync("TaidenConfigUpdate", New Object() {ds}, Me.TaidenConfigUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnTaidenConfigUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.TaidenConfigUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps results, error, cancel flag and state for the TaidenConfigUpdateCompleted
                ' handler.
                RaiseEvent TaidenConfigUpdateCompleted(Me, New TaidenConfigUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TaskDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub TaskDelete(ByVal TaskID As Integer)
            ' TaskID is an Integer; the call returns nothing, so completing without an exception
            ' is the only success signal.
            Me.Invoke("TaskDelete", New Object() {TaskID})
        End Sub
        
        '''<remarks/>
        Public Function BeginTaskDelete(ByVal TaskID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts TaskDelete in the background; pair it with EndTaskDelete.
            Return Me.BeginInvoke("TaskDelete", New Object() {TaskID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndTaskDelete(ByVal asyncResult As System.IAsyncResult)
            ' Rethrows any failure of the begun delete.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TaskDeleteAsync(ByVal TaskID As Integer)
            ' Passes Nothing as the user state.
            Me.TaskDeleteAsync(TaskID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TaskDeleteAsync(ByVal TaskID As Integer, ByVal userState As Object)
            ' Binds the TaskDelete completion handler once.
            If (Me.TaskDeleteOperationCompleted Is Nothing) Then
                Me.TaskDeleteOperationCompleted = AddressOf Me.OnTaskDeleteOperationCompleted
            End If
            ' Background delete reported through TaskDeleteCompleted.
            Me.InvokeAsync("TaskDelete", New Object() {TaskID}, Me.TaskDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnTaskDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.TaskDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result to carry, so plain AsyncCompletedEventArgs are used.
                RaiseEvent TaskDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TaskGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TaskGet(ByVal TaskID As Integer, ByVal GetFileDataIfNewerThan As Date) As M2Common.DB_1_0
            ' GetFileDataIfNewerThan is serialized as an XML dateTime. Date is a value type and
            ' cannot be Nothing, so an unassigned value is sent as Date.MinValue, and its
            ' DateTimeKind decides whether a local offset, a Z suffix or no zone is written.
            Dim results() As Object = Me.Invoke("TaskGet", New Object() {TaskID, GetFileDataIfNewerThan})
            ' Returns the reply's first element as a DB_1_0, or Nothing if the reply has no return
            ' value.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginTaskGet(ByVal TaskID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts TaskGet without blocking, with the ID and date in the same order as the
            ' blocking call. The returned IAsyncResult is what EndInvoke on this instance needs in
            ' order to collect the outcome.
            Return Me.BeginInvoke("TaskGet", New Object() {TaskID, GetFileDataIfNewerThan}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
