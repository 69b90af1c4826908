' Wraps a set of remote SOAP operations for speaker signups, public hearings, recipients and
' GetHighestResYear as client calls on Data_1_0, which gets its request plumbing from
' SoapHttpClientProtocol. Each operation has up to three call styles: a blocking call that sends
' the arguments and waits, a Begin/End pair built on IAsyncResult, and an Async overload that
' later raises a Completed event. Every style passes an operation name and an object array of
' arguments to the base class. That name must match a method on this class that carries the SOAP
' attribute, because the base class reads the message layout from that method. Record data travels
' both ways as M2Common.DB_1_0 objects, and the Async paths share per-operation callback fields
' that are filled on first use.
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
        ''' Starts SpeakerSignupUpdate without blocking. The IAsyncResult must later be passed to
        ''' EndSpeakerSignupUpdate, which is where the reply or any failure comes out. asyncState is
        ''' handed back through the IAsyncResult untouched, and the callback, if one is given, runs
        ''' when the reply arrives.
        ''' </summary>
        Public Function BeginSpeakerSignupUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SpeakerSignupUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndSpeakerSignupUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' EndInvoke waits if the call has not finished yet. It rethrows any SOAP fault or
            ' network error here, not at Begin time.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the reply array is the SOAP return value. A Nothing reply passes
            ' through CType as Nothing, and a value of any other type throws InvalidCastException.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing, so the Completed event reports Nothing as its
        ''' UserState.
        ''' </summary>
        Public Overloads Sub SpeakerSignupUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.SpeakerSignupUpdateAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub SpeakerSignupUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' The completion delegate is created only once per client instance and then reused.
            ' Every later SpeakerSignupUpdateAsync call on this instance therefore routes to the
            ' same handler, and concurrent calls are told apart only by userState.
            If (Me.SpeakerSignupUpdateOperationCompleted Is Nothing) Then
                Me.SpeakerSignupUpdateOperationCompleted = AddressOf Me.OnSpeakerSignupUpdateOperationCompleted
            End If
            ' InvokeAsync returns at once. The base class later calls the stored delegate with an
            ' InvokeCompletedEventArgs, posted through the synchronization context that was
            ' current when the call started, for example the UI thread of a forms application.
            Me.InvokeAsync("SpeakerSignupUpdate", New Object() {ds}, Me.SpeakerSignupUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnSpeakerSignupUpdateOperationCompleted(ByVal arg As Object)
            ' Visual Basic creates a hidden SpeakerSignupUpdateCompletedEvent field for the event,
            ' and it is Nothing while no handler is attached. With no subscriber nothing is
            ' raised, so the reply and any error go unseen.
            If (Not (Me.SpeakerSignupUpdateCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, which is why the
                ' cast from Object holds here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw Results array on, together with Error, Cancelled and UserState,
                ' so a handler can tell success apart from failure and cancellation.
                RaiseEvent SpeakerSignupUpdateCompleted(Me, New SpeakerSignupUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped style: the request is one element named after the operation in
        ''' the given request namespace, with one child element per parameter named after that
        ''' parameter. Renaming MeetingID therefore changes the XML the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/SpeakerSignupGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SpeakerSignupGet(ByVal MeetingID As Integer) As M2Common.DB_1_0
            ' Invoke blocks the calling thread until the reply arrives or the inherited Timeout
            ' runs out. SOAP faults surface as SoapException and transport failures as
            ' WebException.
            Dim results() As Object = Me.Invoke("SpeakerSignupGet", New Object() {MeetingID})
            ' The reply array carries the return value first. This operation has no ByRef
            ' parameters, so only element 0 matters.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Sends the same message as SpeakerSignupGet but returns at once. MeetingID is boxed into
        ''' the argument array and serialized when the request is written.
        ''' </summary>
        Public Function BeginSpeakerSignupGet(ByVal MeetingID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SpeakerSignupGet", New Object() {MeetingID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Call this once for each BeginSpeakerSignupGet. It waits if needed and returns the DB_1_0
        ''' the server sent, or rethrows the call's failure.
        ''' </summary>
        Public Function EndSpeakerSignupGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes userState Nothing.
        ''' </summary>
        Public Overloads Sub SpeakerSignupGetAsync(ByVal MeetingID As Integer)
            Me.SpeakerSignupGetAsync(MeetingID, Nothing)
        End Sub
        
        Public Overloads Sub SpeakerSignupGetAsync(ByVal MeetingID As Integer, ByVal userState As Object)
            ' Fills the shared callback field the first time only; later calls reuse the same
            ' delegate.
            If (Me.SpeakerSignupGetOperationCompleted Is Nothing) Then
                Me.SpeakerSignupGetOperationCompleted = AddressOf Me.OnSpeakerSignupGetOperationCompleted
            End If
            ' The argument array order must follow the parameter order of SpeakerSignupGet. The
            ' Integer is sent as given, including zero or negative values, with no check on this
            ' side.
            Me.InvokeAsync("SpeakerSignupGet", New Object() {MeetingID}, Me.SpeakerSignupGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnSpeakerSignupGetOperationCompleted(ByVal arg As Object)
            ' Skips building event args when no handler is attached.
            If (Not (Me.SpeakerSignupGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the whole Results array, with element 0 holding the reply
                ' DB_1_0.
                RaiseEvent SpeakerSignupGetCompleted(Me, New SpeakerSignupGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' PublicHearingDelete returns nothing, so the wrapped response is an empty element and no
        ''' value is read back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/PublicHearingDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub PublicHearingDelete(ByVal PublicHearingID As Integer)
            ' The reply array is thrown away. Success is simply the absence of an exception.
            Me.Invoke("PublicHearingDelete", New Object() {PublicHearingID})
        End Sub
        
        ''' <summary>
        ''' Asynchronous start of the delete. The IAsyncResult must still be ended so the call
        ''' completes and any error is observed.
        ''' </summary>
        Public Function BeginPublicHearingDelete(ByVal PublicHearingID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PublicHearingDelete", New Object() {PublicHearingID}, callback, asyncState)
        End Function
        
        Public Sub EndPublicHearingDelete(ByVal asyncResult As System.IAsyncResult)
            ' Even with no return value, EndInvoke is needed: it finishes the call and rethrows a
            ' fault that would otherwise be lost.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub PublicHearingDeleteAsync(ByVal PublicHearingID As Integer)
            ' Passes userState Nothing to the full overload.
            Me.PublicHearingDeleteAsync(PublicHearingID, Nothing)
        End Sub
        
        Public Overloads Sub PublicHearingDeleteAsync(ByVal PublicHearingID As Integer, ByVal userState As Object)
            ' Shares the same lazily created handler across every PublicHearingDeleteAsync call on
            ' this instance.
            If (Me.PublicHearingDeleteOperationCompleted Is Nothing) Then
                Me.PublicHearingDeleteOperationCompleted = AddressOf Me.OnPublicHearingDeleteOperationCompleted
            End If
            Me.InvokeAsync("PublicHearingDelete", New Object() {PublicHearingID}, Me.PublicHearingDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnPublicHearingDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.PublicHearingDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no result to carry, the plain AsyncCompletedEventArgs from
                ' System.ComponentModel is enough. Handlers must check Error before treating the
                ' delete as done.
                RaiseEvent PublicHearingDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five filters go out as separate child elements. Date is a value type and cannot be
        ''' Nothing, so both DateFrom and DateTo are serialized on every call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/PublicHearingGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PublicHearingGet(ByVal PublicHearingID As Integer, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal PublicHearingStatus As String, ByVal MeetingID As Integer) As M2Common.DB_1_0
            ' The base class pairs array entries with the method's parameters by position, so this
            ' array must list the arguments in exactly the parameter order.
            Dim results() As Object = Me.Invoke("PublicHearingGet", New Object() {PublicHearingID, DateFrom, DateTo, PublicHearingStatus, MeetingID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Begin form of the five-filter query, with the callback and state appended after the same
        ''' arguments in the same order.
        ''' </summary>
        Public Function BeginPublicHearingGet(ByVal PublicHearingID As Integer, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal PublicHearingStatus As String, ByVal MeetingID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PublicHearingGet", New Object() {PublicHearingID, DateFrom, DateTo, PublicHearingStatus, MeetingID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the filtered DB_1_0 once the call ends, or rethrows the call's error.
        ''' </summary>
        Public Function EndPublicHearingGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub PublicHearingGetAsync(ByVal PublicHearingID As Integer, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal PublicHearingStatus As String, ByVal MeetingID As Integer)
            ' Forwards all five filters unchanged with userState Nothing.
            Me.PublicHearingGetAsync(PublicHearingID, DateFrom, DateTo, PublicHearingStatus, MeetingID, Nothing)
        End Sub
        
        Public Overloads Sub PublicHearingGetAsync(ByVal PublicHearingID As Integer, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal PublicHearingStatus As String, ByVal MeetingID As Integer, ByVal userState As Object)
            If (Me.PublicHearingGetOperationCompleted Is Nothing) Then
                Me.PublicHearingGetOperationCompleted = AddressOf Me.OnPublicHearingGetOperationCompleted
            End If
            ' Same five-element argument array as the blocking call, so both paths produce
            ' identical request XML.
            Me.InvokeAsync("PublicHearingGet", New Object() {PublicHearingID, DateFrom, DateTo, PublicHearingStatus, MeetingID}, Me.PublicHearingGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnPublicHearingGetOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event and a silently dropped result.
            If (Not (Me.PublicHearingGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw reply so the handler can reach the returned DB_1_0.
                RaiseEvent PublicHearingGetCompleted(Me, New PublicHearingGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a DB_1_0 and receives one back. The reply is deserialized into a new object, not
        ''' the instance that was passed in, so callers must use the returned value to see what the
        ''' server did.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/PublicHearingUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PublicHearingUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' The whole ds is serialized into the request body. A large object means a large
            ' request and a longer block on this thread.
            Dim results() As Object = Me.Invoke("PublicHearingUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Begin form of PublicHearingUpdate; ds is serialized when the request is written, not at
        ''' this call.
        ''' </summary>
        Public Function BeginPublicHearingUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PublicHearingUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndPublicHearingUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the server's DB_1_0, which is a fresh instance separate from the one that
            ' was sent.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub PublicHearingUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Forwards with userState Nothing.
            Me.PublicHearingUpdateAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub PublicHearingUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' Creates the completion delegate only on the first asynchronous update.
            If (Me.PublicHearingUpdateOperationCompleted Is Nothing) Then
                Me.PublicHearingUpdateOperationCompleted = AddressOf Me.OnPublicHearingUpdateOperationCompleted
            End If
            Me.InvokeAsync("PublicHearingUpdate", New Object() {ds}, Me.PublicHearingUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises PublicHearingUpdateCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnPublicHearingUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.PublicHearingUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the raw Results array, whose first entry is the updated
                ' DB_1_0 from the server.
                RaiseEvent PublicHearingUpdateCompleted(Me, New PublicHearingUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a single RecipientID and has no return value, so the response carries no data.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/RecipientDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RecipientDelete(ByVal RecipientID As Integer)
            ' Blocks until the server acknowledges the request. Failure shows up only as an
            ' exception, since nothing is returned.
            Me.Invoke("RecipientDelete", New Object() {RecipientID})
        End Sub
        
        Public Function BeginRecipientDelete(ByVal RecipientID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of RecipientDelete; the callback and state are passed to the base
            ' class as they are.
            Return Me.BeginInvoke("RecipientDelete", New Object() {RecipientID}, callback, asyncState)
        End Function
        
        Public Sub EndRecipientDelete(ByVal asyncResult As System.IAsyncResult)
            ' Completes the delete and rethrows any error; it has no value to return.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub RecipientDeleteAsync(ByVal RecipientID As Integer)
            ' Shortcut overload with no userState.
            Me.RecipientDeleteAsync(RecipientID, Nothing)
        End Sub
        
        Public Overloads Sub RecipientDeleteAsync(ByVal RecipientID As Integer, ByVal userState As Object)
            ' Lazy, one-time creation of the shared completion delegate for RecipientDelete.
            If (Me.RecipientDeleteOperationCompleted Is Nothing) Then
                Me.RecipientDeleteOperationCompleted = AddressOf Me.OnRecipientDeleteOperationCompleted
            End If
            Me.InvokeAsync("RecipientDelete", New Object() {RecipientID}, Me.RecipientDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnRecipientDeleteOperationCompleted(ByVal arg As Object)
            ' Checks the event's hidden backing field so no event args are built without a
            ' handler.
            If (Not (Me.RecipientDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses AsyncCompletedEventArgs because the operation returns nothing, so the
                ' handler sees only Error, Cancelled and UserState.
                RaiseEvent RecipientDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Exchanges DB_1_0 objects both ways. The only data that crosses the wire is what ds
        ''' carries and what the reply contains.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/RecipientExportToFile", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecipientExportToFile(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' Blocking call; its return value is the DB_1_0 the server sent back, not ds.
            Dim results() As Object = Me.Invoke("RecipientExportToFile", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Begin form of RecipientExportToFile; the result is read in EndRecipientExportToFile.
        ''' </summary>
        Public Function BeginRecipientExportToFile(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecipientExportToFile", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndRecipientExportToFile(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts element 0 of the reply to DB_1_0; a Nothing reply stays Nothing.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub RecipientExportToFileAsync(ByVal ds As M2Common.DB_1_0)
            ' Forwards with userState Nothing.
            Me.RecipientExportToFileAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub RecipientExportToFileAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' Reuses a single delegate for every RecipientExportToFileAsync call on this instance.
            If (Me.RecipientExportToFileOperationCompleted Is Nothing) Then
                Me.RecipientExportToFileOperationCompleted = AddressOf Me.OnRecipientExportToFileOperationCompleted
            End If
            Me.InvokeAsync("RecipientExportToFile", New Object() {ds}, Me.RecipientExportToFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnRecipientExportToFileOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when the event has no subscriber.
            If (Not (Me.RecipientExportToFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the reply array and status fields to the typed args for the handler.
                RaiseEvent RecipientExportToFileCompleted(Me, New RecipientExportToFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request and reply shape as RecipientExportToFile: one DB_1_0 goes in and one comes
        ''' back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/RecipientImportFromFile", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecipientImportFromFile(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' The reply is read from element 0 of the array returned by Invoke.
            Dim results() As Object = Me.Invoke("RecipientImportFromFile", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Starts RecipientImportFromFile without waiting for the server.
        ''' </summary>
        Public Function BeginRecipientImportFromFile(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecipientImportFromFile", New Object() {ds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for completion if needed, then returns the server's DB_1_0 or rethrows the call's
        ''' failure.
        ''' </summary>
        Public Function EndRecipientImportFromFile(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub RecipientImportFromFileAsync(ByVal ds As M2Common.DB_1_0)
            ' Passes userState Nothing to the full overload.
            Me.RecipientImportFromFileAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub RecipientImportFromFileAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' The callback field is set once and shared by later calls.
            If (Me.RecipientImportFromFileOperationCompleted Is Nothing) Then
                Me.RecipientImportFromFileOperationCompleted = AddressOf Me.OnRecipientImportFromFileOperationCompleted
            End If
            Me.InvokeAsync("RecipientImportFromFile", New Object() {ds}, Me.RecipientImportFromFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnRecipientImportFromFileOperationCompleted(ByVal arg As Object)
            ' Without a handler the import result and any error are not surfaced.
            If (Not (Me.RecipientImportFromFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Carries the raw reply, Error, Cancelled and UserState to the handler.
                RaiseEvent RecipientImportFromFileCompleted(Me, New RecipientImportFromFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up by a single Integer and returns a DB_1_0. Any ID value, including zero, is sent
        ''' as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/RecipientGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecipientGet(ByVal RecipientID As Integer) As M2Common.DB_1_0
            ' Single-element argument array matching the one parameter.
            Dim results() As Object = Me.Invoke("RecipientGet", New Object() {RecipientID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginRecipientGet(ByVal RecipientID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of RecipientGet.
            Return Me.BeginInvoke("RecipientGet", New Object() {RecipientID}, callback, asyncState)
        End Function
        
        Public Function EndRecipientGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 holds the DB_1_0 reply, cast as in the blocking form.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub RecipientGetAsync(ByVal RecipientID As Integer)
            ' Forwards with userState Nothing.
            Me.RecipientGetAsync(RecipientID, Nothing)
        End Sub
        
        Public Overloads Sub RecipientGetAsync(ByVal RecipientID As Integer, ByVal userState As Object)
            ' Lazily binds OnRecipientGetOperationCompleted as the shared completion delegate.
            If (Me.RecipientGetOperationCompleted Is Nothing) Then
                Me.RecipientGetOperationCompleted = AddressOf Me.OnRecipientGetOperationCompleted
            End If
            Me.InvokeAsync("RecipientGet", New Object() {RecipientID}, Me.RecipientGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnRecipientGetOperationCompleted(ByVal arg As Object)
            ' Returns without raising when nobody listens for RecipientGetCompleted.
            If (Not (Me.RecipientGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the reply in RecipientGetCompletedEventArgs for the handler.
                RaiseEvent RecipientGetCompleted(Me, New RecipientGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four filters go out as child elements named Text, Department, DistributionList and
        ''' ShowInactive. Renaming a parameter changes the element name the server reads.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/RecipientFind", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecipientFind(ByVal Text As String, ByVal Department As String, ByVal DistributionList As String, ByVal ShowInactive As Boolean) As M2Common.DB_1_0
            ' The order Text, Department, DistributionList, ShowInactive must match the parameter
            ' order for the base class to pair values with elements.
            Dim results() As Object = Me.Invoke("RecipientFind", New Object() {Text, Department, DistributionList, ShowInactive})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginRecipientFind(ByVal Text As String, ByVal Department As String, ByVal DistributionList As String, ByVal ShowInactive As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same four arguments, in the same order, as the blocking RecipientFind.
            Return Me.BeginInvoke("RecipientFind", New Object() {Text, Department, DistributionList, ShowInactive}, callback, asyncState)
        End Function
        
        Public Function EndRecipientFind(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the search result DB_1_0 or rethrows the error from the call.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub RecipientFindAsync(ByVal Text As String, ByVal Department As String, ByVal DistributionList As String, ByVal ShowInactive As Boolean)
            ' Forwards all four filters with userState Nothing.
            Me.RecipientFindAsync(Text, Department, DistributionList, ShowInactive, Nothing)
        End Sub
        
        Public Overloads Sub RecipientFindAsync(ByVal Text As String, ByVal Department As String, ByVal DistributionList As String, ByVal ShowInactive As Boolean, ByVal userState As Object)
            If (Me.RecipientFindOperationCompleted Is Nothing) Then
                Me.RecipientFindOperationCompleted = AddressOf Me.OnRecipientFindOperationCompleted
            End If
            ' The asynchronous search sends the same four-element array, so its results match the
            ' blocking call's.
            Me.InvokeAsync("RecipientFind", New Object() {Text, Department, DistributionList, ShowInactive}, Me.RecipientFindOperationCompleted, userState)
        End Sub
        
        Private Sub OnRecipientFindOperationCompleted(ByVal arg As Object)
            ' No handler means no event and a discarded search result.
            If (Not (Me.RecipientFindCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the raw reply through RecipientFindCompletedEventArgs.
                RaiseEvent RecipientFindCompleted(Me, New RecipientFindCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a DB_1_0 and returns the server's version as a separate deserialized object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/RecipientUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecipientUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' Blocks until the server replies; callers should keep the returned object, not the ds
            ' they passed in.
            Dim results() As Object = Me.Invoke("RecipientUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginRecipientUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of RecipientUpdate.
            Return Me.BeginInvoke("RecipientUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndRecipientUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Hands back element 0 of the reply as DB_1_0.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub RecipientUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Forwards with userState Nothing.
            Me.RecipientUpdateAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub RecipientUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' Assigns the completion delegate only on the first asynchronous update.
            If (Me.RecipientUpdateOperationCompleted Is Nothing) Then
                Me.RecipientUpdateOperationCompleted = AddressOf Me.OnRecipientUpdateOperationCompleted
            End If
            Me.InvokeAsync("RecipientUpdate", New Object() {ds}, Me.RecipientUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnRecipientUpdateOperationCompleted(ByVal arg As Object)
            ' Raises RecipientUpdateCompleted only when a handler is attached.
            If (Not (Me.RecipientUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the reply array and status flags to the typed event args.
                RaiseEvent RecipientUpdateCompleted(Me, New RecipientUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an Integer and a String and returns nothing, so outcomes are visible only through
        ''' exceptions or the Completed event's Error.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/RecipientMerge", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RecipientMerge(ByVal RecipientID As Integer, ByVal RecipientName As String)
            ' Two-element array in parameter order: RecipientID first, then RecipientName.
            Me.Invoke("RecipientMerge", New Object() {RecipientID, RecipientName})
        End Sub
        
        Public Function BeginRecipientMerge(ByVal RecipientID As Integer, ByVal RecipientName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same two arguments in the same order.
            Return Me.BeginInvoke("RecipientMerge", New Object() {RecipientID, RecipientName}, callback, asyncState)
        End Function
        
        Public Sub EndRecipientMerge(ByVal asyncResult As System.IAsyncResult)
            ' Finishes the merge and rethrows any fault; there is no result to return.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub RecipientMergeAsync(ByVal RecipientID As Integer, ByVal RecipientName As String)
            ' Forwards both arguments with userState Nothing.
            Me.RecipientMergeAsync(RecipientID, RecipientName, Nothing)
        End Sub
        
        Public Overloads Sub RecipientMergeAsync(ByVal RecipientID As Integer, ByVal RecipientName As String, ByVal userState As Object)
            ' One shared delegate handles every RecipientMergeAsync completion on this instance.
            If (Me.RecipientMergeOperationCompleted Is Nothing) Then
                Me.RecipientMergeOperationCompleted = AddressOf Me.OnRecipientMergeOperationCompleted
            End If
            Me.InvokeAsync("RecipientMerge", New Object() {RecipientID, RecipientName}, Me.RecipientMergeOperationCompleted, userState)
        End Sub
        
        Private Sub OnRecipientMergeOperationCompleted(ByVal arg As Object)
            ' Skips raising when the event has no subscriber.
            If (Not (Me.RecipientMergeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A plain AsyncCompletedEventArgs suffices because the merge carries no result.
                RaiseEvent RecipientMergeCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no parameters, so the wrapped request element is empty; the reply is a String
        ''' rather than a DB_1_0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/GetHighestResYear", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHighestResYear() As String
            ' New Object(-1) {} is a zero-length array, because an upper bound of -1 leaves no
            ' elements.
            Dim results() As Object = Me.Invoke("GetHighestResYear", New Object(-1) {})
            ' CType to String turns a Nothing reply into Nothing, so callers must allow for a
            ' missing value.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetHighestResYear(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form, also sending an empty argument array.
            Return Me.BeginInvoke("GetHighestResYear", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetHighestResYear(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the String from element 0 of the reply, or Nothing if the server sent none.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetHighestResYearAsync()
            ' Passes userState Nothing, which the Completed event reports back as UserState.
            Me.GetHighestResYearAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetHighestResYearAsync(ByVal userState As Object)
            ' Creates the completion delegate once and keeps it for later calls.
            If (Me.GetHighestResYearOperationCompleted Is Nothing) Then
                Me.GetHighestResYearOperationCompleted = AddressOf Me.OnGetHighestResYearOperationCompleted
            End If
            ' Starts the call with no arguments and returns at once; the result arrives through
            ' the stored delegate.
            Me.InvokeAsync("GetHighestResYear", New Object(-1) {}, Me.GetHighestResYearOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHighestResYearOperationCompleted(ByVal arg As Object)
            ' Nothing is raised unless a handler is attached to GetHighestResYearCompleted.
            If (Not (Me.GetHighestResYearCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Last of the completion handlers here; it hands the String reply, inside the
                ' Results array, to GetHighestResYearCompletedEventArgs.
                RaiseEvent GetHighestResYearCompleted(Me, New GetHighestResYearCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
