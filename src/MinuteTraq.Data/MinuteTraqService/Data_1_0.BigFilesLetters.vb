' Client-side SOAP proxy calls for legal notice types, legislative file types, letters and big
' file transfers, each forwarding its arguments to a web service operation through the inherited
' SoapHttpClientProtocol machinery. Most operations here appear in four forms: a blocking call, a
' Begin/End pair built on IAsyncResult, and an event-based Async overload pair whose completion
' goes through a private On...OperationCompleted handler that raises a ...Completed event. The
' blocking method carries the SOAP attribute that fixes the action and namespaces, and the Begin
' and Async forms pass that method's name as a string so the library reuses its attribute and
' parameter list. Results come back as M2Common.DB_1_0 taken from the first slot of the response
' array, while the delete operations return nothing. The completion delegates and events used here
' are instance members of this partial class, shared by every call of the same operation on one
' proxy.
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
        ''' Passes Nothing as the user state, so a completion handler cannot tell overlapping
        ''' LegalNoticeTypeGet calls apart by UserState, and the call cannot be singled out later
        ''' with CancelAsync.
        ''' </summary>
        Public Overloads Sub LegalNoticeTypeGetAsync(ByVal LegalNoticeTypeID As Integer)
            Me.LegalNoticeTypeGetAsync(LegalNoticeTypeID, Nothing)
        End Sub
        
        Public Overloads Sub LegalNoticeTypeGetAsync(ByVal LegalNoticeTypeID As Integer, ByVal userState As Object)
            ' The completion delegate is created lazily on the first call and then kept on the
            ' instance, so later calls of this operation reuse the same SendOrPostCallback instead
            ' of allocating a new one.
            If (Me.LegalNoticeTypeGetOperationCompleted Is Nothing) Then
                Me.LegalNoticeTypeGetOperationCompleted = AddressOf Me.OnLegalNoticeTypeGetOperationCompleted
            End If
            ' The library uses the name string to find the web method's SOAP attribute and
            ' parameter list on this class, so it must stay identical to that method's name. The
            ' array must follow that method's parameter order. The call returns at once, and the
            ' callback is later posted to the synchronization context that was current when this
            ' line ran, for example a UI thread.
            Me.InvokeAsync("LegalNoticeTypeGet", New Object() {LegalNoticeTypeID}, Me.LegalNoticeTypeGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the posted context once the request has finished. InvokeAsync always hands its
        ''' callback an InvokeCompletedEventArgs, which is why the unchecked CType below holds.
        ''' </summary>
        Private Sub OnLegalNoticeTypeGetOperationCompleted(ByVal arg As Object)
            ' Tests the event's hidden backing field, which VB names after the event with Event
            ' appended, so no args object is built when nobody has subscribed. In that case the
            ' outcome, including any error, is dropped without notice.
            If (Not (Me.LegalNoticeTypeGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. Handlers should
                ' look at Error and Cancelled before using the result, because on failure the
                ' library supplies no result array.
                RaiseEvent LegalNoticeTypeGetCompleted(Me, New LegalNoticeTypeGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped binding: the request body is one element named after the
        ''' operation, holding one child element per parameter in declaration order. The action and
        ''' both namespaces must agree with what the service expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/LegalNoticeTypeUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LegalNoticeTypeUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' Invoke blocks the calling thread until the response arrives. A SOAP fault is raised
            ' as a SoapException and a transport failure as a WebException, so no result array is
            ' returned in those cases.
            Dim results() As Object = Me.Invoke("LegalNoticeTypeUpdate", New Object() {ds})
            ' The operation's return value is the first element of the result array. If that
            ' element is Nothing, CType yields Nothing and the method returns Nothing instead of
            ' failing.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback runs on a background thread when
        ''' the call ends, not on the caller's synchronization context, and asyncState comes back
        ''' through IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginLegalNoticeTypeUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LegalNoticeTypeUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult that BeginLegalNoticeTypeUpdate returned on this proxy. It
        ''' blocks while the call is still running and rethrows any error the request hit, so
        ''' failures surface here rather than in the callback.
        ''' </summary>
        Public Function EndLegalNoticeTypeUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Forwards to the two-argument overload with no user state.
        ''' </summary>
        Public Overloads Sub LegalNoticeTypeUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.LegalNoticeTypeUpdateAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub LegalNoticeTypeUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' Same lazy, once-per-instance delegate setup as the other Async methods. The field is
            ' tied to this operation only.
            If (Me.LegalNoticeTypeUpdateOperationCompleted Is Nothing) Then
                Me.LegalNoticeTypeUpdateOperationCompleted = AddressOf Me.OnLegalNoticeTypeUpdateOperationCompleted
            End If
            ' The ds reference goes into the parameter array as is, and the request is serialized
            ' from it by the library.
            Me.InvokeAsync("LegalNoticeTypeUpdate", New Object() {ds}, Me.LegalNoticeTypeUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnLegalNoticeTypeUpdateOperationCompleted(ByVal arg As Object)
            ' No subscriber means the returned DB_1_0 and any error are discarded.
            If (Not (Me.LegalNoticeTypeUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the raw Results array so handlers can reach the returned
                ' DB_1_0 together with the error and cancellation flags.
                RaiseEvent LegalNoticeTypeUpdateCompleted(Me, New LegalNoticeTypeUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Delete has no return value. Callers learn of a failure only through the exception that
        ''' Invoke raises.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/LegiFileTypeDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub LegiFileTypeDelete(ByVal LegiFileTypeID As Integer)
            ' The returned array is ignored because this operation has no output.
            Me.Invoke("LegiFileTypeDelete", New Object() {LegiFileTypeID})
        End Sub
        
        Public Function BeginLegiFileTypeDelete(ByVal LegiFileTypeID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The integer ID is boxed into the parameter array. Later changes to the caller's
            ' variable cannot affect the pending call.
            Return Me.BeginInvoke("LegiFileTypeDelete", New Object() {LegiFileTypeID}, callback, asyncState)
        End Function
        
        Public Sub EndLegiFileTypeDelete(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke is still required even though nothing is returned, because a failed delete
            ' surfaces here as an exception.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub LegiFileTypeDeleteAsync(ByVal LegiFileTypeID As Integer)
            ' Shortcut with no user state; see the two-argument overload.
            Me.LegiFileTypeDeleteAsync(LegiFileTypeID, Nothing)
        End Sub
        
        Public Overloads Sub LegiFileTypeDeleteAsync(ByVal LegiFileTypeID As Integer, ByVal userState As Object)
            ' Lazily binds the private completion handler the first time an async delete is
            ' started on this instance.
            If (Me.LegiFileTypeDeleteOperationCompleted Is Nothing) Then
                Me.LegiFileTypeDeleteOperationCompleted = AddressOf Me.OnLegiFileTypeDeleteOperationCompleted
            End If
            ' Returns before the delete has run. Completion is reported only through the
            ' LegiFileTypeDeleteCompleted event.
            Me.InvokeAsync("LegiFileTypeDelete", New Object() {LegiFileTypeID}, Me.LegiFileTypeDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnLegiFileTypeDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.LegiFileTypeDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Delete operations raise the plain AsyncCompletedEventArgs because there is no
                ' result to expose. Only Error, Cancelled and UserState carry information.
                RaiseEvent LegiFileTypeDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped style worked through: LegiFileTypeGet(7) sends a LegiFileTypeGet element whose
        ''' single child LegiFileTypeID holds 7.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/LegiFileTypeGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LegiFileTypeGet(ByVal LegiFileTypeID As Integer) As M2Common.DB_1_0
            Dim results() As Object = Me.Invoke("LegiFileTypeGet", New Object() {LegiFileTypeID})
            ' The service's DB_1_0 reply is deserialized from the response, so the object returned
            ' here is new on every call.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginLegiFileTypeGet(ByVal LegiFileTypeID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pairs with EndLegiFileTypeGet. Every Begin call should be matched by exactly one End
            ' call with its IAsyncResult.
            Return Me.BeginInvoke("LegiFileTypeGet", New Object() {LegiFileTypeID}, callback, asyncState)
        End Function
        
        Public Function EndLegiFileTypeGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Blocks if the request is still in flight and rethrows its error, so callers should
            ' call this from the callback or after the wait handle signals.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub LegiFileTypeGetAsync(ByVal LegiFileTypeID As Integer)
            Me.LegiFileTypeGetAsync(LegiFileTypeID, Nothing)
        End Sub
        
        Public Overloads Sub LegiFileTypeGetAsync(ByVal LegiFileTypeID As Integer, ByVal userState As Object)
            ' Created once per proxy instance and reused for every later LegiFileTypeGetAsync
            ' call.
            If (Me.LegiFileTypeGetOperationCompleted Is Nothing) Then
                Me.LegiFileTypeGetOperationCompleted = AddressOf Me.OnLegiFileTypeGetOperationCompleted
            End If
            ' The name string has to match the blocking method's name exactly, because the library
            ' resolves the SOAP attribute through it.
            Me.InvokeAsync("LegiFileTypeGet", New Object() {LegiFileTypeID}, Me.LegiFileTypeGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnLegiFileTypeGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.LegiFileTypeGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed completion args carry the raw Results array so handlers can reach the
                ' returned DB_1_0 alongside Error and Cancelled.
                RaiseEvent LegiFileTypeGetCompleted(Me, New LegiFileTypeGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two parameters become two sibling elements, ds then ReformatDocuments. The DB_1_0 that
        ''' comes back is the service's reply, not the ds object passed in, so callers should keep
        ''' using the returned set.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/LegiFileTypeUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LegiFileTypeUpdate(ByVal ds As M2Common.DB_1_0, ByVal ReformatDocuments As Boolean) As M2Common.DB_1_0
            ' The array order mirrors the parameter list, ds first and ReformatDocuments second.
            ' Swapping them would misalign the values with the element names the serializer
            ' writes.
            Dim results() As Object = Me.Invoke("LegiFileTypeUpdate", New Object() {ds, ReformatDocuments})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginLegiFileTypeUpdate(ByVal ds As M2Common.DB_1_0, ByVal ReformatDocuments As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-element array, in the same order, as the blocking call.
            Return Me.BeginInvoke("LegiFileTypeUpdate", New Object() {ds, ReformatDocuments}, callback, asyncState)
        End Function
        
        Public Function EndLegiFileTypeUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result is read from slot zero, exactly as in the blocking LegiFileTypeUpdate.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub LegiFileTypeUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal ReformatDocuments As Boolean)
            ' The Boolean flag is passed through unchanged, and the user state defaults to
            ' Nothing.
            Me.LegiFileTypeUpdateAsync(ds, ReformatDocuments, Nothing)
        End Sub
        
        Public Overloads Sub LegiFileTypeUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal ReformatDocuments As Boolean, ByVal userState As Object)
            If (Me.LegiFileTypeUpdateOperationCompleted Is Nothing) Then
                Me.LegiFileTypeUpdateOperationCompleted = AddressOf Me.OnLegiFileTypeUpdateOperationCompleted
            End If
            ' ReformatDocuments is boxed here when the call starts, so the flag's value is fixed
            ' for this request.
            Me.InvokeAsync("LegiFileTypeUpdate", New Object() {ds, ReformatDocuments}, Me.LegiFileTypeUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnLegiFileTypeUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.LegiFileTypeUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the updated DB_1_0 through the typed args. If none are
                ' attached, the reply is lost.
                RaiseEvent LegiFileTypeUpdateCompleted(Me, New LegiFileTypeUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' LetterID is a Long, while the type IDs above are Integer. The declared type decides the
        ''' XML schema type written for the element, so it has to match the service's parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/LetterDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub LetterDelete(ByVal LetterID As Long)
            ' The response has no payload, so the result array is not used.
            Me.Invoke("LetterDelete", New Object() {LetterID})
        End Sub
        
        Public Function BeginLetterDelete(ByVal LetterID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Long is boxed as a Long in the array. Converting it to Integer here would change
            ' the serialized type.
            Return Me.BeginInvoke("LetterDelete", New Object() {LetterID}, callback, asyncState)
        End Function
        
        Public Sub EndLetterDelete(ByVal asyncResult As System.IAsyncResult)
            ' Completes the delete and rethrows any failure from the request.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub LetterDeleteAsync(ByVal LetterID As Long)
            ' Delegates with a Nothing user state.
            Me.LetterDeleteAsync(LetterID, Nothing)
        End Sub
        
        Public Overloads Sub LetterDeleteAsync(ByVal LetterID As Long, ByVal userState As Object)
            ' One delegate per instance serves every LetterDeleteAsync call.
            If (Me.LetterDeleteOperationCompleted Is Nothing) Then
                Me.LetterDeleteOperationCompleted = AddressOf Me.OnLetterDeleteOperationCompleted
            End If
            ' The request is queued asynchronously, and its completion is posted back to the
            ' captured synchronization context.
            Me.InvokeAsync("LetterDelete", New Object() {LetterID}, Me.LetterDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnLetterDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.LetterDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Letter deletion reports only error, cancellation and user state, since the
                ' operation returns nothing.
                RaiseEvent LetterDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three IDs travel as three child elements in this order. LetterGet(12, 3, 5) sends
        ''' LetterID 12, MinutesID 3 and MeetingID 5.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/LetterGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LetterGet(ByVal LetterID As Long, ByVal MinutesID As Integer, ByVal MeetingID As Integer) As M2Common.DB_1_0
            ' The array order must match the parameter list, because the serializer pairs values
            ' with element names by position.
            Dim results() As Object = Me.Invoke("LetterGet", New Object() {LetterID, MinutesID, MeetingID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginLetterGet(ByVal LetterID As Long, ByVal MinutesID As Integer, ByVal MeetingID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same positional array as the blocking call, plus the standard callback and state
            ' arguments.
            Return Me.BeginInvoke("LetterGet", New Object() {LetterID, MinutesID, MeetingID}, callback, asyncState)
        End Function
        
        Public Function EndLetterGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts slot zero to DB_1_0. A Nothing element comes back as Nothing.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub LetterGetAsync(ByVal LetterID As Long, ByVal MinutesID As Integer, ByVal MeetingID As Integer)
            ' Forwards all three IDs and no user state.
            Me.LetterGetAsync(LetterID, MinutesID, MeetingID, Nothing)
        End Sub
        
        Public Overloads Sub LetterGetAsync(ByVal LetterID As Long, ByVal MinutesID As Integer, ByVal MeetingID As Integer, ByVal userState As Object)
            If (Me.LetterGetOperationCompleted Is Nothing) Then
                ' Binds the completion handler once and reuses it afterwards.
                Me.LetterGetOperationCompleted = AddressOf Me.OnLetterGetOperationCompleted
            End If
            ' All three IDs are boxed into the array when the call starts.
            Me.InvokeAsync("LetterGet", New Object() {LetterID, MinutesID, MeetingID}, Me.LetterGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnLetterGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.LetterGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get the letter data through the typed args only when Error is Nothing
                ' and Cancelled is False.
                RaiseEvent LetterGetCompleted(Me, New LetterGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a whole DB_1_0 and receives a DB_1_0 back, following the same shape as
        ''' LegalNoticeTypeUpdate.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/LetterUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LetterUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' Blocks until the service answers. Faults surface as exceptions rather than as a
            ' Nothing result.
            Dim results() As Object = Me.Invoke("LetterUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginLetterUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form. Its completion must be collected with EndLetterUpdate.
            Return Me.BeginInvoke("LetterUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndLetterUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the service's reply set from slot zero.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub LetterUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Nothing is used as the user state.
            Me.LetterUpdateAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub LetterUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.LetterUpdateOperationCompleted Is Nothing) Then
                ' Lazy creation means the handler is bound only after the first asynchronous
                ' update on this instance.
                Me.LetterUpdateOperationCompleted = AddressOf Me.OnLetterUpdateOperationCompleted
            End If
            ' The ds reference is handed to the library, which serializes it for the asynchronous
            ' request.
            Me.InvokeAsync("LetterUpdate", New Object() {ds}, Me.LetterUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnLetterUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.LetterUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the context captured when LetterUpdateAsync was called.
                RaiseEvent LetterUpdateCompleted(Me, New LetterUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' BigFileGetUploadInfo, BigFileDelete and BigFileGetDownloadInfo take the same FileType
        ''' and ID pair, Integer then Long, and send it in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/BigFileGetUploadInfo", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BigFileGetUploadInfo(ByVal FileType As Integer, ByVal ID As Long) As M2Common.DB_1_0
            ' FileType and ID are boxed into a two-element array, in the same order as the
            ' parameters.
            Dim results() As Object = Me.Invoke("BigFileGetUploadInfo", New Object() {FileType, ID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginBigFileGetUploadInfo(ByVal FileType As Integer, ByVal ID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same pair and order as the blocking call.
            Return Me.BeginInvoke("BigFileGetUploadInfo", New Object() {FileType, ID}, callback, asyncState)
        End Function
        
        Public Function EndBigFileGetUploadInfo(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the reply from slot zero, as in every other End method here.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub BigFileGetUploadInfoAsync(ByVal FileType As Integer, ByVal ID As Long)
            ' Forwards FileType and ID with a Nothing user state.
            Me.BigFileGetUploadInfoAsync(FileType, ID, Nothing)
        End Sub
        
        Public Overloads Sub BigFileGetUploadInfoAsync(ByVal FileType As Integer, ByVal ID As Long, ByVal userState As Object)
            If (Me.BigFileGetUploadInfoOperationCompleted Is Nothing) Then
                ' One delegate per instance for this operation.
                Me.BigFileGetUploadInfoOperationCompleted = AddressOf Me.OnBigFileGetUploadInfoOperationCompleted
            End If
            ' The operation name string has to stay identical to the blocking method's name.
            Me.InvokeAsync("BigFileGetUploadInfo", New Object() {FileType, ID}, Me.BigFileGetUploadInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnBigFileGetUploadInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.BigFileGetUploadInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args expose the upload information returned in Results.
                RaiseEvent BigFileGetUploadInfoCompleted(Me, New BigFileGetUploadInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the item addressed by the FileType and ID pair. There is no return value, so
        ''' only an exception signals failure.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/BigFileDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub BigFileDelete(ByVal FileType As Integer, ByVal ID As Long)
            ' The result array is ignored.
            Me.Invoke("BigFileDelete", New Object() {FileType, ID})
        End Sub
        
        Public Function BeginBigFileDelete(ByVal FileType As Integer, ByVal ID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete without waiting for it.
            Return Me.BeginInvoke("BigFileDelete", New Object() {FileType, ID}, callback, asyncState)
        End Function
        
        Public Sub EndBigFileDelete(ByVal asyncResult As System.IAsyncResult)
            ' Rethrows any failure of the delete started by BeginBigFileDelete.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub BigFileDeleteAsync(ByVal FileType As Integer, ByVal ID As Long)
            ' Convenience overload with no user state.
            Me.BigFileDeleteAsync(FileType, ID, Nothing)
        End Sub
        
        Public Overloads Sub BigFileDeleteAsync(ByVal FileType As Integer, ByVal ID As Long, ByVal userState As Object)
            If (Me.BigFileDeleteOperationCompleted Is Nothing) Then
                ' Binds the completion handler on first use.
                Me.BigFileDeleteOperationCompleted = AddressOf Me.OnBigFileDeleteOperationCompleted
            End If
            ' Same two-element array as the blocking delete.
            Me.InvokeAsync("BigFileDelete", New Object() {FileType, ID}, Me.BigFileDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnBigFileDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.BigFileDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' There is no result, so the plain AsyncCompletedEventArgs is used.
                RaiseEvent BigFileDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other big file calls it takes no FileType or ID. Everything the service needs
        ''' travels inside ds, and the DB_1_0 it returns is the service's reply set.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/BigFileAppend", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BigFileAppend(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' Each call is a separate blocking round trip, so repeated appends run one after
            ' another on the calling thread.
            Dim results() As Object = Me.Invoke("BigFileAppend", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginBigFileAppend(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking append. Pair it with EndBigFileAppend.
            Return Me.BeginInvoke("BigFileAppend", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndBigFileAppend(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Slot zero holds the reply set. It is Nothing if the service sent no value.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub BigFileAppendAsync(ByVal ds As M2Common.DB_1_0)
            ' Forwards ds with a Nothing user state.
            Me.BigFileAppendAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub BigFileAppendAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.BigFileAppendOperationCompleted Is Nothing) Then
                ' The delegate is created once per instance and reused.
                Me.BigFileAppendOperationCompleted = AddressOf Me.OnBigFileAppendOperationCompleted
            End If
            ' Several appends started this way are independent requests. The library does not
            ' order their completions for the caller.
            Me.InvokeAsync("BigFileAppend", New Object() {ds}, Me.BigFileAppendOperationCompleted, userState)
        End Sub
        
        Private Sub OnBigFileAppendOperationCompleted(ByVal arg As Object)
            If (Not (Me.BigFileAppendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply set reaches handlers through the typed args.
                RaiseEvent BigFileAppendCompleted(Me, New BigFileAppendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string is split over two lines with &amp;. The joined constant must equal the
        ''' operation's action exactly, so a stray character at the break would change it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/BigFileGetDownloadInfoFromI" & _
            "DList", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BigFileGetDownloadInfoFromIDList(ByVal FileType As Integer, ByVal IDs As String) As M2Common.DB_1_0
            ' IDs is sent as one string element. This proxy does not check its contents, so
            ' whatever text the caller supplies, including an empty string, reaches the service
            ' unchanged.
            Dim results() As Object = Me.Invoke("BigFileGetDownloadInfoFromIDList", New Object() {FileType, IDs})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginBigFileGetDownloadInfoFromIDList(ByVal FileType As Integer, ByVal IDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same FileType and IDs array as the blocking call.
            Return Me.BeginInvoke("BigFileGetDownloadInfoFromIDList", New Object() {FileType, IDs}, callback, asyncState)
        End Function
        
        Public Function EndBigFileGetDownloadInfoFromIDList(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the download information set from slot zero.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub BigFileGetDownloadInfoFromIDListAsync(ByVal FileType As Integer, ByVal IDs As String)
            ' No user state is attached.
            Me.BigFileGetDownloadInfoFromIDListAsync(FileType, IDs, Nothing)
        End Sub
        
        Public Overloads Sub BigFileGetDownloadInfoFromIDListAsync(ByVal FileType As Integer, ByVal IDs As String, ByVal userState As Object)
            If (Me.BigFileGetDownloadInfoFromIDListOperationCompleted Is Nothing) Then
                ' Lazy, once-per-instance binding of the completion handler.
                Me.BigFileGetDownloadInfoFromIDListOperationCompleted = AddressOf Me.OnBigFileGetDownloadInfoFromIDListOperationCompleted
            End If
            ' The long operation name must match in this string and in the blocking method's name,
            ' or the library cannot resolve the call.
            Me.InvokeAsync("BigFileGetDownloadInfoFromIDList", New Object() {FileType, IDs}, Me.BigFileGetDownloadInfoFromIDListOperationCompleted, userState)
        End Sub
        
        Private Sub OnBigFileGetDownloadInfoFromIDListOperationCompleted(ByVal arg As Object)
            If (Not (Me.BigFileGetDownloadInfoFromIDListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the returned set through the typed args after checking Error.
                RaiseEvent BigFileGetDownloadInfoFromIDListCompleted(Me, New BigFileGetDownloadInfoFromIDListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-item counterpart of BigFileGetDownloadInfoFromIDList. It takes one Long ID
        ''' instead of a string of IDs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/BigFileGetDownloadInfo", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BigFileGetDownloadInfo(ByVal FileType As Integer, ByVal ID As Long) As M2Common.DB_1_0
            ' Blocks for the round trip and raises on faults.
            Dim results() As Object = Me.Invoke("BigFileGetDownloadInfo", New Object() {FileType, ID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginBigFileGetDownloadInfo(ByVal FileType As Integer, ByVal ID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the lookup without blocking.
            Return Me.BeginInvoke("BigFileGetDownloadInfo", New Object() {FileType, ID}, callback, asyncState)
        End Function
        
        Public Function EndBigFileGetDownloadInfo(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Must be given the IAsyncResult from BeginBigFileGetDownloadInfo. It rethrows any
            ' failure.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub BigFileGetDownloadInfoAsync(ByVal FileType As Integer, ByVal ID As Long)
            ' Forwards FileType and ID with no user state.
            Me.BigFileGetDownloadInfoAsync(FileType, ID, Nothing)
        End Sub
        
        Public Overloads Sub BigFileGetDownloadInfoAsync(ByVal FileType As Integer, ByVal ID As Long, ByVal userState As Object)
            If (Me.BigFileGetDownloadInfoOperationCompleted Is Nothing) Then
                ' Binds the private handler only on the first asynchronous call.
                Me.BigFileGetDownloadInfoOperationCompleted = AddressOf Me.OnBigFileGetDownloadInfoOperationCompleted
            End If
            ' The callback is posted to the synchronization context captured here.
            Me.InvokeAsync("BigFileGetDownloadInfo", New Object() {FileType, ID}, Me.BigFileGetDownloadInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnBigFileGetDownloadInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.BigFileGetDownloadInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As in every handler here, the event fires only if a subscriber exists, and
                ' otherwise the result is discarded.
                RaiseEvent BigFileGetDownloadInfoCompleted(Me, New BigFileGetDownloadInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
