' Wraps remote SOAP operations on document types, functional categories, email and legal notices
' so that callers can run each one like an ordinary method. Each operation comes in up to three
' calling styles, and all of them pass through the inherited SoapHttpClientProtocol: a blocking
' call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based pair
' through InvokeAsync, whose completion handler raises a matching Completed event. Record data
' travels in both directions as M2Common.DB_1_0 objects, while the delete operations and EmailSend
' return nothing. The only state the methods share is one completion delegate per operation,
' created on first asynchronous use, stored in a field and reused on every later call.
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
        ''' Runs when an asynchronous DocumentTypeGet call finishes. InvokeAsync posts it through
        ''' the synchronization context captured when the call started, so in a Windows Forms or WPF
        ''' caller the handler runs on the thread that started the call.
        ''' </summary>
        Private Sub OnDocumentTypeGetOperationCompleted(ByVal arg As Object)
            ' The backing field of the DocumentTypeGetCompleted event is Nothing while no handler
            ' is attached. In that case no event arguments are built and the result is simply
            ' dropped, so callers must subscribe before starting the call.
            If (Not (Me.DocumentTypeGetCompletedEvent) Is Nothing) Then
                ' The argument is typed Object because the completion delegate takes a single
                ' Object parameter; the base class passes an InvokeCompletedEventArgs here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed on unchanged. When Error is
                ' set or Cancelled is True, the results hold no usable record, so handlers should
                ' check those two first.
                RaiseEvent DocumentTypeGetCompleted(Me, New DocumentTypeGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/DocumentTypeUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DocumentTypeUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' Invoke serializes the array into a wrapped, literal SOAP body and blocks until the
            ' response arrives. A SOAP fault or a transport failure surfaces here as an exception,
            ' not as a return value. Values are matched to the operation's parameters by position,
            ' so the array must follow this method's parameter order.
            Dim results() As Object = Me.Invoke("DocumentTypeUpdate", New Object() {ds})
            ' The results array holds one entry per returned value, so index 0 is the function's
            ' return. If the response carries a nil element, index 0 is Nothing, and CType then
            ' yields Nothing rather than throwing.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginDocumentTypeUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke starts the same request and returns at once. The callback runs on
            ' whatever thread completes the request, usually a pool thread rather than the
            ' caller's thread, and asyncState comes back through IAsyncResult.AsyncState.
            Return Me.BeginInvoke("DocumentTypeUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDocumentTypeUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' EndInvoke blocks if the request is still running and rethrows any fault from the
            ' call. Each BeginDocumentTypeUpdate should therefore be paired with one
            ' EndDocumentTypeUpdate on the IAsyncResult it returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast mirrors the blocking DocumentTypeUpdate: index 0 of the returned array is
            ' the server's DB_1_0.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DocumentTypeUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Forwards with a Nothing user state, so the completion handler sees UserState as
            ' Nothing and cannot tell overlapping calls apart by state.
            Me.DocumentTypeUpdateAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DocumentTypeUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' The completion delegate is created only on the first DocumentTypeUpdateAsync call.
            ' Later calls reuse the same instance, so starting many updates allocates no new
            ' delegates.
            If (Me.DocumentTypeUpdateOperationCompleted Is Nothing) Then
                Me.DocumentTypeUpdateOperationCompleted = AddressOf Me.OnDocumentTypeUpdateOperationCompleted
            End If
            ' InvokeAsync returns immediately. While one call is pending, the base class rejects a
            ' second call with the same non-Nothing userState by throwing an ArgumentException, so
            ' concurrent updates each need a distinct state object.
            Me.InvokeAsync("DocumentTypeUpdate", New Object() {ds}, Me.DocumentTypeUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnDocumentTypeUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.DocumentTypeUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments receive the raw Results array, whose index 0 is the same
                ' DB_1_0 that the blocking DocumentTypeUpdate would return.
                RaiseEvent DocumentTypeUpdateCompleted(Me, New DocumentTypeUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/EmailSend", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub EmailSend(ByVal From As String, ByVal ReplyTo As String, ByVal Recipients As String, ByVal RecipientsCC As String, ByVal RecipientsBCC As String, ByVal Subject As String, ByVal Body As String, ByVal AttachmentName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Attachment() As Byte, ByVal ReadReceipt As Boolean)
            ' Ten values are sent in declaration order, from From at index 0 to ReadReceipt at
            ' index 9. Attachment is written as base64Binary text because of the attribute on its
            ' parameter. The Begin and Async variants send under the same operation name, so they
            ' share that encoding even though their own parameters carry no attribute.
            Me.Invoke("EmailSend", New Object() {From, ReplyTo, Recipients, RecipientsCC, RecipientsBCC, Subject, Body, AttachmentName, Attachment, ReadReceipt})
        End Sub
        
        '''<remarks/>
        Public Function BeginEmailSend(ByVal From As String, ByVal ReplyTo As String, ByVal Recipients As String, ByVal RecipientsCC As String, ByVal RecipientsBCC As String, ByVal Subject As String, ByVal Body As String, ByVal AttachmentName As String, ByVal Attachment() As Byte, ByVal ReadReceipt As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only the first ten values go into the request; callback and asyncState stay on the
            ' client. The array must match the one in EmailSend element for element, since several
            ' neighbouring String parameters would swap silently.
            Return Me.BeginInvoke("EmailSend", New Object() {From, ReplyTo, Recipients, RecipientsCC, RecipientsBCC, Subject, Body, AttachmentName, Attachment, ReadReceipt}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndEmailSend(ByVal asyncResult As System.IAsyncResult)
            ' Even though nothing is returned, EndEmailSend must still be called, because this is
            ' where a fault from the send is rethrown. If it is skipped, a failed email goes
            ' unnoticed.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EmailSendAsync(ByVal From As String, ByVal ReplyTo As String, ByVal Recipients As String, ByVal RecipientsCC As String, ByVal RecipientsBCC As String, ByVal Subject As String, ByVal Body As String, ByVal AttachmentName As String, ByVal Attachment() As Byte, ByVal ReadReceipt As Boolean)
            ' Equivalent to calling the longer overload with userState set to Nothing.
            Me.EmailSendAsync(From, ReplyTo, Recipients, RecipientsCC, RecipientsBCC, Subject, Body, AttachmentName, Attachment, ReadReceipt, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EmailSendAsync(ByVal From As String, ByVal ReplyTo As String, ByVal Recipients As String, ByVal RecipientsCC As String, ByVal RecipientsBCC As String, ByVal Subject As String, ByVal Body As String, ByVal AttachmentName As String, ByVal Attachment() As Byte, ByVal ReadReceipt As Boolean, ByVal userState As Object)
            If (Me.EmailSendOperationCompleted Is Nothing) Then
                ' As with the other operations, the handler is bound once per proxy instance and
                ' then reused for every EmailSendAsync call.
                Me.EmailSendOperationCompleted = AddressOf Me.OnEmailSendOperationCompleted
            End If
            ' EmailSend has no return value, so its completion reports only an error, a
            ' cancellation flag and the caller's state.
            Me.InvokeAsync("EmailSend", New Object() {From, ReplyTo, Recipients, RecipientsCC, RecipientsBCC, Subject, Body, AttachmentName, Attachment, ReadReceipt}, Me.EmailSendOperationCompleted, userState)
        End Sub
        
        Private Sub OnEmailSendOperationCompleted(ByVal arg As Object)
            If (Not (Me.EmailSendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs is enough here because no result exists;
                ' invokeArgs.Results is not read at all.
                RaiseEvent EmailSendCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/FunctionalCategoryDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub FunctionalCategoryDelete(ByVal FunctionalCategoryID As Long)
            ' FunctionalCategoryID goes out as a 64-bit long. A fault reported by the server
            ' arrives here as an exception, and success is signalled only by returning normally.
            Me.Invoke("FunctionalCategoryDelete", New Object() {FunctionalCategoryID})
        End Sub
        
        '''<remarks/>
        Public Function BeginFunctionalCategoryDelete(ByVal FunctionalCategoryID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FunctionalCategoryDelete", New Object() {FunctionalCategoryID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndFunctionalCategoryDelete(ByVal asyncResult As System.IAsyncResult)
            ' The only outcome is success or an exception, so this call doubles as the error check
            ' for BeginFunctionalCategoryDelete.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FunctionalCategoryDeleteAsync(ByVal FunctionalCategoryID As Long)
            Me.FunctionalCategoryDeleteAsync(FunctionalCategoryID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FunctionalCategoryDeleteAsync(ByVal FunctionalCategoryID As Long, ByVal userState As Object)
            If (Me.FunctionalCategoryDeleteOperationCompleted Is Nothing) Then
                Me.FunctionalCategoryDeleteOperationCompleted = AddressOf Me.OnFunctionalCategoryDeleteOperationCompleted
            End If
            ' The identifier is boxed into the argument array once, and the same array is
            ' serialized when the request is sent.
            Me.InvokeAsync("FunctionalCategoryDelete", New Object() {FunctionalCategoryID}, Me.FunctionalCategoryDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnFunctionalCategoryDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.FunctionalCategoryDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Like the other delete handlers, this raises only error, cancellation and state,
                ' because the operation returns nothing.
                RaiseEvent FunctionalCategoryDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/FunctionalCategoryGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FunctionalCategoryGet(ByVal FunctionalCategoryID As Integer) As M2Common.DB_1_0
            ' Unlike the delete call, FunctionalCategoryGet takes an Integer, so the value is
            ' serialized as a 32-bit int. A value above Integer.MaxValue cannot be passed here
            ' without overflowing at the caller.
            Dim results() As Object = Me.Invoke("FunctionalCategoryGet", New Object() {FunctionalCategoryID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginFunctionalCategoryGet(ByVal FunctionalCategoryID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FunctionalCategoryGet", New Object() {FunctionalCategoryID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFunctionalCategoryGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The record travels back in the same DB_1_0 shape that FunctionalCategoryUpdate
            ' accepts. The object returned here can therefore be edited and passed straight to the
            ' update call.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FunctionalCategoryGetAsync(ByVal FunctionalCategoryID As Integer)
            Me.FunctionalCategoryGetAsync(FunctionalCategoryID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FunctionalCategoryGetAsync(ByVal FunctionalCategoryID As Integer, ByVal userState As Object)
            If (Me.FunctionalCategoryGetOperationCompleted Is Nothing) Then
                Me.FunctionalCategoryGetOperationCompleted = AddressOf Me.OnFunctionalCategoryGetOperationCompleted
            End If
            ' The result is delivered only through FunctionalCategoryGetCompleted; this method
            ' itself returns nothing.
            Me.InvokeAsync("FunctionalCategoryGet", New Object() {FunctionalCategoryID}, Me.FunctionalCategoryGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnFunctionalCategoryGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.FunctionalCategoryGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments carry the Results array, so index 0 holds the fetched
                ' DB_1_0.
                RaiseEvent FunctionalCategoryGetCompleted(Me, New FunctionalCategoryGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/FunctionalCategoryUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FunctionalCategoryUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' The returned DB_1_0 is a new object built from the response, not the ds that was
            ' passed in. Callers that keep using ds will not see any values the server filled in.
            Dim results() As Object = Me.Invoke("FunctionalCategoryUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginFunctionalCategoryUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The whole ds object is serialized when the request starts, so changes made to ds
            ' after this call returns are not sent.
            Return Me.BeginInvoke("FunctionalCategoryUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFunctionalCategoryUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FunctionalCategoryUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.FunctionalCategoryUpdateAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FunctionalCategoryUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.FunctionalCategoryUpdateOperationCompleted Is Nothing) Then
                Me.FunctionalCategoryUpdateOperationCompleted = AddressOf Me.OnFunctionalCategoryUpdateOperationCompleted
            End If
            ' Multiple updates can run at once only if each has a distinct non-Nothing userState
            ' or uses Nothing.
            Me.InvokeAsync("FunctionalCategoryUpdate", New Object() {ds}, Me.FunctionalCategoryUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnFunctionalCategoryUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.FunctionalCategoryUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with the blocking FunctionalCategoryUpdate, the result at index 0 is the
                ' server's copy of the record.
                RaiseEvent FunctionalCategoryUpdateCompleted(Me, New FunctionalCategoryUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/LegalNoticeDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub LegalNoticeDelete(ByVal LegalNoticeID As Integer)
            ' Sends only the identifier; the request carries no record data.
            Me.Invoke("LegalNoticeDelete", New Object() {LegalNoticeID})
        End Sub
        
        '''<remarks/>
        Public Function BeginLegalNoticeDelete(ByVal LegalNoticeID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LegalNoticeDelete", New Object() {LegalNoticeID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndLegalNoticeDelete(ByVal asyncResult As System.IAsyncResult)
            ' This is where a failed LegalNoticeDelete raises its exception for the Begin/End
            ' style.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LegalNoticeDeleteAsync(ByVal LegalNoticeID As Integer)
            Me.LegalNoticeDeleteAsync(LegalNoticeID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LegalNoticeDeleteAsync(ByVal LegalNoticeID As Integer, ByVal userState As Object)
            If (Me.LegalNoticeDeleteOperationCompleted Is Nothing) Then
                Me.LegalNoticeDeleteOperationCompleted = AddressOf Me.OnLegalNoticeDeleteOperationCompleted
            End If
            ' Completion is reported through LegalNoticeDeleteCompleted with no result value.
            Me.InvokeAsync("LegalNoticeDelete", New Object() {LegalNoticeID}, Me.LegalNoticeDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnLegalNoticeDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.LegalNoticeDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LegalNoticeDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/LegalNoticeGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LegalNoticeGet(ByVal LegalNoticeID As Integer, ByVal GetFileDataIfNewerThan As Date) As M2Common.DB_1_0
            ' The values are positional: LegalNoticeID at index 0 and GetFileDataIfNewerThan at
            ' index 1. Date is a value type, so passing Nothing sends DateTime.MinValue (1 January
            ' 0001) rather than omitting the element.
            Dim results() As Object = Me.Invoke("LegalNoticeGet", New Object() {LegalNoticeID, GetFileDataIfNewerThan})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginLegalNoticeGet(ByVal LegalNoticeID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same two values in the same order as LegalNoticeGet, so both styles send
            ' identical requests.
            Return Me.BeginInvoke("LegalNoticeGet", New Object() {LegalNoticeID, GetFileDataIfNewerThan}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLegalNoticeGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LegalNoticeGetAsync(ByVal LegalNoticeID As Integer, ByVal GetFileDataIfNewerThan As Date)
            ' For example, LegalNoticeGetAsync(7, d) behaves exactly like LegalNoticeGetAsync(7,
            ' d, Nothing).
            Me.LegalNoticeGetAsync(LegalNoticeID, GetFileDataIfNewerThan, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LegalNoticeGetAsync(ByVal LegalNoticeID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal userState As Object)
            If (Me.LegalNoticeGetOperationCompleted Is Nothing) Then
                Me.LegalNoticeGetOperationCompleted = AddressOf Me.OnLegalNoticeGetOperationCompleted
            End If
            ' The Date is captured by value in the array when the call starts, so later changes to
            ' the caller's variable do not affect the request.
            Me.InvokeAsync("LegalNoticeGet", New Object() {LegalNoticeID, GetFileDataIfNewerThan}, Me.LegalNoticeGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnLegalNoticeGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.LegalNoticeGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The fetched record reaches handlers through the typed arguments; check Error
                ' before using it.
                RaiseEvent LegalNoticeGetCompleted(Me, New LegalNoticeGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/LegalNoticeGet_FromIDList", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LegalNoticeGet_FromIDList(ByVal LegalNoticeIDs As String) As M2Common.DB_1_0
            ' LegalNoticeIDs is a single String, not an array. Any list format the server expects
            ' must already be encoded in it by the caller, because the string is sent unchanged.
            Dim results() As Object = Me.Invoke("LegalNoticeGet_FromIDList", New Object() {LegalNoticeIDs})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginLegalNoticeGet_FromIDList(ByVal LegalNoticeIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LegalNoticeGet_FromIDList", New Object() {LegalNoticeIDs}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLegalNoticeGet_FromIDList(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' One DB_1_0 comes back for the whole ID list, not one object per identifier.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LegalNoticeGet_FromIDListAsync(ByVal LegalNoticeIDs As String)
            Me.LegalNoticeGet_FromIDListAsync(LegalNoticeIDs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LegalNoticeGet_FromIDListAsync(ByVal LegalNoticeIDs As String, ByVal userState As Object)
            If (Me.LegalNoticeGet_FromIDListOperationCompleted Is Nothing) Then
                Me.LegalNoticeGet_FromIDListOperationCompleted = AddressOf Me.OnLegalNoticeGet_FromIDListOperationCompleted
            End If
            ' Like the other asynchronous methods, this passes the string on unchanged; nothing
            ' splits or checks it on the client.
            Me.InvokeAsync("LegalNoticeGet_FromIDList", New Object() {LegalNoticeIDs}, Me.LegalNoticeGet_FromIDListOperationCompleted, userState)
        End Sub
        
        Private Sub OnLegalNoticeGet_FromIDListOperationCompleted(ByVal arg As Object)
            If (Not (Me.LegalNoticeGet_FromIDListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LegalNoticeGet_FromIDListCompleted(Me, New LegalNoticeGet_FromIDListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/LegalNoticeUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LegalNoticeUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' The legal-notice record goes out as a DB_1_0 and a fresh DB_1_0 comes back. Callers
            ' should work with the returned object from then on.
            Dim results() As Object = Me.Invoke("LegalNoticeUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginLegalNoticeUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LegalNoticeUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLegalNoticeUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Faults raised while the server processes the update are rethrown at this point, not
            ' in BeginLegalNoticeUpdate.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LegalNoticeUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.LegalNoticeUpdateAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LegalNoticeUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.LegalNoticeUpdateOperationCompleted Is Nothing) Then
                Me.LegalNoticeUpdateOperationCompleted = AddressOf Me.OnLegalNoticeUpdateOperationCompleted
            End If
            ' The ds reference is stored in the argument array and serialized when the request is
            ' sent, so ds should not be changed until the call completes.
            Me.InvokeAsync("LegalNoticeUpdate", New Object() {ds}, Me.LegalNoticeUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnLegalNoticeUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.LegalNoticeUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments hand the server's returned DB_1_0 to
                ' LegalNoticeUpdateCompleted handlers.
                RaiseEvent LegalNoticeUpdateCompleted(Me, New LegalNoticeUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/LegalNoticeFind", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LegalNoticeFind(ByVal Text As String, ByVal Status As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal Meetings As String, ByVal Limit As Integer, ByVal Types As String) As M2Common.DB_1_0
            ' Seven values go out in a fixed order: Text 0, Status 1, DateFrom 2, DateTo 3,
            ' Meetings 4, Limit 5, Types 6. Meetings and Types are both Strings, so swapping them
            ' still compiles but sends each value to the other server parameter.
            Dim results() As Object = Me.Invoke("LegalNoticeFind", New Object() {Text, Status, DateFrom, DateTo, Meetings, Limit, Types})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginLegalNoticeFind(ByVal Text As String, ByVal Status As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal Meetings As String, ByVal Limit As Integer, ByVal Types As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array here must match LegalNoticeFind exactly; callback and asyncState are not
            ' part of the request.
            Return Me.BeginInvoke("LegalNoticeFind", New Object() {Text, Status, DateFrom, DateTo, Meetings, Limit, Types}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLegalNoticeFind(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The found records come back together in one DB_1_0, just as in the blocking
            ' LegalNoticeFind.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LegalNoticeFindAsync(ByVal Text As String, ByVal Status As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal Meetings As String, ByVal Limit As Integer, ByVal Types As String)
            ' Forwards all seven filters unchanged and adds a Nothing user state.
            Me.LegalNoticeFindAsync(Text, Status, DateFrom, DateTo, Meetings, Limit, Types, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LegalNoticeFindAsync(ByVal Text As String, ByVal Status As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal Meetings As String, ByVal Limit As Integer, ByVal Types As String, ByVal userState As Object)
            If (Me.LegalNoticeFindOperationCompleted Is Nothing) Then
                Me.LegalNoticeFindOperationCompleted = AddressOf Me.OnLegalNoticeFindOperationCompleted
            End If
            ' DateFrom and DateTo are value types, so unset dates are sent as DateTime.MinValue
            ' rather than left out.
            Me.InvokeAsync("LegalNoticeFind", New Object() {Text, Status, DateFrom, DateTo, Meetings, Limit, Types}, Me.LegalNoticeFindOperationCompleted, userState)
        End Sub
        
        Private Sub OnLegalNoticeFindOperationCompleted(ByVal arg As Object)
            If (Not (Me.LegalNoticeFindCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The search results reach LegalNoticeFindCompleted handlers at index 0 of the
                ' Results array.
                RaiseEvent LegalNoticeFindCompleted(Me, New LegalNoticeFindCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/LegalNoticeTypeDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub LegalNoticeTypeDelete(ByVal LegalNoticeTypeID As Integer)
            ' A legal-notice type is removed by its Integer identifier alone; success is signalled
            ' only by returning without an exception.
            Me.Invoke("LegalNoticeTypeDelete", New Object() {LegalNoticeTypeID})
        End Sub
        
        '''<remarks/>
        Public Function BeginLegalNoticeTypeDelete(ByVal LegalNoticeTypeID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LegalNoticeTypeDelete", New Object() {LegalNoticeTypeID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndLegalNoticeTypeDelete(ByVal asyncResult As System.IAsyncResult)
            ' Pairs with BeginLegalNoticeTypeDelete and rethrows any fault from the delete.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LegalNoticeTypeDeleteAsync(ByVal LegalNoticeTypeID As Integer)
            Me.LegalNoticeTypeDeleteAsync(LegalNoticeTypeID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LegalNoticeTypeDeleteAsync(ByVal LegalNoticeTypeID As Integer, ByVal userState As Object)
            If (Me.LegalNoticeTypeDeleteOperationCompleted Is Nothing) Then
                Me.LegalNoticeTypeDeleteOperationCompleted = AddressOf Me.OnLegalNoticeTypeDeleteOperationCompleted
            End If
            ' Completion is reported through LegalNoticeTypeDeleteCompleted.
            Me.InvokeAsync("LegalNoticeTypeDelete", New Object() {LegalNoticeTypeID}, Me.LegalNoticeTypeDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnLegalNoticeTypeDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.LegalNoticeTypeDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result exists, so only error, cancellation and state are forwarded.
                RaiseEvent LegalNoticeTypeDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/LegalNoticeTypeGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LegalNoticeTypeGet(ByVal LegalNoticeTypeID As Integer) As M2Common.DB_1_0
            ' The Integer identifier is the only value sent, and the matching record comes back as
            ' a DB_1_0.
            Dim results() As Object = Me.Invoke("LegalNoticeTypeGet", New Object() {LegalNoticeTypeID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginLegalNoticeTypeGet(ByVal LegalNoticeTypeID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The request is the same as LegalNoticeTypeGet; only the way the result is delivered
            ' differs.
            Return Me.BeginInvoke("LegalNoticeTypeGet", New Object() {LegalNoticeTypeID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLegalNoticeTypeGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 of the array from EndInvoke is the fetched legal-notice type record, or
            ' Nothing if the response held none.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
    End Class
    
End Namespace
