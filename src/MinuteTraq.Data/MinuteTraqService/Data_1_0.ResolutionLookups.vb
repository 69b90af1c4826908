' Wraps SOAP operations for finding resolutions, reading, updating and deleting resolution
' categories, save reasons and saved views, fetching snapshots, and updating speaker sign-ups.
' Most operations come in four forms: a blocking method that calls Invoke and casts results(0), a
' Begin/End pair for the IAsyncResult pattern, and two Async overloads that raise a typed
' Completed event through a completion delegate created on first use. Get, Find and Update calls
' return an M2Common.DB_1_0 dataset, while Delete calls return nothing. Each parameter array is
' sent in declaration order, and each operation name string must equal its method name so the base
' class can find the SOAP metadata. Option Strict Off allows late binding and implicit narrowing,
' though every result cast here is an explicit CType.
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
        ''' Starts a ResolutionFind call without blocking. The nineteen filter values are packed
        ''' into the object array in the order the wrapped request expects, so any added, removed or
        ''' reordered parameter needs the array changed to match. userState is not sent to the
        ''' server; it only comes back in the completion event args so a handler can tell
        ''' overlapping calls apart.
        ''' </summary>
        Public Overloads Sub ResolutionFindAsync(ByVal TextFields As ResolutionFindTextFields, ByVal Text As String, ByVal Status As String, ByVal DateFields As ResolutionFindDateFields, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal Department As String, ByVal UserFields As ResolutionFindUserFields, ByVal User As String, ByVal Category As String, ByVal Project As String, ByVal FunctionalCategory As String, ByVal Meetings As String, ByVal MeetingStatus As String, ByVal Limit As Integer, ByVal DocType As String, ByVal MeetingGroup As String, ByVal Tags As String, ByVal VoteResult As String, ByVal userState As Object)
            ' The completion delegate is built once per client instance and reused by every later
            ' ResolutionFindAsync call, so all completions funnel through
            ' OnResolutionFindOperationCompleted.
            If (Me.ResolutionFindOperationCompleted Is Nothing) Then
                Me.ResolutionFindOperationCompleted = AddressOf Me.OnResolutionFindOperationCompleted
            End If
            ' InvokeAsync returns at once; when the reply or an error arrives, the stored delegate
            ' is called with an InvokeCompletedEventArgs. A non-null userState must be unique
            ' among calls still pending on this client, or the base class rejects the new call.
            Me.InvokeAsync("ResolutionFind", New Object() {TextFields, Text, Status, DateFields, DateFrom, DateTo, Department, UserFields, User, Category, Project, FunctionalCategory, Meetings, MeetingStatus, Limit, DocType, MeetingGroup, Tags, VoteResult}, Me.ResolutionFindOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's untyped completion callback into the typed
        ''' ResolutionFindCompleted event. It handles success, failure and cancellation alike by
        ''' forwarding all three states.
        ''' </summary>
        Private Sub OnResolutionFindOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing field, so with no subscribers the cast and the args
            ' allocation are skipped and the reply is simply dropped.
            If (Not (Me.ResolutionFindCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged, so handlers
                ' should check Error and Cancelled before reading the result.
                RaiseEvent ResolutionFindCompleted(Me, New ResolutionFindCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attribute fixes the SOAP action and the request and response namespaces. With
        ''' Literal use and Wrapped style, the four parameters travel as child elements of one
        ''' element named after the operation, matched by parameter name, so renaming a parameter
        ''' changes the XML sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionMeetingFind", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionMeetingFind(ByVal MeetingID As Integer, ByVal Status As String, ByVal MeetingStatus As String, ByVal MeetingGroup As String) As M2Common.DB_1_0
            ' Invoke blocks the calling thread until the reply arrives and throws on a SOAP fault
            ' or a transport failure. The string has to equal this method's name, because the base
            ' class looks up the serialization metadata by that name.
            Dim results() As Object = Me.Invoke("ResolutionMeetingFind", New Object() {MeetingID, Status, MeetingStatus, MeetingGroup})
            ' The return value is element 0 of the results array. A reply that is not a DB_1_0
            ' fails the cast with InvalidCastException, and a null result comes back as Nothing.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Begin half of the IAsyncResult pattern. callback runs when the call finishes, and
        ''' asyncState is carried on the returned IAsyncResult rather than sent to the server.
        ''' </summary>
        Public Function BeginResolutionMeetingFind(ByVal MeetingID As Integer, ByVal Status As String, ByVal MeetingStatus As String, ByVal MeetingGroup As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ResolutionMeetingFind", New Object() {MeetingID, Status, MeetingStatus, MeetingGroup}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult returned by BeginResolutionMeetingFind. It blocks if the
        ''' call is still running and rethrows any error the call produced.
        ''' </summary>
        Public Function EndResolutionMeetingFind(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so handlers of ResolutionMeetingFindCompleted cannot tell
        ''' overlapping calls made through this overload apart.
        ''' </summary>
        Public Overloads Sub ResolutionMeetingFindAsync(ByVal MeetingID As Integer, ByVal Status As String, ByVal MeetingStatus As String, ByVal MeetingGroup As String)
            Me.ResolutionMeetingFindAsync(MeetingID, Status, MeetingStatus, MeetingGroup, Nothing)
        End Sub
        
        Public Overloads Sub ResolutionMeetingFindAsync(ByVal MeetingID As Integer, ByVal Status As String, ByVal MeetingStatus As String, ByVal MeetingGroup As String, ByVal userState As Object)
            ' Same lazy setup as the other Async methods: one delegate per instance, created on
            ' the first call.
            If (Me.ResolutionMeetingFindOperationCompleted Is Nothing) Then
                Me.ResolutionMeetingFindOperationCompleted = AddressOf Me.OnResolutionMeetingFindOperationCompleted
            End If
            ' MeetingID, Status, MeetingStatus and MeetingGroup must stay in the same order as in
            ' the blocking ResolutionMeetingFind, since both send the same wrapped request.
            Me.InvokeAsync("ResolutionMeetingFind", New Object() {MeetingID, Status, MeetingStatus, MeetingGroup}, Me.ResolutionMeetingFindOperationCompleted, userState)
        End Sub
        
        Private Sub OnResolutionMeetingFindOperationCompleted(ByVal arg As Object)
            ' Skips the work when nothing is subscribed to ResolutionMeetingFindCompleted.
            If (Not (Me.ResolutionMeetingFindCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw Results array; the DB_1_0 sits at index 0, just
                ' as in the blocking call.
                RaiseEvent ResolutionMeetingFindCompleted(Me, New ResolutionMeetingFindCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation declares no return value, so the wrapper is a Sub and failures surface
        ''' only as exceptions. The ID is a Long here and is serialized as a long element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionCategoryDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ResolutionCategoryDelete(ByVal ResolutionCategoryID As Long)
            ' Invoke's results array is discarded, because a delete reply carries no data worth
            ' reading.
            Me.Invoke("ResolutionCategoryDelete", New Object() {ResolutionCategoryID})
        End Sub
        
        ''' <summary>
        ''' The caller's callback is passed straight to BeginInvoke; asyncState never leaves the
        ''' client.
        ''' </summary>
        Public Function BeginResolutionCategoryDelete(ByVal ResolutionCategoryID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ResolutionCategoryDelete", New Object() {ResolutionCategoryID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns nothing, but it is where an error from BeginResolutionCategoryDelete is
        ''' rethrown, so skipping it hides failures.
        ''' </summary>
        Public Sub EndResolutionCategoryDelete(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub ResolutionCategoryDeleteAsync(ByVal ResolutionCategoryID As Long)
            ' Nothing as userState means handlers see a null UserState for calls started through
            ' this overload.
            Me.ResolutionCategoryDeleteAsync(ResolutionCategoryID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate field is shared by every ResolutionCategoryDeleteAsync call on this
        ''' instance.
        ''' </summary>
        Public Overloads Sub ResolutionCategoryDeleteAsync(ByVal ResolutionCategoryID As Long, ByVal userState As Object)
            If (Me.ResolutionCategoryDeleteOperationCompleted Is Nothing) Then
                Me.ResolutionCategoryDeleteOperationCompleted = AddressOf Me.OnResolutionCategoryDeleteOperationCompleted
            End If
            ' The one-element array holds only the Long ID, matching the blocking
            ' ResolutionCategoryDelete.
            Me.InvokeAsync("ResolutionCategoryDelete", New Object() {ResolutionCategoryID}, Me.ResolutionCategoryDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnResolutionCategoryDeleteOperationCompleted(ByVal arg As Object)
            ' Avoids the cast when no handler is attached to ResolutionCategoryDeleteCompleted.
            If (Not (Me.ResolutionCategoryDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no return value, the plain AsyncCompletedEventArgs is used and
                ' invokeArgs.Results is not passed on; handlers get only the error, cancellation
                ' and state.
                RaiseEvent ResolutionCategoryDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The ID is an Integer here, unlike the Long that ResolutionCategoryDelete takes, so
        ''' callers holding a Long ID must narrow it to call this method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionCategoryGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionCategoryGet(ByVal ResolutionCategoryID As Integer) As M2Common.DB_1_0
            Dim results() As Object = Me.Invoke("ResolutionCategoryGet", New Object() {ResolutionCategoryID})
            ' Casts the single returned dataset; whether a missing category yields an empty
            ' dataset or a fault is decided by the server.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginResolutionCategoryGet(ByVal ResolutionCategoryID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ResolutionCategoryGet", New Object() {ResolutionCategoryID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Gives the same result as the blocking ResolutionCategoryGet once the call begun by
        ''' BeginResolutionCategoryGet has finished.
        ''' </summary>
        Public Function EndResolutionCategoryGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub ResolutionCategoryGetAsync(ByVal ResolutionCategoryID As Integer)
            Me.ResolutionCategoryGetAsync(ResolutionCategoryID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Integer ID goes into a one-element array; userState stays on the client.
        ''' </summary>
        Public Overloads Sub ResolutionCategoryGetAsync(ByVal ResolutionCategoryID As Integer, ByVal userState As Object)
            If (Me.ResolutionCategoryGetOperationCompleted Is Nothing) Then
                Me.ResolutionCategoryGetOperationCompleted = AddressOf Me.OnResolutionCategoryGetOperationCompleted
            End If
            Me.InvokeAsync("ResolutionCategoryGet", New Object() {ResolutionCategoryID}, Me.ResolutionCategoryGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnResolutionCategoryGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ResolutionCategoryGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results reaches ResolutionCategoryGetCompletedEventArgs unchanged, with the
                ' dataset at index 0.
                RaiseEvent ResolutionCategoryGetCompleted(Me, New ResolutionCategoryGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a whole DB_1_0 and gets one back. The returned dataset is a new object built by
        ''' deserialization, so callers wanting values set by the server must use the return value,
        ''' not ds.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionCategoryUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionCategoryUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' ds is serialized as it stands when Invoke runs; changes made to it afterwards are
            ' not sent.
            Dim results() As Object = Me.Invoke("ResolutionCategoryUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginResolutionCategoryUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ResolutionCategoryUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the dataset from the finished update, or rethrows the error from
        ''' BeginResolutionCategoryUpdate.
        ''' </summary>
        Public Function EndResolutionCategoryUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub ResolutionCategoryUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.ResolutionCategoryUpdateAsync(ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' For the async form, ds must not be changed until ResolutionCategoryUpdateCompleted
        ''' fires, since it may be serialized after this method returns.
        ''' </summary>
        Public Overloads Sub ResolutionCategoryUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.ResolutionCategoryUpdateOperationCompleted Is Nothing) Then
                Me.ResolutionCategoryUpdateOperationCompleted = AddressOf Me.OnResolutionCategoryUpdateOperationCompleted
            End If
            Me.InvokeAsync("ResolutionCategoryUpdate", New Object() {ds}, Me.ResolutionCategoryUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnResolutionCategoryUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.ResolutionCategoryUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The updated dataset travels in Results; a handler that keeps the old ds will not
                ' see any values the server changed.
                RaiseEvent ResolutionCategoryUpdateCompleted(Me, New ResolutionCategoryUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Save reason IDs are Integers throughout, for delete, get and update alike.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionSaveReasonDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ResolutionSaveReasonDelete(ByVal ResolutionSaveReasonID As Integer)
            ' No result is read; the call either completes or throws.
            Me.Invoke("ResolutionSaveReasonDelete", New Object() {ResolutionSaveReasonID})
        End Sub
        
        Public Function BeginResolutionSaveReasonDelete(ByVal ResolutionSaveReasonID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ResolutionSaveReasonDelete", New Object() {ResolutionSaveReasonID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any fault from the delete begun by BeginResolutionSaveReasonDelete.
        ''' </summary>
        Public Sub EndResolutionSaveReasonDelete(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub ResolutionSaveReasonDeleteAsync(ByVal ResolutionSaveReasonID As Integer)
            Me.ResolutionSaveReasonDeleteAsync(ResolutionSaveReasonID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate set-up as every other Async method in this class.
        ''' </summary>
        Public Overloads Sub ResolutionSaveReasonDeleteAsync(ByVal ResolutionSaveReasonID As Integer, ByVal userState As Object)
            If (Me.ResolutionSaveReasonDeleteOperationCompleted Is Nothing) Then
                Me.ResolutionSaveReasonDeleteOperationCompleted = AddressOf Me.OnResolutionSaveReasonDeleteOperationCompleted
            End If
            Me.InvokeAsync("ResolutionSaveReasonDelete", New Object() {ResolutionSaveReasonID}, Me.ResolutionSaveReasonDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnResolutionSaveReasonDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.ResolutionSaveReasonDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' AsyncCompletedEventArgs carries only Error, Cancelled and UserState, because the
                ' delete returns no data.
                RaiseEvent ResolutionSaveReasonDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up one save reason by ID and returns it inside a DB_1_0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionSaveReasonGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionSaveReasonGet(ByVal ResolutionSaveReasonID As Integer) As M2Common.DB_1_0
            Dim results() As Object = Me.Invoke("ResolutionSaveReasonGet", New Object() {ResolutionSaveReasonID})
            ' A reply of another type fails the cast here rather than later in the caller.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginResolutionSaveReasonGet(ByVal ResolutionSaveReasonID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ResolutionSaveReasonGet", New Object() {ResolutionSaveReasonID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with the IAsyncResult returned by BeginResolutionSaveReasonGet.
        ''' </summary>
        Public Function EndResolutionSaveReasonGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub ResolutionSaveReasonGetAsync(ByVal ResolutionSaveReasonID As Integer)
            Me.ResolutionSaveReasonGetAsync(ResolutionSaveReasonID, Nothing)
        End Sub
        
        ''' <summary>
        ''' One delegate is created per instance and shared by all save-reason-get calls.
        ''' </summary>
        Public Overloads Sub ResolutionSaveReasonGetAsync(ByVal ResolutionSaveReasonID As Integer, ByVal userState As Object)
            If (Me.ResolutionSaveReasonGetOperationCompleted Is Nothing) Then
                Me.ResolutionSaveReasonGetOperationCompleted = AddressOf Me.OnResolutionSaveReasonGetOperationCompleted
            End If
            Me.InvokeAsync("ResolutionSaveReasonGet", New Object() {ResolutionSaveReasonID}, Me.ResolutionSaveReasonGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnResolutionSaveReasonGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ResolutionSaveReasonGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args get the untouched Results array, so the dataset sits at index 0.
                RaiseEvent ResolutionSaveReasonGetCompleted(Me, New ResolutionSaveReasonGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Round-trips a DB_1_0 holding save reason data; the reply replaces rather than modifies
        ''' the ds passed in.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionSaveReasonUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionSaveReasonUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            Dim results() As Object = Me.Invoke("ResolutionSaveReasonUpdate", New Object() {ds})
            ' Element 0 is the server's version of the dataset after the update.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginResolutionSaveReasonUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ResolutionSaveReasonUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndResolutionSaveReasonUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub ResolutionSaveReasonUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.ResolutionSaveReasonUpdateAsync(ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' ds should not be touched until ResolutionSaveReasonUpdateCompleted fires.
        ''' </summary>
        Public Overloads Sub ResolutionSaveReasonUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.ResolutionSaveReasonUpdateOperationCompleted Is Nothing) Then
                Me.ResolutionSaveReasonUpdateOperationCompleted = AddressOf Me.OnResolutionSaveReasonUpdateOperationCompleted
            End If
            Me.InvokeAsync("ResolutionSaveReasonUpdate", New Object() {ds}, Me.ResolutionSaveReasonUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnResolutionSaveReasonUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.ResolutionSaveReasonUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is forwarded too, so a failed update still raises the event and the
                ' handler must check it.
                RaiseEvent ResolutionSaveReasonUpdateCompleted(Me, New ResolutionSaveReasonUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Deletes one saved view by its Integer ID; no data comes back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/SavedViewDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SavedViewDelete(ByVal SavedViewID As Integer)
            ' Any server fault becomes an exception thrown on the calling thread.
            Me.Invoke("SavedViewDelete", New Object() {SavedViewID})
        End Sub
        
        Public Function BeginSavedViewDelete(ByVal SavedViewID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SavedViewDelete", New Object() {SavedViewID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be called with the IAsyncResult returned by BeginSavedViewDelete to learn whether
        ''' the delete failed.
        ''' </summary>
        Public Sub EndSavedViewDelete(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub SavedViewDeleteAsync(ByVal SavedViewID As Integer)
            Me.SavedViewDeleteAsync(SavedViewID, Nothing)
        End Sub
        
        ''' <summary>
        ''' A non-null userState must not be reused while a previous call with the same state is
        ''' still pending.
        ''' </summary>
        Public Overloads Sub SavedViewDeleteAsync(ByVal SavedViewID As Integer, ByVal userState As Object)
            If (Me.SavedViewDeleteOperationCompleted Is Nothing) Then
                Me.SavedViewDeleteOperationCompleted = AddressOf Me.OnSavedViewDeleteOperationCompleted
            End If
            Me.InvokeAsync("SavedViewDelete", New Object() {SavedViewID}, Me.SavedViewDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnSavedViewDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.SavedViewDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only status is reported, through plain AsyncCompletedEventArgs.
                RaiseEvent SavedViewDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the saved view's data wrapped in a DB_1_0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/SavedViewGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SavedViewGet(ByVal SavedViewID As Integer) As M2Common.DB_1_0
            Dim results() As Object = Me.Invoke("SavedViewGet", New Object() {SavedViewID})
            ' A null result passes through the cast as Nothing, so callers should test for it.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginSavedViewGet(ByVal SavedViewID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SavedViewGet", New Object() {SavedViewID}, callback, asyncState)
        End Function
        
        Public Function EndSavedViewGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub SavedViewGetAsync(ByVal SavedViewID As Integer)
            Me.SavedViewGetAsync(SavedViewID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares the same one-time delegate set-up as the other Async methods.
        ''' </summary>
        Public Overloads Sub SavedViewGetAsync(ByVal SavedViewID As Integer, ByVal userState As Object)
            If (Me.SavedViewGetOperationCompleted Is Nothing) Then
                Me.SavedViewGetOperationCompleted = AddressOf Me.OnSavedViewGetOperationCompleted
            End If
            Me.InvokeAsync("SavedViewGet", New Object() {SavedViewID}, Me.SavedViewGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnSavedViewGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.SavedViewGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' SavedViewGetCompletedEventArgs gets the whole Results array, with the dataset at
                ' index 0.
                RaiseEvent SavedViewGetCompleted(Me, New SavedViewGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the saved view dataset and returns the server's copy; use the return value
        ''' afterwards.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/SavedViewUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SavedViewUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            Dim results() As Object = Me.Invoke("SavedViewUpdate", New Object() {ds})
            ' The cast succeeds only when the reply deserializes to DB_1_0.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginSavedViewUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SavedViewUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndSavedViewUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub SavedViewUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.SavedViewUpdateAsync(ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' ds belongs to the pending call until SavedViewUpdateCompleted fires.
        ''' </summary>
        Public Overloads Sub SavedViewUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.SavedViewUpdateOperationCompleted Is Nothing) Then
                Me.SavedViewUpdateOperationCompleted = AddressOf Me.OnSavedViewUpdateOperationCompleted
            End If
            Me.InvokeAsync("SavedViewUpdate", New Object() {ds}, Me.SavedViewUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnSavedViewUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.SavedViewUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the updated dataset from the args, not from the ds they passed in.
                RaiseEvent SavedViewUpdateCompleted(Me, New SavedViewUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetFileDataIfNewerThan is a Date, a value type, so passing Nothing from VB sends
        ''' Date.MinValue instead of leaving the element out. The two CSV arguments are sent as raw
        ''' strings, with no splitting or checking on the client.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/SnapshotGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SnapshotGet(ByVal SnapshotID As Long, ByVal AgendaID As Integer, ByVal MinutesID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal AttachmentIDCSV As String, ByVal CommunicationIDCSV As String) As M2Common.DB_1_0
            ' The six values are sent in this exact order and under these parameter names;
            ' SnapshotID is a Long while AgendaID and MinutesID are Integers.
            Dim results() As Object = Me.Invoke("SnapshotGet", New Object() {SnapshotID, AgendaID, MinutesID, GetFileDataIfNewerThan, AttachmentIDCSV, CommunicationIDCSV})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginSnapshotGet(ByVal SnapshotID As Long, ByVal AgendaID As Integer, ByVal MinutesID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal AttachmentIDCSV As String, ByVal CommunicationIDCSV As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must match the blocking SnapshotGet exactly, since both build the
            ' same request.
            Return Me.BeginInvoke("SnapshotGet", New Object() {SnapshotID, AgendaID, MinutesID, GetFileDataIfNewerThan, AttachmentIDCSV, CommunicationIDCSV}, callback, asyncState)
        End Function
        
        Public Function EndSnapshotGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the snapshot dataset, or rethrows any failure from BeginSnapshotGet.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub SnapshotGetAsync(ByVal SnapshotID As Long, ByVal AgendaID As Integer, ByVal MinutesID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal AttachmentIDCSV As String, ByVal CommunicationIDCSV As String)
            ' Forwards all six snapshot arguments unchanged, with Nothing as userState.
            Me.SnapshotGetAsync(SnapshotID, AgendaID, MinutesID, GetFileDataIfNewerThan, AttachmentIDCSV, CommunicationIDCSV, Nothing)
        End Sub
        
        ''' <summary>
        ''' All six snapshot arguments are captured in the array before InvokeAsync returns;
        ''' userState stays on the client.
        ''' </summary>
        Public Overloads Sub SnapshotGetAsync(ByVal SnapshotID As Long, ByVal AgendaID As Integer, ByVal MinutesID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal AttachmentIDCSV As String, ByVal CommunicationIDCSV As String, ByVal userState As Object)
            If (Me.SnapshotGetOperationCompleted Is Nothing) Then
                Me.SnapshotGetOperationCompleted = AddressOf Me.OnSnapshotGetOperationCompleted
            End If
            Me.InvokeAsync("SnapshotGet", New Object() {SnapshotID, AgendaID, MinutesID, GetFileDataIfNewerThan, AttachmentIDCSV, CommunicationIDCSV}, Me.SnapshotGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnSnapshotGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.SnapshotGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' SnapshotGetCompletedEventArgs receives the raw Results, with the snapshot
                ' dataset at index 0.
                RaiseEvent SnapshotGetCompleted(Me, New SnapshotGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends speaker sign-up data as a DB_1_0 and blocks the calling thread until the server
        ''' replies.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/SpeakerSignupUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SpeakerSignupUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' Serialization uses the wrapped literal form set by the attribute above, with ds as
            ' the only child element.
            Dim results() As Object = Me.Invoke("SpeakerSignupUpdate", New Object() {ds})
            ' Returns the server's dataset from results(0); a reply of another type throws
            ' InvalidCastException.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
    End Class
    
End Namespace
