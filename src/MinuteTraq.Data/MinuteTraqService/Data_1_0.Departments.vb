' Client-side SOAP proxy calls to the Data_1_0 web service for communication types, content files,
' the dashboard, departments, a department limit check and distribution lists. Each operation is
' reachable four ways, and all of them lead into the SoapHttpClientProtocol base class. There is a
' blocking call through Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and an
' event-based Async pair over InvokeAsync. The Async pair completes through a private
' On...OperationCompleted handler that raises the matching Completed event. Every variant names
' the operation with the same string and packs its arguments in the order the blocking method
' declares them. Get and Update calls return an M2Common.DB_1_0 taken from the first element of
' the response array, while the Delete calls and DepartmentLimitValidation return nothing.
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
        ''' Marks the blocking call as a document/literal SOAP operation with wrapped parameters.
        ''' The request is wrapped in an element named after the operation, and parameter names such
        ''' as CommunicationTypeID become child element names, so renaming a parameter changes what
        ''' the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/CommunicationTypeDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub CommunicationTypeDelete(ByVal CommunicationTypeID As Integer)
            ' Invoke finds this operation's SOAP metadata by the name string, so the string must
            ' stay equal to the name of the attributed method. The call blocks until the reply
            ' arrives, and a SOAP fault is thrown here as a SoapException.
            Me.Invoke("CommunicationTypeDelete", New Object() {CommunicationTypeID})
        End Sub

        ''' <summary>
        ''' Sends the same request without blocking. The IAsyncResult returned here must be handed
        ''' to EndCommunicationTypeDelete, and callback, when not Nothing, runs once the reply is
        ''' ready.
        ''' </summary>
        Public Function BeginCommunicationTypeDelete(ByVal CommunicationTypeID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CommunicationTypeDelete", New Object() {CommunicationTypeID}, callback, asyncState)
        End Function

        Public Sub EndCommunicationTypeDelete(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke waits for the call started by BeginCommunicationTypeDelete and rethrows
            ' any failure from it. With Begin/End, this is the only place a failed delete becomes
            ' visible.
            Me.EndInvoke(asyncResult)
        End Sub

        ''' <summary>
        ''' Chains to the two-argument overload with Nothing as userState, so the Completed handler
        ''' cannot tell overlapping calls from this overload apart.
        ''' </summary>
        Public Overloads Sub CommunicationTypeDeleteAsync(ByVal CommunicationTypeID As Integer)
            Me.CommunicationTypeDeleteAsync(CommunicationTypeID, Nothing)
        End Sub

        Public Overloads Sub CommunicationTypeDeleteAsync(ByVal CommunicationTypeID As Integer, ByVal userState As Object)
            ' The completion delegate is built once per client instance and cached in this field,
            ' so later async calls reuse the same SendOrPostCallback instead of creating a new one
            ' each time.
            If (Me.CommunicationTypeDeleteOperationCompleted Is Nothing) Then
                Me.CommunicationTypeDeleteOperationCompleted = AddressOf Me.OnCommunicationTypeDeleteOperationCompleted
            End If
            ' Returns at once. The outcome is later posted to
            ' OnCommunicationTypeDeleteOperationCompleted through the SynchronizationContext
            ' current at this call, such as a Windows Forms UI thread. A non-null userState keys
            ' the pending call, so two pending calls must not share one userState object.
            Me.InvokeAsync("CommunicationTypeDelete", New Object() {CommunicationTypeID}, Me.CommunicationTypeDeleteOperationCompleted, userState)
        End Sub

        Private Sub OnCommunicationTypeDeleteOperationCompleted(ByVal arg As Object)
            ' CommunicationTypeDeleteCompletedEvent is the delegate field that Visual Basic
            ' creates behind the CommunicationTypeDeleteCompleted event. Testing it skips the cast
            ' and the event-args allocation when there are no subscribers.
            If (Not (Me.CommunicationTypeDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A delete has no result, so only Error, Cancelled and UserState are forwarded in
                ' a plain AsyncCompletedEventArgs. A failure arrives in Error rather than being
                ' thrown, so handlers must check it.
                RaiseEvent CommunicationTypeDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/CommunicationTypeGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function CommunicationTypeGet(ByVal CommunicationTypeID As Integer) As M2Common.DB_1_0
            ' Invoke returns an object array whose element zero is the operation's return value,
            ' deserialized into the DB_1_0 type named in this signature.
            Dim results() As Object = Me.Invoke("CommunicationTypeGet", New Object() {CommunicationTypeID})
            ' CType is a checked cast. A missing or nil return element gives Nothing, and any
            ' other type raises InvalidCastException.
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Function BeginCommunicationTypeGet(ByVal CommunicationTypeID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' CommunicationTypeID is the sole array element because the base class matches array
            ' positions to the parameters of CommunicationTypeGet.
            Return Me.BeginInvoke("CommunicationTypeGet", New Object() {CommunicationTypeID}, callback, asyncState)
        End Function

        Public Function EndCommunicationTypeGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same unpacking as the blocking call. EndInvoke throws any error from the request
            ' before element zero is read.
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Overloads Sub CommunicationTypeGetAsync(ByVal CommunicationTypeID As Integer)
            ' Overload chaining: the one-argument form is the two-argument form with no userState.
            Me.CommunicationTypeGetAsync(CommunicationTypeID, Nothing)
        End Sub

        Public Overloads Sub CommunicationTypeGetAsync(ByVal CommunicationTypeID As Integer, ByVal userState As Object)
            ' Lazily binds the completion delegate on first async Get and keeps it in the field
            ' for later calls.
            If (Me.CommunicationTypeGetOperationCompleted Is Nothing) Then
                Me.CommunicationTypeGetOperationCompleted = AddressOf Me.OnCommunicationTypeGetOperationCompleted
            End If
            ' The argument array here must match the one in the blocking and Begin variants. All
            ' three send the same operation, and a mismatch would serialize a different request.
            Me.InvokeAsync("CommunicationTypeGet", New Object() {CommunicationTypeID}, Me.CommunicationTypeGetOperationCompleted, userState)
        End Sub

        Private Sub OnCommunicationTypeGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.CommunicationTypeGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Unlike the delete handler, this one passes invokeArgs.Results, the whole
                ' response array, into CommunicationTypeGetCompletedEventArgs so subscribers can
                ' reach the returned DB_1_0. When Error is set there is no usable result, so check
                ' Error first.
                RaiseEvent CommunicationTypeGetCompleted(Me, New CommunicationTypeGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/CommunicationTypeUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function CommunicationTypeUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' ds is serialized into the request, and the reply is deserialized into a new DB_1_0.
            ' Changes the service makes appear only in the returned object, not in the ds the
            ' caller passed.
            Dim results() As Object = Me.Invoke("CommunicationTypeUpdate", New Object() {ds})
            ' Element zero of the response is the updated DB_1_0. A nil response yields Nothing,
            ' which callers should allow for.
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Function BeginCommunicationTypeUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same single-element array as the blocking update, so both forms put an identical
            ' request on the wire.
            Return Me.BeginInvoke("CommunicationTypeUpdate", New Object() {ds}, callback, asyncState)
        End Function

        Public Function EndCommunicationTypeUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke rethrows a failed update here, before the cast of element zero is
            ' attempted.
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Overloads Sub CommunicationTypeUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Forwards with Nothing as userState; the real work is in the two-argument overload.
            Me.CommunicationTypeUpdateAsync(ds, Nothing)
        End Sub

        Public Overloads Sub CommunicationTypeUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' The update completion delegate is cached on the client after its first use, like the
            ' other operations.
            If (Me.CommunicationTypeUpdateOperationCompleted Is Nothing) Then
                Me.CommunicationTypeUpdateOperationCompleted = AddressOf Me.OnCommunicationTypeUpdateOperationCompleted
            End If
            ' The caller's ds is serialized when the request is sent. The result reaches
            ' subscribers only through CommunicationTypeUpdateCompleted, never as a return value.
            Me.InvokeAsync("CommunicationTypeUpdate", New Object() {ds}, Me.CommunicationTypeUpdateOperationCompleted, userState)
        End Sub

        Private Sub OnCommunicationTypeUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.CommunicationTypeUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the full Results array so CommunicationTypeUpdateCompletedEventArgs can
                ' hand out the returned DB_1_0 alongside Error, Cancelled and UserState.
                RaiseEvent CommunicationTypeUpdateCompleted(Me, New CommunicationTypeUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Wrapped document/literal binding for the content-file delete. The element name
        ''' ContentFileID comes from the parameter name below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ContentFileDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub ContentFileDelete(ByVal ContentFileID As Integer)
            ' Sends ContentFileID and blocks. No value is returned, so only a thrown exception
            ' signals failure.
            Me.Invoke("ContentFileDelete", New Object() {ContentFileID})
        End Sub

        ''' <summary>
        ''' Asynchronous start of the delete. Pair every call with EndContentFileDelete on the same
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginContentFileDelete(ByVal ContentFileID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ContentFileDelete", New Object() {ContentFileID}, callback, asyncState)
        End Function

        Public Sub EndContentFileDelete(ByVal asyncResult As System.IAsyncResult)
            ' Completes the Begin call and rethrows its error, if any; there is nothing to return.
            Me.EndInvoke(asyncResult)
        End Sub

        Public Overloads Sub ContentFileDeleteAsync(ByVal ContentFileID As Integer)
            ' Forwards to the overload below with no userState.
            Me.ContentFileDeleteAsync(ContentFileID, Nothing)
        End Sub

        Public Overloads Sub ContentFileDeleteAsync(ByVal ContentFileID As Integer, ByVal userState As Object)
            ' Creates the content-file delete completion delegate the first time and reuses it
            ' afterward.
            If (Me.ContentFileDeleteOperationCompleted Is Nothing) Then
                Me.ContentFileDeleteOperationCompleted = AddressOf Me.OnContentFileDeleteOperationCompleted
            End If
            ' Starts the delete in the background. Completion is routed to
            ' OnContentFileDeleteOperationCompleted on the captured synchronization context.
            Me.InvokeAsync("ContentFileDelete", New Object() {ContentFileID}, Me.ContentFileDeleteOperationCompleted, userState)
        End Sub

        Private Sub OnContentFileDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.ContentFileDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Delete results carry no payload, so a plain AsyncCompletedEventArgs is enough.
                ' Error is Nothing when the call succeeded.
                RaiseEvent ContentFileDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ContentFileGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function ContentFileGet(ByVal ContentFileID As Integer, ByVal GetFileDataIfNewerThan As Date) As M2Common.DB_1_0
            ' Two arguments go in declaration order, ContentFileID then GetFileDataIfNewerThan.
            ' For ContentFileGet(7, d), the array is {7, d}, with the Date at index 1, sent as an
            ' XML dateTime.
            Dim results() As Object = Me.Invoke("ContentFileGet", New Object() {ContentFileID, GetFileDataIfNewerThan})
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Function BeginContentFileGet(ByVal ContentFileID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Packs the same two values in the same order as the blocking call. Swapping them
            ' would pair each value with the wrong parameter.
            Return Me.BeginInvoke("ContentFileGet", New Object() {ContentFileID, GetFileDataIfNewerThan}, callback, asyncState)
        End Function

        Public Function EndContentFileGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element zero of the EndInvoke array is the DB_1_0 result. A failure is thrown by
            ' EndInvoke before the cast runs.
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Overloads Sub ContentFileGetAsync(ByVal ContentFileID As Integer, ByVal GetFileDataIfNewerThan As Date)
            ' Keeps both arguments in order and adds Nothing as userState.
            Me.ContentFileGetAsync(ContentFileID, GetFileDataIfNewerThan, Nothing)
        End Sub

        Public Overloads Sub ContentFileGetAsync(ByVal ContentFileID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal userState As Object)
            ' Binds the content-file Get completion delegate on first use only.
            If (Me.ContentFileGetOperationCompleted Is Nothing) Then
                Me.ContentFileGetOperationCompleted = AddressOf Me.OnContentFileGetOperationCompleted
            End If
            ' The argument order must match ContentFileGet exactly, because InvokeAsync pairs
            ' array positions with that method's parameters.
            Me.InvokeAsync("ContentFileGet", New Object() {ContentFileID, GetFileDataIfNewerThan}, Me.ContentFileGetOperationCompleted, userState)
        End Sub

        Private Sub OnContentFileGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ContentFileGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the whole Results array into ContentFileGetCompletedEventArgs, so the
                ' DB_1_0 reaches the handler. Handlers should test Error before reading it.
                RaiseEvent ContentFileGetCompleted(Me, New ContentFileGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ContentFileUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function ContentFileUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' Serializes ds into the request and blocks. The returned DB_1_0 is a separate, newly
            ' deserialized object.
            Dim results() As Object = Me.Invoke("ContentFileUpdate", New Object() {ds})
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Function BeginContentFileUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The non-blocking update uses the same single-argument array as the blocking form.
            Return Me.BeginInvoke("ContentFileUpdate", New Object() {ds}, callback, asyncState)
        End Function

        Public Function EndContentFileUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke rethrows failures, then element zero is cast to DB_1_0.
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Overloads Sub ContentFileUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Forwards with no userState.
            Me.ContentFileUpdateAsync(ds, Nothing)
        End Sub

        Public Overloads Sub ContentFileUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' Caches the content-file update completion delegate on first use.
            If (Me.ContentFileUpdateOperationCompleted Is Nothing) Then
                Me.ContentFileUpdateOperationCompleted = AddressOf Me.OnContentFileUpdateOperationCompleted
            End If
            ' The update outcome comes back through ContentFileUpdateCompleted, not as a return
            ' value.
            Me.InvokeAsync("ContentFileUpdate", New Object() {ds}, Me.ContentFileUpdateOperationCompleted, userState)
        End Sub

        Private Sub OnContentFileUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.ContentFileUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results through so ContentFileUpdateCompletedEventArgs exposes the
                ' updated DB_1_0.
                RaiseEvent ContentFileUpdateCompleted(Me, New ContentFileUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/DashboardGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function DashboardGet(ByVal oStartDate As Date, ByVal fIncludeSkippedSteps As Boolean) As M2Common.DB_1_0
            ' Sends oStartDate then fIncludeSkippedSteps. DashboardGet(d, True) becomes the array
            ' {d, True}, with d at index 0 and True at index 1, and the reply's element zero is
            ' the DB_1_0.
            Dim results() As Object = Me.Invoke("DashboardGet", New Object() {oStartDate, fIncludeSkippedSteps})
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Function BeginDashboardGet(ByVal oStartDate As Date, ByVal fIncludeSkippedSteps As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-element array as the blocking call. The order is fixed by the DashboardGet
            ' signature.
            Return Me.BeginInvoke("DashboardGet", New Object() {oStartDate, fIncludeSkippedSteps}, callback, asyncState)
        End Function

        Public Function EndDashboardGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the DB_1_0 from element zero after EndInvoke has thrown any error from the
            ' request.
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Overloads Sub DashboardGetAsync(ByVal oStartDate As Date, ByVal fIncludeSkippedSteps As Boolean)
            ' Forwards both dashboard arguments with Nothing as userState.
            Me.DashboardGetAsync(oStartDate, fIncludeSkippedSteps, Nothing)
        End Sub

        Public Overloads Sub DashboardGetAsync(ByVal oStartDate As Date, ByVal fIncludeSkippedSteps As Boolean, ByVal userState As Object)
            ' Creates the dashboard completion delegate once and reuses it for later calls.
            If (Me.DashboardGetOperationCompleted Is Nothing) Then
                Me.DashboardGetOperationCompleted = AddressOf Me.OnDashboardGetOperationCompleted
            End If
            ' Starts the dashboard request in the background with the date and flag in declaration
            ' order.
            Me.InvokeAsync("DashboardGet", New Object() {oStartDate, fIncludeSkippedSteps}, Me.DashboardGetOperationCompleted, userState)
        End Sub

        Private Sub OnDashboardGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.DashboardGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the response array to DashboardGetCompletedEventArgs. Error and Cancelled
                ' are copied from the base class's completion arguments.
                RaiseEvent DashboardGetCompleted(Me, New DashboardGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/DepartmentDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub DepartmentDelete(ByVal DepartmentID As Integer)
            ' Blocking department delete. Success is silent and failure is an exception.
            Me.Invoke("DepartmentDelete", New Object() {DepartmentID})
        End Sub

        Public Function BeginDepartmentDelete(ByVal DepartmentID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the department delete. Call EndDepartmentDelete with the returned
            ' IAsyncResult to finish it and surface errors.
            Return Me.BeginInvoke("DepartmentDelete", New Object() {DepartmentID}, callback, asyncState)
        End Function

        Public Sub EndDepartmentDelete(ByVal asyncResult As System.IAsyncResult)
            ' Completes the asynchronous delete and rethrows any fault from the service.
            Me.EndInvoke(asyncResult)
        End Sub

        Public Overloads Sub DepartmentDeleteAsync(ByVal DepartmentID As Integer)
            ' Forwards to the two-argument overload with no userState.
            Me.DepartmentDeleteAsync(DepartmentID, Nothing)
        End Sub

        Public Overloads Sub DepartmentDeleteAsync(ByVal DepartmentID As Integer, ByVal userState As Object)
            ' Binds the department delete completion delegate on first use.
            If (Me.DepartmentDeleteOperationCompleted Is Nothing) Then
                Me.DepartmentDeleteOperationCompleted = AddressOf Me.OnDepartmentDeleteOperationCompleted
            End If
            ' Starts the delete in the background. A non-null userState must not already belong to
            ' another pending call on this client.
            Me.InvokeAsync("DepartmentDelete", New Object() {DepartmentID}, Me.DepartmentDeleteOperationCompleted, userState)
        End Sub

        Private Sub OnDepartmentDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.DepartmentDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result to carry, so a plain AsyncCompletedEventArgs reports only Error,
                ' Cancelled and UserState.
                RaiseEvent DepartmentDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/DepartmentGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function DepartmentGet(ByVal DepartmentID As Integer) As M2Common.DB_1_0
            ' Sends DepartmentID and casts element zero of the reply to DB_1_0.
            Dim results() As Object = Me.Invoke("DepartmentGet", New Object() {DepartmentID})
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Function BeginDepartmentGet(ByVal DepartmentID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Single-element array matching the DepartmentGet parameter list.
            Return Me.BeginInvoke("DepartmentGet", New Object() {DepartmentID}, callback, asyncState)
        End Function

        Public Function EndDepartmentGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke rethrows any failure, and element zero is then cast to DB_1_0.
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Overloads Sub DepartmentGetAsync(ByVal DepartmentID As Integer)
            ' Forwards with Nothing as userState.
            Me.DepartmentGetAsync(DepartmentID, Nothing)
        End Sub

        Public Overloads Sub DepartmentGetAsync(ByVal DepartmentID As Integer, ByVal userState As Object)
            ' Lazily creates the department Get completion delegate.
            If (Me.DepartmentGetOperationCompleted Is Nothing) Then
                Me.DepartmentGetOperationCompleted = AddressOf Me.OnDepartmentGetOperationCompleted
            End If
            ' Begins the department Get. The result is delivered only through
            ' DepartmentGetCompleted.
            Me.InvokeAsync("DepartmentGet", New Object() {DepartmentID}, Me.DepartmentGetOperationCompleted, userState)
        End Sub

        Private Sub OnDepartmentGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.DepartmentGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards invokeArgs.Results so DepartmentGetCompletedEventArgs can expose the
                ' DB_1_0.
                RaiseEvent DepartmentGetCompleted(Me, New DepartmentGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/DepartmentUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function DepartmentUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' Sends ds and returns a separately deserialized DB_1_0; ds is not modified by the
            ' reply.
            Dim results() As Object = Me.Invoke("DepartmentUpdate", New Object() {ds})
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Function BeginDepartmentUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-argument array as the blocking department update.
            Return Me.BeginInvoke("DepartmentUpdate", New Object() {ds}, callback, asyncState)
        End Function

        Public Function EndDepartmentUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows failures from EndInvoke, then casts element zero.
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Overloads Sub DepartmentUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Forwards with no userState.
            Me.DepartmentUpdateAsync(ds, Nothing)
        End Sub

        Public Overloads Sub DepartmentUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' Caches the department update completion delegate.
            If (Me.DepartmentUpdateOperationCompleted Is Nothing) Then
                Me.DepartmentUpdateOperationCompleted = AddressOf Me.OnDepartmentUpdateOperationCompleted
            End If
            ' Starts the update; its outcome arrives on DepartmentUpdateCompleted.
            Me.InvokeAsync("DepartmentUpdate", New Object() {ds}, Me.DepartmentUpdateOperationCompleted, userState)
        End Sub

        Private Sub OnDepartmentUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.DepartmentUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the response array so the handler can read the updated DB_1_0.
                RaiseEvent DepartmentUpdateCompleted(Me, New DepartmentUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/DepartmentLimitValidation", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub DepartmentLimitValidation()
            ' New Object(-1) {} is an array with upper bound -1, meaning zero elements, which
            ' matches the empty parameter list. Any SOAP fault is thrown from here.
            Me.Invoke("DepartmentLimitValidation", New Object(-1) {})
        End Sub

        Public Function BeginDepartmentLimitValidation(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Zero-argument start of the same operation. The empty array matches the blocking
            ' form.
            Return Me.BeginInvoke("DepartmentLimitValidation", New Object(-1) {}, callback, asyncState)
        End Function

        Public Sub EndDepartmentLimitValidation(ByVal asyncResult As System.IAsyncResult)
            ' Nothing is returned, so EndInvoke matters only for the exception it rethrows on
            ' failure.
            Me.EndInvoke(asyncResult)
        End Sub

        Public Overloads Sub DepartmentLimitValidationAsync()
            ' The parameterless overload supplies only Nothing as userState.
            Me.DepartmentLimitValidationAsync(Nothing)
        End Sub

        Public Overloads Sub DepartmentLimitValidationAsync(ByVal userState As Object)
            ' Binds the completion delegate for DepartmentLimitValidation the first time it is
            ' needed.
            If (Me.DepartmentLimitValidationOperationCompleted Is Nothing) Then
                Me.DepartmentLimitValidationOperationCompleted = AddressOf Me.OnDepartmentLimitValidationOperationCompleted
            End If
            ' Sends the empty argument array in the background. Completion goes to
            ' OnDepartmentLimitValidationOperationCompleted.
            Me.InvokeAsync("DepartmentLimitValidation", New Object(-1) {}, Me.DepartmentLimitValidationOperationCompleted, userState)
        End Sub

        Private Sub OnDepartmentLimitValidationOperationCompleted(ByVal arg As Object)
            If (Not (Me.DepartmentLimitValidationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Reports only Error, Cancelled and UserState, since the operation yields no
                ' value.
                RaiseEvent DepartmentLimitValidationCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/DistributionListDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub DistributionListDelete(ByVal DistributionListID As Integer)
            ' Blocking distribution list delete. Only an exception indicates failure.
            Me.Invoke("DistributionListDelete", New Object() {DistributionListID})
        End Sub

        Public Function BeginDistributionListDelete(ByVal DistributionListID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete. Finish it with EndDistributionListDelete using the same
            ' IAsyncResult.
            Return Me.BeginInvoke("DistributionListDelete", New Object() {DistributionListID}, callback, asyncState)
        End Function

        Public Sub EndDistributionListDelete(ByVal asyncResult As System.IAsyncResult)
            ' Completes the Begin call and rethrows any error it raised.
            Me.EndInvoke(asyncResult)
        End Sub

        Public Overloads Sub DistributionListDeleteAsync(ByVal DistributionListID As Integer)
            ' Forwards to the overload that takes userState, passing Nothing.
            Me.DistributionListDeleteAsync(DistributionListID, Nothing)
        End Sub

        Public Overloads Sub DistributionListDeleteAsync(ByVal DistributionListID As Integer, ByVal userState As Object)
            ' Caches the distribution list delete completion delegate.
            If (Me.DistributionListDeleteOperationCompleted Is Nothing) Then
                Me.DistributionListDeleteOperationCompleted = AddressOf Me.OnDistributionListDeleteOperationCompleted
            End If
            ' Begins the delete in the background. Completion is posted to the synchronization
            ' context captured here.
            Me.InvokeAsync("DistributionListDelete", New Object() {DistributionListID}, Me.DistributionListDeleteOperationCompleted, userState)
        End Sub

        Private Sub OnDistributionListDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.DistributionListDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A plain AsyncCompletedEventArgs is used because a delete has no result.
                RaiseEvent DistributionListDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/DistributionListGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function DistributionListGet(ByVal DistributionListID As Integer) As M2Common.DB_1_0
            ' Sends DistributionListID and returns element zero of the reply as a DB_1_0, or
            ' Nothing if the reply carries none.
            Dim results() As Object = Me.Invoke("DistributionListGet", New Object() {DistributionListID})
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Function BeginDistributionListGet(ByVal DistributionListID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Single-element array, as in the blocking distribution list Get.
            Return Me.BeginInvoke("DistributionListGet", New Object() {DistributionListID}, callback, asyncState)
        End Function

        Public Function EndDistributionListGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke throws any failure before element zero is cast.
            Return CType(results(0), M2Common.DB_1_0)
        End Function

        Public Overloads Sub DistributionListGetAsync(ByVal DistributionListID As Integer)
            ' Forwards with no userState.
            Me.DistributionListGetAsync(DistributionListID, Nothing)
        End Sub

        Public Overloads Sub DistributionListGetAsync(ByVal DistributionListID As Integer, ByVal userState As Object)
            ' Lazily creates the distribution list Get completion delegate.
            If (Me.DistributionListGetOperationCompleted Is Nothing) Then
                Me.DistributionListGetOperationCompleted = AddressOf Me.OnDistributionListGetOperationCompleted
            End If
            ' Starts the request; the result is available only through
            ' DistributionListGetCompleted.
            Me.InvokeAsync("DistributionListGet", New Object() {DistributionListID}, Me.DistributionListGetOperationCompleted, userState)
        End Sub

        Private Sub OnDistributionListGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.DistributionListGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results into DistributionListGetCompletedEventArgs so the DB_1_0 reaches
                ' subscribers. Check Error first.
                RaiseEvent DistributionListGetCompleted(Me, New DistributionListGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

    End Class

End Namespace
