' Wraps a remote SOAP service's operations on budget sources, category work items and
' communications, plus a download of a file in parts. Each operation comes in four shapes, and
' each one reaches the base protocol through the operation's name: a blocking call through Invoke,
' a Begin/End pair through BeginInvoke and EndInvoke, and a pair of event-based Async overloads
' through InvokeAsync. On the first Async call, the Async path creates one completion delegate per
' operation and caches it in a field. That delegate turns the base class's
' InvokeCompletedEventArgs into the operation's own completed event. Records go both ways as
' M2Common.DB_1_0 objects, while the delete operations send only an integer ID and return nothing.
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
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/BigFileDownload", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BigFileDownload(ByVal ds As M2Common.DB_1_0, ByVal Offset As Long, ByVal Length As Long) As M2Common.DB_1_0
            ' Invoke finds the operation's SOAP metadata by this string, so the string must match
            ' this method's name exactly. The array must follow the signature's order: ds at index
            ' 0, Offset at 1, Length at 2. The call blocks until the reply arrives, and a failure
            ' comes back as a thrown SoapException or WebException.
            Dim results() As Object = Me.Invoke("BigFileDownload", New Object() {ds, Offset, Length})
            ' Index 0 of the returned array holds the operation's return value. An empty result
            ' gives Nothing, and a value of any other type raises InvalidCastException.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginBigFileDownload(ByVal ds As M2Common.DB_1_0, ByVal Offset As Long, ByVal Length As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request without blocking. The returned handle must later go to
            ' EndBigFileDownload to get the result, and callback runs when the reply arrives,
            ' usually on a worker thread.
            Return Me.BeginInvoke("BigFileDownload", New Object() {ds, Offset, Length}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBigFileDownload(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' EndInvoke waits if the call is still running, and it rethrows here any error from
            ' the request, so the Begin call never reports a failure of the request itself.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BigFileDownloadAsync(ByVal ds As M2Common.DB_1_0, ByVal Offset As Long, ByVal Length As Long)
            ' Passes Nothing as userState. The base class keys its pending calls by state, so a
            ' second call with Nothing while the first is still pending raises
            ' InvalidOperationException.
            Me.BigFileDownloadAsync(ds, Offset, Length, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BigFileDownloadAsync(ByVal ds As M2Common.DB_1_0, ByVal Offset As Long, ByVal Length As Long, ByVal userState As Object)
            ' The delegate is created on the first Async call and kept in the field, so later
            ' calls reuse the same instance.
            If (Me.BigFileDownloadOperationCompleted Is Nothing) Then
                Me.BigFileDownloadOperationCompleted = AddressOf Me.OnBigFileDownloadOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply comes, the cached delegate gets an
            ' InvokeCompletedEventArgs, posted to the synchronization context that was current at
            ' this call, such as a UI thread.
            Me.InvokeAsync("BigFileDownload", New Object() {ds, Offset, Length}, Me.BigFileDownloadOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Gets the base class's completion as Object and raises the typed BigFileDownloadCompleted
        ''' event from it.
        ''' </summary>
        Private Sub OnBigFileDownloadOperationCompleted(ByVal arg As Object)
            ' Checks the event's hidden backing field: with no subscriber, the result and any
            ' error are dropped without building event args.
            If (Not (Me.BigFileDownloadCompletedEvent) Is Nothing) Then
                ' The base class hands this delegate an InvokeCompletedEventArgs, so the cast
                ' holds for completions that come from InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged. When Error is
                ' set, Results is Nothing, so handlers should test Error and Cancelled before
                ' reading the result.
                RaiseEvent BigFileDownloadCompleted(Me, New BigFileDownloadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/BudgetSourceDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub BudgetSourceDelete(ByVal BudgetSourceID As Integer)
            ' The results array is discarded because the operation returns nothing. A failure
            ' still comes back as an exception thrown by Invoke.
            Me.Invoke("BudgetSourceDelete", New Object() {BudgetSourceID})
        End Sub
        
        '''<remarks/>
        Public Function BeginBudgetSourceDelete(ByVal BudgetSourceID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete without blocking. The handle must go to EndBudgetSourceDelete, or
            ' a failure of the request is never seen.
            Return Me.BeginInvoke("BudgetSourceDelete", New Object() {BudgetSourceID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndBudgetSourceDelete(ByVal asyncResult As System.IAsyncResult)
            ' Called only to finish the call and rethrow any error, since there is no value to
            ' return.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BudgetSourceDeleteAsync(ByVal BudgetSourceID As Integer)
            ' Uses Nothing as userState, so this overload permits only one delete pending at a
            ' time without explicit state.
            Me.BudgetSourceDeleteAsync(BudgetSourceID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BudgetSourceDeleteAsync(ByVal BudgetSourceID As Integer, ByVal userState As Object)
            ' The completion delegate is created once, on the first call, and shared by every
            ' later BudgetSourceDeleteAsync call.
            If (Me.BudgetSourceDeleteOperationCompleted Is Nothing) Then
                Me.BudgetSourceDeleteOperationCompleted = AddressOf Me.OnBudgetSourceDeleteOperationCompleted
            End If
            ' The ID is sent as the only element of the argument array. The reply carries no
            ' value, only success or fault.
            Me.InvokeAsync("BudgetSourceDelete", New Object() {BudgetSourceID}, Me.BudgetSourceDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's completion into BudgetSourceDeleteCompleted.
        ''' </summary>
        Private Sub OnBudgetSourceDeleteOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completion is ignored, including any error from the
            ' service.
            If (Not (Me.BudgetSourceDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses plain AsyncCompletedEventArgs, since a delete has no result to carry. Only
                ' Error, Cancelled and UserState reach the handler.
                RaiseEvent BudgetSourceDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/BudgetSourceGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BudgetSourceGet(ByVal BudgetSourceID As Integer) As M2Common.DB_1_0
            ' Wraps the single ID in a one-element array. The blocking call returns only after the
            ' reply is parsed.
            Dim results() As Object = Me.Invoke("BudgetSourceGet", New Object() {BudgetSourceID})
            ' An empty result gives Nothing rather than an exception, so callers should check the
            ' returned DB_1_0 before use.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginBudgetSourceGet(ByVal BudgetSourceID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the same fetch. The result is read only through
            ' EndBudgetSourceGet with this handle.
            Return Me.BeginInvoke("BudgetSourceGet", New Object() {BudgetSourceID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBudgetSourceGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Blocks if the reply has not yet arrived, and rethrows any failure of the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the blocking call: index 0 is the returned DB_1_0, or Nothing.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BudgetSourceGetAsync(ByVal BudgetSourceID As Integer)
            ' Sends Nothing as userState, so overlapping fetches need the overload that takes a
            ' distinct state object.
            Me.BudgetSourceGetAsync(BudgetSourceID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BudgetSourceGetAsync(ByVal BudgetSourceID As Integer, ByVal userState As Object)
            ' Lazy creation of the completion delegate, so it is built only if the event-based
            ' path is used.
            If (Me.BudgetSourceGetOperationCompleted Is Nothing) Then
                Me.BudgetSourceGetOperationCompleted = AddressOf Me.OnBudgetSourceGetOperationCompleted
            End If
            ' The userState given here comes back unchanged in the completed event args, so it can
            ' tell overlapping calls apart.
            Me.InvokeAsync("BudgetSourceGet", New Object() {BudgetSourceID}, Me.BudgetSourceGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's completion into the typed BudgetSourceGetCompleted event.
        ''' </summary>
        Private Sub OnBudgetSourceGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.BudgetSourceGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed whole, and a handler reading the result must first check
                ' Error, because Results is Nothing on failure.
                RaiseEvent BudgetSourceGetCompleted(Me, New BudgetSourceGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/BudgetSourceUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BudgetSourceUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' The whole ds object is serialized into the request. The value returned is a new
            ' object read from the reply, so the caller's ds is not changed in place.
            Dim results() As Object = Me.Invoke("BudgetSourceUpdate", New Object() {ds})
            ' Callers that need the service's changes must use this return value, not the ds they
            ' passed in.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginBudgetSourceUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the update without blocking. ds is serialized when the request is sent, so
            ' changes made to it afterwards may or may not be included.
            Return Me.BeginInvoke("BudgetSourceUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBudgetSourceUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Waits for the reply and rethrows any failure, then returns the updated object from
            ' index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BudgetSourceUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Sends Nothing as userState, which allows only one pending call with that state at a
            ' time.
            Me.BudgetSourceUpdateAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BudgetSourceUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' Creates the completion delegate on first use and keeps it for every later
            ' BudgetSourceUpdateAsync call.
            If (Me.BudgetSourceUpdateOperationCompleted Is Nothing) Then
                Me.BudgetSourceUpdateOperationCompleted = AddressOf Me.OnBudgetSourceUpdateOperationCompleted
            End If
            ' Returns at once. The result reaches the caller only through
            ' BudgetSourceUpdateCompleted.
            Me.InvokeAsync("BudgetSourceUpdate", New Object() {ds}, Me.BudgetSourceUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's completion into the typed BudgetSourceUpdateCompleted event.
        ''' </summary>
        Private Sub OnBudgetSourceUpdateOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the returned record and any error are discarded.
            If (Not (Me.BudgetSourceUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the raw Results array with the error and cancel flags, and the caller's
                ' userState unchanged.
                RaiseEvent BudgetSourceUpdateCompleted(Me, New BudgetSourceUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/CategoryWorkItemDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CategoryWorkItemDelete(ByVal CategoryWorkItemID As Integer)
            ' Same shape as the other deletes: one integer argument, no return value, and errors
            ' thrown from Invoke.
            Me.Invoke("CategoryWorkItemDelete", New Object() {CategoryWorkItemID})
        End Sub
        
        '''<remarks/>
        Public Function BeginCategoryWorkItemDelete(ByVal CategoryWorkItemID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The handle must be passed to EndCategoryWorkItemDelete to complete the call and see
            ' any error.
            Return Me.BeginInvoke("CategoryWorkItemDelete", New Object() {CategoryWorkItemID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndCategoryWorkItemDelete(ByVal asyncResult As System.IAsyncResult)
            ' No return value, so EndInvoke only finishes the call and rethrows errors.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CategoryWorkItemDeleteAsync(ByVal CategoryWorkItemID As Integer)
            ' Nothing as userState, so a second pending call without state is rejected by the base
            ' class.
            Me.CategoryWorkItemDeleteAsync(CategoryWorkItemID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CategoryWorkItemDeleteAsync(ByVal CategoryWorkItemID As Integer, ByVal userState As Object)
            ' Creates the completion delegate once and caches it in the field shared by all later
            ' calls.
            If (Me.CategoryWorkItemDeleteOperationCompleted Is Nothing) Then
                Me.CategoryWorkItemDeleteOperationCompleted = AddressOf Me.OnCategoryWorkItemDeleteOperationCompleted
            End If
            ' The ID is the only argument, and the completion arrives through the cached delegate.
            Me.InvokeAsync("CategoryWorkItemDelete", New Object() {CategoryWorkItemID}, Me.CategoryWorkItemDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's completion into CategoryWorkItemDeleteCompleted.
        ''' </summary>
        Private Sub OnCategoryWorkItemDeleteOperationCompleted(ByVal arg As Object)
            ' No handler means the outcome, including a service fault, is silently dropped.
            If (Not (Me.CategoryWorkItemDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs, because nothing is returned. Handlers learn of a
                ' failure only through Error.
                RaiseEvent CategoryWorkItemDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/CategoryWorkItemGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CategoryWorkItemGet(ByVal CategoryWorkItemID As Integer) As M2Common.DB_1_0
            ' Sends the ID as the only argument and blocks for the reply.
            Dim results() As Object = Me.Invoke("CategoryWorkItemGet", New Object() {CategoryWorkItemID})
            ' Index 0 is the returned record. An empty result gives Nothing.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginCategoryWorkItemGet(ByVal CategoryWorkItemID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking variant. The result is read through EndCategoryWorkItemGet with the
            ' returned handle.
            Return Me.BeginInvoke("CategoryWorkItemGet", New Object() {CategoryWorkItemID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCategoryWorkItemGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Rethrows any error of the request when the result is collected here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CategoryWorkItemGetAsync(ByVal CategoryWorkItemID As Integer)
            ' Uses Nothing as userState, which limits callers to one such pending call at a time.
            Me.CategoryWorkItemGetAsync(CategoryWorkItemID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CategoryWorkItemGetAsync(ByVal CategoryWorkItemID As Integer, ByVal userState As Object)
            ' Creates the completion delegate only on the first call.
            If (Me.CategoryWorkItemGetOperationCompleted Is Nothing) Then
                Me.CategoryWorkItemGetOperationCompleted = AddressOf Me.OnCategoryWorkItemGetOperationCompleted
            End If
            ' Completion is posted to the context that was current when this call was made.
            Me.InvokeAsync("CategoryWorkItemGet", New Object() {CategoryWorkItemID}, Me.CategoryWorkItemGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's completion into CategoryWorkItemGetCompleted.
        ''' </summary>
        Private Sub OnCategoryWorkItemGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.CategoryWorkItemGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is Nothing when Error is set, so handlers must test Error first.
                RaiseEvent CategoryWorkItemGetCompleted(Me, New CategoryWorkItemGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/CategoryWorkItemUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CategoryWorkItemUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' ds is serialized into the request. The reply is a separate object, so the caller's
            ' ds is not updated.
            Dim results() As Object = Me.Invoke("CategoryWorkItemUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginCategoryWorkItemUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the update without blocking. Pair it with EndCategoryWorkItemUpdate.
            Return Me.BeginInvoke("CategoryWorkItemUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCategoryWorkItemUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Collects the reply, or rethrows the request's failure, and casts index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CategoryWorkItemUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Passes Nothing as userState, so overlapping updates need the state-taking overload.
            Me.CategoryWorkItemUpdateAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CategoryWorkItemUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' Creates the completion delegate on first use.
            If (Me.CategoryWorkItemUpdateOperationCompleted Is Nothing) Then
                Me.CategoryWorkItemUpdateOperationCompleted = AddressOf Me.OnCategoryWorkItemUpdateOperationCompleted
            End If
            ' Returns immediately. The updated record arrives through
            ' CategoryWorkItemUpdateCompleted.
            Me.InvokeAsync("CategoryWorkItemUpdate", New Object() {ds}, Me.CategoryWorkItemUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's completion into CategoryWorkItemUpdateCompleted.
        ''' </summary>
        Private Sub OnCategoryWorkItemUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.CategoryWorkItemUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards Results, Error, Cancelled and UserState unchanged to the event args.
                RaiseEvent CategoryWorkItemUpdateCompleted(Me, New CategoryWorkItemUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/CommunicationDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CommunicationDelete(ByVal CommunicationID As Integer)
            ' Deletes by ID with no return value. Errors surface as exceptions from Invoke.
            Me.Invoke("CommunicationDelete", New Object() {CommunicationID})
        End Sub
        
        '''<remarks/>
        Public Function BeginCommunicationDelete(ByVal CommunicationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The handle must go to EndCommunicationDelete to finish the call.
            Return Me.BeginInvoke("CommunicationDelete", New Object() {CommunicationID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndCommunicationDelete(ByVal asyncResult As System.IAsyncResult)
            ' Only completes the call and rethrows any error.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CommunicationDeleteAsync(ByVal CommunicationID As Integer)
            ' Nothing as userState, so only one pending call without state is accepted.
            Me.CommunicationDeleteAsync(CommunicationID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CommunicationDeleteAsync(ByVal CommunicationID As Integer, ByVal userState As Object)
            ' Creates the completion delegate once and then reuses it.
            If (Me.CommunicationDeleteOperationCompleted Is Nothing) Then
                Me.CommunicationDeleteOperationCompleted = AddressOf Me.OnCommunicationDeleteOperationCompleted
            End If
            ' The ID is sent as the only argument of the async request.
            Me.InvokeAsync("CommunicationDelete", New Object() {CommunicationID}, Me.CommunicationDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's completion into CommunicationDeleteCompleted.
        ''' </summary>
        Private Sub OnCommunicationDeleteOperationCompleted(ByVal arg As Object)
            ' With no subscriber, even a failed delete produces no signal.
            If (Not (Me.CommunicationDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' AsyncCompletedEventArgs carries no result, only Error, Cancelled and UserState.
                RaiseEvent CommunicationDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/CommunicationGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CommunicationGet(ByVal CommunicationID As Integer, ByVal GetFileDataIfNewerThan As Date) As M2Common.DB_1_0
            ' GetFileDataIfNewerThan is a Date value type and cannot be Nothing. Passing Nothing
            ' in VB sends Date.MinValue, midnight on 1 January of year 1. The two values sit at
            ' indexes 0 and 1 in signature order.
            Dim results() As Object = Me.Invoke("CommunicationGet", New Object() {CommunicationID, GetFileDataIfNewerThan})
            ' Index 0 is the returned DB_1_0, or Nothing if the reply carries no result.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginCommunicationGet(ByVal CommunicationID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two arguments in the same order, sent without blocking.
            Return Me.BeginInvoke("CommunicationGet", New Object() {CommunicationID, GetFileDataIfNewerThan}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCommunicationGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Waits for the reply and rethrows any error of the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CommunicationGetAsync(ByVal CommunicationID As Integer, ByVal GetFileDataIfNewerThan As Date)
            ' Passes Nothing as userState, so overlapping fetches need a distinct state object.
            Me.CommunicationGetAsync(CommunicationID, GetFileDataIfNewerThan, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CommunicationGetAsync(ByVal CommunicationID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal userState As Object)
            ' Creates the completion delegate on the first call only.
            If (Me.CommunicationGetOperationCompleted Is Nothing) Then
                Me.CommunicationGetOperationCompleted = AddressOf Me.OnCommunicationGetOperationCompleted
            End If
            ' Both arguments travel in one array. The ID and the date must stay in this order to
            ' match the signature.
            Me.InvokeAsync("CommunicationGet", New Object() {CommunicationID, GetFileDataIfNewerThan}, Me.CommunicationGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's completion into CommunicationGetCompleted.
        ''' </summary>
        Private Sub OnCommunicationGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.CommunicationGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must check Error and Cancelled before using the result carried in
                ' Results.
                RaiseEvent CommunicationGetCompleted(Me, New CommunicationGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/CommunicationGet_FromIDList", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CommunicationGet_FromIDList(ByVal CommunicationIDs As String) As M2Common.DB_1_0
            ' CommunicationIDs travels as one string. The client neither splits nor checks it, so
            ' any format rules are the service's.
            Dim results() As Object = Me.Invoke("CommunicationGet_FromIDList", New Object() {CommunicationIDs})
            ' Returns the record from index 0, or Nothing for an empty result.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginCommunicationGet_FromIDList(ByVal CommunicationIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start. The string is sent exactly as given.
            Return Me.BeginInvoke("CommunicationGet_FromIDList", New Object() {CommunicationIDs}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCommunicationGet_FromIDList(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Collects the reply, or rethrows the request's error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CommunicationGet_FromIDListAsync(ByVal CommunicationIDs As String)
            ' Uses Nothing as userState, with the single-pending-call limit that brings.
            Me.CommunicationGet_FromIDListAsync(CommunicationIDs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CommunicationGet_FromIDListAsync(ByVal CommunicationIDs As String, ByVal userState As Object)
            ' Lazily creates and caches the completion delegate.
            If (Me.CommunicationGet_FromIDListOperationCompleted Is Nothing) Then
                Me.CommunicationGet_FromIDListOperationCompleted = AddressOf Me.OnCommunicationGet_FromIDListOperationCompleted
            End If
            ' The whole ID string is the only element of the argument array.
            Me.InvokeAsync("CommunicationGet_FromIDList", New Object() {CommunicationIDs}, Me.CommunicationGet_FromIDListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's completion into CommunicationGet_FromIDListCompleted.
        ''' </summary>
        Private Sub OnCommunicationGet_FromIDListOperationCompleted(ByVal arg As Object)
            If (Not (Me.CommunicationGet_FromIDListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the raw Results array and status flags unchanged.
                RaiseEvent CommunicationGet_FromIDListCompleted(Me, New CommunicationGet_FromIDListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/CommunicationFind", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CommunicationFind(ByVal DateFrom As Date, ByVal DateTo As Date, ByVal CommunicationTypeID As Integer, ByVal Text As String, ByVal ActiveOnly As Boolean, ByVal MeetingID As Integer, ByVal Limit As Integer, ByVal MeetingGroupID As Integer) As M2Common.DB_1_0
            ' Packs eight arguments in signature order. For example, Limit 50 goes to index 6 and
            ' MeetingGroupID to index 7. Swapping two Integer entries still compiles, but each
            ' value is then sent under the other parameter's element name.
            Dim results() As Object = Me.Invoke("CommunicationFind", New Object() {DateFrom, DateTo, CommunicationTypeID, Text, ActiveOnly, MeetingID, Limit, MeetingGroupID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginCommunicationFind(ByVal DateFrom As Date, ByVal DateTo As Date, ByVal CommunicationTypeID As Integer, ByVal Text As String, ByVal ActiveOnly As Boolean, ByVal MeetingID As Integer, ByVal Limit As Integer, ByVal MeetingGroupID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same eight-element array as the blocking call. Keep the orders identical when
            ' changing either.
            Return Me.BeginInvoke("CommunicationFind", New Object() {DateFrom, DateTo, CommunicationTypeID, Text, ActiveOnly, MeetingID, Limit, MeetingGroupID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCommunicationFind(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Waits for the search result and rethrows any error from the service.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CommunicationFindAsync(ByVal DateFrom As Date, ByVal DateTo As Date, ByVal CommunicationTypeID As Integer, ByVal Text As String, ByVal ActiveOnly As Boolean, ByVal MeetingID As Integer, ByVal Limit As Integer, ByVal MeetingGroupID As Integer)
            ' Forwards all eight arguments unchanged and adds Nothing as userState.
            Me.CommunicationFindAsync(DateFrom, DateTo, CommunicationTypeID, Text, ActiveOnly, MeetingID, Limit, MeetingGroupID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CommunicationFindAsync(ByVal DateFrom As Date, ByVal DateTo As Date, ByVal CommunicationTypeID As Integer, ByVal Text As String, ByVal ActiveOnly As Boolean, ByVal MeetingID As Integer, ByVal Limit As Integer, ByVal MeetingGroupID As Integer, ByVal userState As Object)
            ' Creates the completion delegate once, on the first search started this way.
            If (Me.CommunicationFindOperationCompleted Is Nothing) Then
                Me.CommunicationFindOperationCompleted = AddressOf Me.OnCommunicationFindOperationCompleted
            End If
            ' The argument order here must match the other search variants and the signature.
            Me.InvokeAsync("CommunicationFind", New Object() {DateFrom, DateTo, CommunicationTypeID, Text, ActiveOnly, MeetingID, Limit, MeetingGroupID}, Me.CommunicationFindOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's completion into CommunicationFindCompleted.
        ''' </summary>
        Private Sub OnCommunicationFindOperationCompleted(ByVal arg As Object)
            If (Not (Me.CommunicationFindCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' When Error or Cancelled is set, Results holds no usable search result.
                RaiseEvent CommunicationFindCompleted(Me, New CommunicationFindCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/CommunicationUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CommunicationUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' Serializes ds into the request and returns a new object read from the reply. The
            ' caller's ds stays as it was.
            Dim results() As Object = Me.Invoke("CommunicationUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginCommunicationUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking update. ds is read when the request is serialized, not when this method
            ' is called.
            Return Me.BeginInvoke("CommunicationUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCommunicationUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Rethrows any failure, then returns the updated record from index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CommunicationUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Passes Nothing as userState, limiting the caller to one such pending update.
            Me.CommunicationUpdateAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CommunicationUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' Creates the completion delegate on first use and reuses it for every later update.
            If (Me.CommunicationUpdateOperationCompleted Is Nothing) Then
                Me.CommunicationUpdateOperationCompleted = AddressOf Me.OnCommunicationUpdateOperationCompleted
            End If
            ' Returns at once. The result reaches the caller only through
            ' CommunicationUpdateCompleted.
            Me.InvokeAsync("CommunicationUpdate", New Object() {ds}, Me.CommunicationUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's completion into the typed CommunicationUpdateCompleted event.
        ''' </summary>
        Private Sub OnCommunicationUpdateOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the returned record and any error are dropped.
            If (Not (Me.CommunicationUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and the caller's UserState on to the event args
                ' unchanged.
                RaiseEvent CommunicationUpdateCompleted(Me, New CommunicationUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
