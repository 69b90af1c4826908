' Client-side calls from Data_1_0, a SoapHttpClientProtocol, to a SOAP web service for tasks,
' templates, template sets, terminology and transcode status checks, mostly passing or returning
' M2Common.DB_1_0 objects. Operations come in up to three calling styles: a blocking call through
' Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based XxxAsync method
' that finishes in an OnXxxOperationCompleted handler raising an XxxCompleted event. The
' asynchronous styles pass the operation name as a string, and the base class uses it to find the
' matching synchronous method and its SOAP attribute. Each event-based operation lazily creates
' its completion delegate and keeps it in a per-operation field for reuse.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MinuteTraqService
    
    Partial Public Class Data_1_0
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Finishes a call started with BeginInvoke("TaskGet", ...) and returns its typed result;
        ''' asyncResult must be the IAsyncResult that call returned.
        ''' </summary>
        Public Function EndTaskGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' EndInvoke blocks until the response arrives and rethrows any failure from the call,
            ' such as a SoapException or WebException, so errors surface here and not in the Begin
            ' call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the results array holds the return value; any out parameters would
            ' follow it. CType yields Nothing if the service returned no object, and throws
            ' InvalidCastException if it returned a different type.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState, so callers cannot tell concurrent
        ''' TaskGet calls apart in the completed event or cancel one of them by state.
        ''' </summary>
        Public Overloads Sub TaskGetAsync(ByVal TaskID As Integer, ByVal GetFileDataIfNewerThan As Date)
            Me.TaskGetAsync(TaskID, GetFileDataIfNewerThan, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based call: returns at once, and TaskGetCompleted is raised later through the
        ''' synchronization context that was current when this method ran, for example the UI
        ''' thread.
        ''' </summary>
        Public Overloads Sub TaskGetAsync(ByVal TaskID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal userState As Object)
            ' The delegate is built on first use and cached in the field, so later calls reuse the
            ' same callback object and do not allocate a new one.
            If (Me.TaskGetOperationCompleted Is Nothing) Then
                Me.TaskGetOperationCompleted = AddressOf Me.OnTaskGetOperationCompleted
            End If
            ' Arguments go in the order TaskGet declares its parameters. userState comes back
            ' unchanged in the event args and is the key the base class CancelAsync method uses to
            ' find this call.
            Me.InvokeAsync("TaskGet", New Object() {TaskID, GetFileDataIfNewerThan}, Me.TaskGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback handed to InvokeAsync; arg is the InvokeCompletedEventArgs that the
        ''' base class builds from the finished request.
        ''' </summary>
        Private Sub OnTaskGetOperationCompleted(ByVal arg As Object)
            ' TaskGetCompletedEvent is the hidden field Visual Basic creates for the
            ' TaskGetCompleted event; when it is Nothing no handler is attached, so the args
            ' object is never built.
            If (Not (Me.TaskGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the operation-specific
                ' args. When Error is set or Cancelled is True, handlers must check these before
                ' reading the result.
                RaiseEvent TaskGetCompleted(Me, New TaskGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped binding: the request body is one element named TaskFind in the
        ''' given namespace, with a child element per parameter named after the Visual Basic
        ''' parameter, so renaming a parameter changes the message the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TaskFind", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TaskFind(ByVal SearchText As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal TaskStatus As String, ByVal AssignedUser As String, ByVal CreatedUser As String, ByVal UserDepartmentID As Integer) As M2Common.DB_1_0
            ' The seven arguments are placed by position in declared order, for example SearchText
            ' at index 0 and UserDepartmentID at index 6. Reordering the array without reordering
            ' the signature would send values under the wrong element names.
            Dim results() As Object = Me.Invoke("TaskFind", New Object() {SearchText, DateFrom, DateTo, TaskStatus, AssignedUser, CreatedUser, UserDepartmentID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Starts TaskFind without blocking; callback runs when the response arrives, and it or the
        ''' caller must then pass the returned IAsyncResult to EndTaskFind to get the result or the
        ''' error.
        ''' </summary>
        Public Function BeginTaskFind(ByVal SearchText As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal TaskStatus As String, ByVal AssignedUser As String, ByVal CreatedUser As String, ByVal UserDepartmentID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name "TaskFind" makes BeginInvoke reuse the synchronous TaskFind method's SOAP
            ' attribute and parameter list, so this string must match that method's name exactly.
            Return Me.BeginInvoke("TaskFind", New Object() {SearchText, DateFrom, DateTo, TaskStatus, AssignedUser, CreatedUser, UserDepartmentID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginTaskFind; the cast mirrors the synchronous
        ''' TaskFind.
        ''' </summary>
        Public Function EndTaskFind(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Delegates to the full overload with a Nothing userState.
        ''' </summary>
        Public Overloads Sub TaskFindAsync(ByVal SearchText As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal TaskStatus As String, ByVal AssignedUser As String, ByVal CreatedUser As String, ByVal UserDepartmentID As Integer)
            Me.TaskFindAsync(SearchText, DateFrom, DateTo, TaskStatus, AssignedUser, CreatedUser, UserDepartmentID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate caching as TaskGetAsync, but in its own TaskFindOperationCompleted
        ''' field, so each operation keeps a separate callback.
        ''' </summary>
        Public Overloads Sub TaskFindAsync(ByVal SearchText As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal TaskStatus As String, ByVal AssignedUser As String, ByVal CreatedUser As String, ByVal UserDepartmentID As Integer, ByVal userState As Object)
            If (Me.TaskFindOperationCompleted Is Nothing) Then
                Me.TaskFindOperationCompleted = AddressOf Me.OnTaskFindOperationCompleted
            End If
            ' The argument array must match the order used by TaskFind and BeginTaskFind, because
            ' all three go through the same method metadata.
            Me.InvokeAsync("TaskFind", New Object() {SearchText, DateFrom, DateTo, TaskStatus, AssignedUser, CreatedUser, UserDepartmentID}, Me.TaskFindOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured by InvokeAsync and turns the generic completion args into
        ''' TaskFindCompletedEventArgs.
        ''' </summary>
        Private Sub OnTaskFindOperationCompleted(ByVal arg As Object)
            If (Not (Me.TaskFindCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Skipped entirely when no TaskFindCompleted handler is attached, so a TaskFind
                ' started with no listener completes silently, including any error.
                RaiseEvent TaskFindCompleted(Me, New TaskFindCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The DB_1_0 object is serialized into the request and a DB_1_0 comes back; the caller
        ''' gets a separate deserialized object, not the one it passed in.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TaskUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TaskUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' Sends ds as the single wrapped parameter; a Nothing ds is sent as written and the
            ' service decides how to handle it.
            Dim results() As Object = Me.Invoke("TaskUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of TaskUpdate; pair it with EndTaskUpdate on the returned
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginTaskUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TaskUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any error from the update call and returns element 0, the service's DB_1_0
        ''' reply.
        ''' </summary>
        Public Function EndTaskUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Overload with no userState; delegates with Nothing.
        ''' </summary>
        Public Overloads Sub TaskUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.TaskUpdateAsync(ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' The update result arrives only through TaskUpdateCompleted, so a caller that needs the
        ''' returned DB_1_0 must attach a handler before calling.
        ''' </summary>
        Public Overloads Sub TaskUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.TaskUpdateOperationCompleted Is Nothing) Then
                Me.TaskUpdateOperationCompleted = AddressOf Me.OnTaskUpdateOperationCompleted
            End If
            Me.InvokeAsync("TaskUpdate", New Object() {ds}, Me.TaskUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds TaskUpdateCompletedEventArgs from the finished request only when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnTaskUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.TaskUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TaskUpdateCompleted(Me, New TaskUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A Sub with no return value: the wrapped response carries no result element, and success
        ''' is shown only by the absence of an exception.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TemplateDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub TemplateDelete(ByVal TemplateID As Integer)
            ' The results array from Invoke is ignored, because the operation returns nothing.
            Me.Invoke("TemplateDelete", New Object() {TemplateID})
        End Sub
        
        ''' <summary>
        ''' Begins TemplateDelete; the IAsyncResult must later go to EndTemplateDelete so that
        ''' errors are observed.
        ''' </summary>
        Public Function BeginTemplateDelete(ByVal TemplateID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TemplateDelete", New Object() {TemplateID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns nothing, but still has to be called: without it, a failure from the delete call
        ''' is never rethrown to the caller.
        ''' </summary>
        Public Sub EndTemplateDelete(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub TemplateDeleteAsync(ByVal TemplateID As Integer)
            Me.TemplateDeleteAsync(TemplateID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the TemplateDelete completion delegate on first use, then queues the request with
        ''' the given userState.
        ''' </summary>
        Public Overloads Sub TemplateDeleteAsync(ByVal TemplateID As Integer, ByVal userState As Object)
            If (Me.TemplateDeleteOperationCompleted Is Nothing) Then
                Me.TemplateDeleteOperationCompleted = AddressOf Me.OnTemplateDeleteOperationCompleted
            End If
            Me.InvokeAsync("TemplateDelete", New Object() {TemplateID}, Me.TemplateDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises TemplateDeleteCompleted with plain AsyncCompletedEventArgs, because there is no
        ''' result value to expose.
        ''' </summary>
        Private Sub OnTemplateDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.TemplateDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only Error, Cancelled and UserState are passed on; invokeArgs.Results is dropped
                ' because a void call has no return value.
                RaiseEvent TemplateDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three wrapped parameters, TemplateID, TemplateTypes and GetFileDataIfNewerThan, sent as
        ''' elements with those names in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TemplateGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TemplateGet(ByVal TemplateID As Integer, ByVal TemplateTypes As String, ByVal GetFileDataIfNewerThan As Date) As M2Common.DB_1_0
            ' The Date argument is written by the XML serializer as a dateTime value; its time
            ' zone handling follows the Date's Kind.
            Dim results() As Object = Me.Invoke("TemplateGet", New Object() {TemplateID, TemplateTypes, GetFileDataIfNewerThan})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' The argument array must match the one used by the synchronous TemplateGet, since
        ''' BeginInvoke looks up that method's metadata by the name "TemplateGet".
        ''' </summary>
        Public Function BeginTemplateGet(ByVal TemplateID As Integer, ByVal TemplateTypes As String, ByVal GetFileDataIfNewerThan As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TemplateGet", New Object() {TemplateID, TemplateTypes, GetFileDataIfNewerThan}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the TemplateGet call, rethrows any error, and returns the DB_1_0 in element 0.
        ''' </summary>
        Public Function EndTemplateGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState to the full TemplateGetAsync overload.
        ''' </summary>
        Public Overloads Sub TemplateGetAsync(ByVal TemplateID As Integer, ByVal TemplateTypes As String, ByVal GetFileDataIfNewerThan As Date)
            Me.TemplateGetAsync(TemplateID, TemplateTypes, GetFileDataIfNewerThan, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily sets TemplateGetOperationCompleted, then starts the call; the method returns
        ''' before any network response.
        ''' </summary>
        Public Overloads Sub TemplateGetAsync(ByVal TemplateID As Integer, ByVal TemplateTypes As String, ByVal GetFileDataIfNewerThan As Date, ByVal userState As Object)
            If (Me.TemplateGetOperationCompleted Is Nothing) Then
                Me.TemplateGetOperationCompleted = AddressOf Me.OnTemplateGetOperationCompleted
            End If
            Me.InvokeAsync("TemplateGet", New Object() {TemplateID, TemplateTypes, GetFileDataIfNewerThan}, Me.TemplateGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the finished call in TemplateGetCompletedEventArgs for TemplateGetCompleted
        ''' handlers, if any are attached.
        ''' </summary>
        Private Sub OnTemplateGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.TemplateGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TemplateGetCompleted(Me, New TemplateGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the template IDs as one String parameter named TemplateIDs instead of an array, so
        ''' the caller must build that string in whatever form the service expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TemplateGet_FromIDList", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TemplateGet_FromIDList(ByVal TemplateIDs As String) As M2Common.DB_1_0
            ' One-element argument array holding the ID string; the reply is a single DB_1_0.
            Dim results() As Object = Me.Invoke("TemplateGet_FromIDList", New Object() {TemplateIDs})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' The operation name string includes the underscore and must match the synchronous method
        ''' name exactly for BeginInvoke to find its metadata.
        ''' </summary>
        Public Function BeginTemplateGet_FromIDList(ByVal TemplateIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TemplateGet_FromIDList", New Object() {TemplateIDs}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the call started by BeginTemplateGet_FromIDList and returns element 0 as DB_1_0.
        ''' </summary>
        Public Function EndTemplateGet_FromIDList(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub TemplateGet_FromIDListAsync(ByVal TemplateIDs As String)
            Me.TemplateGet_FromIDListAsync(TemplateIDs, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate in TemplateGet_FromIDListOperationCompleted on first use
        ''' and starts the call with userState.
        ''' </summary>
        Public Overloads Sub TemplateGet_FromIDListAsync(ByVal TemplateIDs As String, ByVal userState As Object)
            If (Me.TemplateGet_FromIDListOperationCompleted Is Nothing) Then
                Me.TemplateGet_FromIDListOperationCompleted = AddressOf Me.OnTemplateGet_FromIDListOperationCompleted
            End If
            Me.InvokeAsync("TemplateGet_FromIDList", New Object() {TemplateIDs}, Me.TemplateGet_FromIDListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises TemplateGet_FromIDListCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnTemplateGet_FromIDListOperationCompleted(ByVal arg As Object)
            If (Not (Me.TemplateGet_FromIDListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TemplateGet_FromIDListCompleted(Me, New TemplateGet_FromIDListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends TemplateID and NewName and returns the DB_1_0 the service replies with.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TemplateDuplicate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TemplateDuplicate(ByVal TemplateID As Integer, ByVal NewName As String) As M2Common.DB_1_0
            ' For example, TemplateDuplicate(42, "Copy") sends the array {42, "Copy"}, and
            ' results(0) becomes the returned DB_1_0.
            Dim results() As Object = Me.Invoke("TemplateDuplicate", New Object() {TemplateID, NewName})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Begins TemplateDuplicate with the same two arguments, in the same order as the
        ''' synchronous call.
        ''' </summary>
        Public Function BeginTemplateDuplicate(ByVal TemplateID As Integer, ByVal NewName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TemplateDuplicate", New Object() {TemplateID, NewName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the duplicate call; a failure on the server shows up here as the rethrown
        ''' exception.
        ''' </summary>
        Public Function EndTemplateDuplicate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub TemplateDuplicateAsync(ByVal TemplateID As Integer, ByVal NewName As String)
            Me.TemplateDuplicateAsync(TemplateID, NewName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sets TemplateDuplicateOperationCompleted on first use; each later call reuses that
        ''' delegate.
        ''' </summary>
        Public Overloads Sub TemplateDuplicateAsync(ByVal TemplateID As Integer, ByVal NewName As String, ByVal userState As Object)
            If (Me.TemplateDuplicateOperationCompleted Is Nothing) Then
                Me.TemplateDuplicateOperationCompleted = AddressOf Me.OnTemplateDuplicateOperationCompleted
            End If
            Me.InvokeAsync("TemplateDuplicate", New Object() {TemplateID, NewName}, Me.TemplateDuplicateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the results array to TemplateDuplicateCompletedEventArgs only when the event has
        ''' handlers.
        ''' </summary>
        Private Sub OnTemplateDuplicateOperationCompleted(ByVal arg As Object)
            If (Not (Me.TemplateDuplicateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TemplateDuplicateCompleted(Me, New TemplateDuplicateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same single-object pattern as TaskUpdate: one DB_1_0 is sent and one is returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TemplateUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TemplateUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' Element 0 of the reply is the service's returned DB_1_0.
            Dim results() As Object = Me.Invoke("TemplateUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Begins TemplateUpdate; use EndTemplateUpdate with the returned IAsyncResult to get the
        ''' reply.
        ''' </summary>
        Public Function BeginTemplateUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TemplateUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any error from the template update and casts the reply.
        ''' </summary>
        Public Function EndTemplateUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub TemplateUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.TemplateUpdateAsync(ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts TemplateUpdate; the reply is reached only through TemplateUpdateCompleted.
        ''' </summary>
        Public Overloads Sub TemplateUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.TemplateUpdateOperationCompleted Is Nothing) Then
                Me.TemplateUpdateOperationCompleted = AddressOf Me.OnTemplateUpdateOperationCompleted
            End If
            Me.InvokeAsync("TemplateUpdate", New Object() {ds}, Me.TemplateUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds TemplateUpdateCompletedEventArgs when handlers are attached.
        ''' </summary>
        Private Sub OnTemplateUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.TemplateUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TemplateUpdateCompleted(Me, New TemplateUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No return value, like TemplateDelete; the only outcome signal is whether an exception is
        ''' thrown.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TemplateSetDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub TemplateSetDelete(ByVal TemplateSetID As Integer)
            ' The results array is discarded.
            Me.Invoke("TemplateSetDelete", New Object() {TemplateSetID})
        End Sub
        
        Public Function BeginTemplateSetDelete(ByVal TemplateSetID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TemplateSetDelete", New Object() {TemplateSetID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be called so that errors from the asynchronous delete reach the caller.
        ''' </summary>
        Public Sub EndTemplateSetDelete(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub TemplateSetDeleteAsync(ByVal TemplateSetID As Integer)
            Me.TemplateSetDeleteAsync(TemplateSetID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate on first use and queues the delete request.
        ''' </summary>
        Public Overloads Sub TemplateSetDeleteAsync(ByVal TemplateSetID As Integer, ByVal userState As Object)
            If (Me.TemplateSetDeleteOperationCompleted Is Nothing) Then
                Me.TemplateSetDeleteOperationCompleted = AddressOf Me.OnTemplateSetDeleteOperationCompleted
            End If
            Me.InvokeAsync("TemplateSetDelete", New Object() {TemplateSetID}, Me.TemplateSetDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for a void operation: it raises TemplateSetDeleteCompleted with
        ''' AsyncCompletedEventArgs and carries no result.
        ''' </summary>
        Private Sub OnTemplateSetDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.TemplateSetDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TemplateSetDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetFileData is a Boolean sent as an XML boolean element; the service decides what it
        ''' changes in the returned DB_1_0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TemplateSetGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TemplateSetGet(ByVal TemplateSetID As Integer, ByVal GetFileData As Boolean) As M2Common.DB_1_0
            ' Two-element array, TemplateSetID then GetFileData, matching the declared parameter
            ' order.
            Dim results() As Object = Me.Invoke("TemplateSetGet", New Object() {TemplateSetID, GetFileData})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Begins TemplateSetGet with the same two arguments as the synchronous call.
        ''' </summary>
        Public Function BeginTemplateSetGet(ByVal TemplateSetID As Integer, ByVal GetFileData As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TemplateSetGet", New Object() {TemplateSetID, GetFileData}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the call and returns element 0 cast to DB_1_0.
        ''' </summary>
        Public Function EndTemplateSetGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub TemplateSetGetAsync(ByVal TemplateSetID As Integer, ByVal GetFileData As Boolean)
            Me.TemplateSetGetAsync(TemplateSetID, GetFileData, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches TemplateSetGetOperationCompleted on first use, then queues the request.
        ''' </summary>
        Public Overloads Sub TemplateSetGetAsync(ByVal TemplateSetID As Integer, ByVal GetFileData As Boolean, ByVal userState As Object)
            If (Me.TemplateSetGetOperationCompleted Is Nothing) Then
                Me.TemplateSetGetOperationCompleted = AddressOf Me.OnTemplateSetGetOperationCompleted
            End If
            Me.InvokeAsync("TemplateSetGet", New Object() {TemplateSetID, GetFileData}, Me.TemplateSetGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises TemplateSetGetCompleted with the results when a handler is attached.
        ''' </summary>
        Private Sub OnTemplateSetGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.TemplateSetGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TemplateSetGetCompleted(Me, New TemplateSetGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one DB_1_0 and returns the DB_1_0 the service sends back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TemplateSetUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TemplateSetUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' The single wrapped parameter is named ds on the wire.
            Dim results() As Object = Me.Invoke("TemplateSetUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of TemplateSetUpdate.
        ''' </summary>
        Public Function BeginTemplateSetUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TemplateSetUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure from the call and returns the reply.
        ''' </summary>
        Public Function EndTemplateSetUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub TemplateSetUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.TemplateSetUpdateAsync(ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-cached delegate pattern, stored in TemplateSetUpdateOperationCompleted.
        ''' </summary>
        Public Overloads Sub TemplateSetUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.TemplateSetUpdateOperationCompleted Is Nothing) Then
                Me.TemplateSetUpdateOperationCompleted = AddressOf Me.OnTemplateSetUpdateOperationCompleted
            End If
            Me.InvokeAsync("TemplateSetUpdate", New Object() {ds}, Me.TemplateSetUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards results and error state to TemplateSetUpdateCompleted handlers.
        ''' </summary>
        Private Sub OnTemplateSetUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.TemplateSetUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TemplateSetUpdateCompleted(Me, New TemplateSetUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one DB_1_0 to the TerminologyUpdate operation and returns the service's DB_1_0
        ''' reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TerminologyUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TerminologyUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' Element 0 of the response is the returned DB_1_0.
            Dim results() As Object = Me.Invoke("TerminologyUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Begins TerminologyUpdate; finish it with EndTerminologyUpdate.
        ''' </summary>
        Public Function BeginTerminologyUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TerminologyUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the reply if it has not arrived yet, rethrows any error, and returns the cast
        ''' result.
        ''' </summary>
        Public Function EndTerminologyUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub TerminologyUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.TerminologyUpdateAsync(ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate on first use and starts the call with userState.
        ''' </summary>
        Public Overloads Sub TerminologyUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.TerminologyUpdateOperationCompleted Is Nothing) Then
                Me.TerminologyUpdateOperationCompleted = AddressOf Me.OnTerminologyUpdateOperationCompleted
            End If
            Me.InvokeAsync("TerminologyUpdate", New Object() {ds}, Me.TerminologyUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises TerminologyUpdateCompleted only when handlers are attached.
        ''' </summary>
        Private Sub OnTerminologyUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.TerminologyUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TerminologyUpdateCompleted(Me, New TerminologyUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no parameters and returns nothing; the request is an empty wrapper element named
        ''' Transcode_CheckStatus.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/Transcode_CheckStatus", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Transcode_CheckStatus()
            ' New Object(-1) {} is a zero-length array, because -1 is the upper bound in Visual
            ' Basic. It tells Invoke there are no parameters to serialize.
            Me.Invoke("Transcode_CheckStatus", New Object(-1) {})
        End Sub
        
        Public Function BeginTranscode_CheckStatus(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the parameterless call with the same empty array.
            Return Me.BeginInvoke("Transcode_CheckStatus", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns nothing, but must still be called so that a failed status check is rethrown.
        ''' </summary>
        Public Sub EndTranscode_CheckStatus(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Overload with no userState; delegates with Nothing.
        ''' </summary>
        Public Overloads Sub Transcode_CheckStatusAsync()
            Me.Transcode_CheckStatusAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The only parameter is userState, because the operation itself takes no arguments.
        ''' </summary>
        Public Overloads Sub Transcode_CheckStatusAsync(ByVal userState As Object)
            If (Me.Transcode_CheckStatusOperationCompleted Is Nothing) Then
                Me.Transcode_CheckStatusOperationCompleted = AddressOf Me.OnTranscode_CheckStatusOperationCompleted
            End If
            ' Queues the parameterless call; completion comes back through
            ' OnTranscode_CheckStatusOperationCompleted.
            Me.InvokeAsync("Transcode_CheckStatus", New Object(-1) {}, Me.Transcode_CheckStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises Transcode_CheckStatusCompleted with plain AsyncCompletedEventArgs, because the
        ''' call returns no value.
        ''' </summary>
        Private Sub OnTranscode_CheckStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.Transcode_CheckStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Transcode_CheckStatusCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
