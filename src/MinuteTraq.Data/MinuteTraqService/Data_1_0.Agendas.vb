' Client-side proxy calls for agenda, agenda update request, distribution list and attachment
' operations on a remote SOAP web service, each offered in three forms: a blocking call, a
' Begin/End pair, and an event-based Async call. Every form hands the operation name and an
' argument array to the SoapHttpClientProtocol base, which serializes the request, posts it, and
' deserializes the reply. Each event-based operation lazily stores a completion delegate in a
' field of this class, and that delegate raises the operation's Completed event only when a
' handler is attached. A Begin call must be paired with the matching End call on the same instance
' to get the result or the failure.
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
        ''' The attribute fixes the SOAP action and the request and response namespaces, and selects
        ''' literal, wrapped messages. In that style, each parameter name becomes an XML element
        ''' name inside a wrapper element named after the operation, so renaming ds changes what
        ''' goes over the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/DistributionListUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DistributionListUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' Invoke finds this method's SOAP metadata by the name string, so the string must
            ' match the name of this attributed method exactly. The array order must follow the
            ' parameter order.
            Dim results() As Object = Me.Invoke("DistributionListUpdate", New Object() {ds})
            ' Invoke returns the return value first, followed by any out parameters. A SOAP fault
            ' from the server surfaces as an exception from Invoke, so this cast is reached only
            ' on success.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' This passes the same operation name as the blocking call, so it reuses that method's
        ''' attribute metadata. The callback runs when the reply arrives, and asyncState travels
        ''' with the returned IAsyncResult.
        ''' </summary>
        Public Function BeginDistributionListUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DistributionListUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' asyncResult must be the object returned by BeginDistributionListUpdate on this instance.
        ''' EndInvoke blocks until the call finishes and rethrows any exception the call produced.
        ''' </summary>
        Public Function EndDistributionListUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As in the blocking form, element zero of the result array holds the deserialized
            ' DB_1_0 reply.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as the user state means the completion event carries no caller token for
        ''' telling overlapping calls apart.
        ''' </summary>
        Public Overloads Sub DistributionListUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.DistributionListUpdateAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub DistributionListUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' The delegate is built on the first event-based call and then reused. Every later
            ' DistributionListUpdateAsync call posts completion to the same handler.
            If (Me.DistributionListUpdateOperationCompleted Is Nothing) Then
                Me.DistributionListUpdateOperationCompleted = AddressOf Me.OnDistributionListUpdateOperationCompleted
            End If
            ' InvokeAsync returns at once. userState is handed back in the completion event, and
            ' the base class's CancelAsync uses it to identify this call.
            Me.InvokeAsync("DistributionListUpdate", New Object() {ds}, Me.DistributionListUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base calls this delegate when the event-based call finishes. It goes through the
        ''' asynchronous operation captured when the call started, so handlers run in that caller's
        ''' synchronization context.
        ''' </summary>
        Private Sub OnDistributionListUpdateOperationCompleted(ByVal arg As Object)
            ' DistributionListUpdateCompletedEvent is the backing delegate Visual Basic creates
            ' for the event. If no handler is attached, the reply and any error are dropped
            ' silently.
            If (Not (Me.DistributionListUpdateCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast holds
                ' for every invocation that reaches here through InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The full Results array, the Error, the Cancelled flag and the caller's UserState
                ' are passed through unchanged, and DistributionListUpdateCompletedEventArgs
                ' exposes them to the handler.
                RaiseEvent DistributionListUpdateCompleted(Me, New DistributionListUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation returns nothing, so the response element carries no payload. It is still
        ''' awaited, which lets faults surface.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AgendaDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AgendaDelete(ByVal AgendaID As Long)
            ' The result array from Invoke is discarded because the operation has no return value.
            ' Failures still arrive as exceptions from this call.
            Me.Invoke("AgendaDelete", New Object() {AgendaID})
        End Sub
        
        ''' <summary>
        ''' AgendaID is declared Long here and is serialized as a 64-bit XML integer.
        ''' </summary>
        Public Function BeginAgendaDelete(ByVal AgendaID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AgendaDelete", New Object() {AgendaID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndAgendaDelete is still needed even though nothing is returned. It waits for completion
        ''' and rethrows any failure, which would otherwise go unseen.
        ''' </summary>
        Public Sub EndAgendaDelete(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub AgendaDeleteAsync(ByVal AgendaID As Long)
            Me.AgendaDeleteAsync(AgendaID, Nothing)
        End Sub
        
        Public Overloads Sub AgendaDeleteAsync(ByVal AgendaID As Long, ByVal userState As Object)
            ' The delegate is lazily created and cached in the same way as for the other
            ' operations.
            If (Me.AgendaDeleteOperationCompleted Is Nothing) Then
                Me.AgendaDeleteOperationCompleted = AddressOf Me.OnAgendaDeleteOperationCompleted
            End If
            Me.InvokeAsync("AgendaDelete", New Object() {AgendaID}, Me.AgendaDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion path for the event-based delete.
        ''' </summary>
        Private Sub OnAgendaDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.AgendaDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The plain AsyncCompletedEventArgs is used here because there is no result to
                ' carry. Handlers can only inspect Error, Cancelled and UserState.
                RaiseEvent AgendaDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' AgendaGet sends four values. The two Date values are serialized as XML dateTime elements
        ''' named GetFileDataIfNewerThan and GetPublicFileDataIfNewerThan.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AgendaGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AgendaGet(ByVal AgendaID As Integer, ByVal MeetingID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal GetPublicFileDataIfNewerThan As Date) As M2Common.DB_1_0
            ' The argument array order, AgendaID, MeetingID and then the two dates, must match the
            ' parameter order declared on this method.
            Dim results() As Object = Me.Invoke("AgendaGet", New Object() {AgendaID, MeetingID, GetFileDataIfNewerThan, GetPublicFileDataIfNewerThan})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' The Begin form appends callback and asyncState after the four operation arguments. Only
        ''' the first four go into the request.
        ''' </summary>
        Public Function BeginAgendaGet(ByVal AgendaID As Integer, ByVal MeetingID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal GetPublicFileDataIfNewerThan As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AgendaGet", New Object() {AgendaID, MeetingID, GetFileDataIfNewerThan, GetPublicFileDataIfNewerThan}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pair this with BeginAgendaGet. Calling it before completion blocks the calling thread
        ''' until the reply arrives.
        ''' </summary>
        Public Function EndAgendaGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub AgendaGetAsync(ByVal AgendaID As Integer, ByVal MeetingID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal GetPublicFileDataIfNewerThan As Date)
            Me.AgendaGetAsync(AgendaID, MeetingID, GetFileDataIfNewerThan, GetPublicFileDataIfNewerThan, Nothing)
        End Sub
        
        ''' <summary>
        ''' The first AgendaGet event-based call creates the cached completion delegate. Later calls
        ''' reuse it even when their arguments differ.
        ''' </summary>
        Public Overloads Sub AgendaGetAsync(ByVal AgendaID As Integer, ByVal MeetingID As Integer, ByVal GetFileDataIfNewerThan As Date, ByVal GetPublicFileDataIfNewerThan As Date, ByVal userState As Object)
            If (Me.AgendaGetOperationCompleted Is Nothing) Then
                Me.AgendaGetOperationCompleted = AddressOf Me.OnAgendaGetOperationCompleted
            End If
            ' The call runs without blocking. The reply is delivered through AgendaGetCompleted.
            Me.InvokeAsync("AgendaGet", New Object() {AgendaID, MeetingID, GetFileDataIfNewerThan, GetPublicFileDataIfNewerThan}, Me.AgendaGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' If no AgendaGetCompleted handler is attached, the reply is not delivered.
        ''' </summary>
        Private Sub OnAgendaGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.AgendaGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array is wrapped as returned. AgendaGetCompletedEventArgs is
                ' responsible for exposing element zero.
                RaiseEvent AgendaGetCompleted(Me, New AgendaGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here several agendas are requested in one call through a single string parameter,
        ''' AgendaIDs. The proxy sends that string exactly as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AgendaGet_FromIDList", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AgendaGet_FromIDList(ByVal AgendaIDs As String) As M2Common.DB_1_0
            ' The string is placed in the request verbatim, with no parsing or validation on this
            ' side.
            Dim results() As Object = Me.Invoke("AgendaGet_FromIDList", New Object() {AgendaIDs})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' The asynchronous request carries the same single string as the blocking form.
        ''' </summary>
        Public Function BeginAgendaGet_FromIDList(ByVal AgendaIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AgendaGet_FromIDList", New Object() {AgendaIDs}, callback, asyncState)
        End Function
        
        Public Function EndAgendaGet_FromIDList(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' This overload forwards to the userState overload with Nothing.
        ''' </summary>
        Public Overloads Sub AgendaGet_FromIDListAsync(ByVal AgendaIDs As String)
            Me.AgendaGet_FromIDListAsync(AgendaIDs, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion delegate for the ID list lookup is cached on first use, separately from
        ''' the one for AgendaGet.
        ''' </summary>
        Public Overloads Sub AgendaGet_FromIDListAsync(ByVal AgendaIDs As String, ByVal userState As Object)
            If (Me.AgendaGet_FromIDListOperationCompleted Is Nothing) Then
                Me.AgendaGet_FromIDListOperationCompleted = AddressOf Me.OnAgendaGet_FromIDListOperationCompleted
            End If
            Me.InvokeAsync("AgendaGet_FromIDList", New Object() {AgendaIDs}, Me.AgendaGet_FromIDListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Results reach AgendaGet_FromIDListCompleted handlers only if at least one is attached
        ''' when the call finishes.
        ''' </summary>
        Private Sub OnAgendaGet_FromIDListOperationCompleted(ByVal arg As Object)
            If (Not (Me.AgendaGet_FromIDListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AgendaGet_FromIDListCompleted(Me, New AgendaGet_FromIDListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' MeetingFilter is a parameter and a type of the same name. XmlSerializer writes the
        ''' object as a nested element, so its public members define the request shape.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AgendaGet_Wizard", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AgendaGet_Wizard(ByVal AgendaID As Integer, ByVal MeetingID As Integer, ByVal ResStatus As String, ByVal MeetingFilter As MeetingFilter) As M2Common.DB_1_0
            ' ResStatus and MeetingFilter are placed in the request unchanged. A Nothing value is
            ' handled by the serializer, not by this method.
            Dim results() As Object = Me.Invoke("AgendaGet_Wizard", New Object() {AgendaID, MeetingID, ResStatus, MeetingFilter})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginAgendaGet_Wizard(ByVal AgendaID As Integer, ByVal MeetingID As Integer, ByVal ResStatus As String, ByVal MeetingFilter As MeetingFilter, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AgendaGet_Wizard", New Object() {AgendaID, MeetingID, ResStatus, MeetingFilter}, callback, asyncState)
        End Function
        
        Public Function EndAgendaGet_Wizard(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub AgendaGet_WizardAsync(ByVal AgendaID As Integer, ByVal MeetingID As Integer, ByVal ResStatus As String, ByVal MeetingFilter As MeetingFilter)
            Me.AgendaGet_WizardAsync(AgendaID, MeetingID, ResStatus, MeetingFilter, Nothing)
        End Sub
        
        ''' <summary>
        ''' The same lazy caching of the completion delegate applies, in a field used only by
        ''' AgendaGet_Wizard.
        ''' </summary>
        Public Overloads Sub AgendaGet_WizardAsync(ByVal AgendaID As Integer, ByVal MeetingID As Integer, ByVal ResStatus As String, ByVal MeetingFilter As MeetingFilter, ByVal userState As Object)
            If (Me.AgendaGet_WizardOperationCompleted Is Nothing) Then
                Me.AgendaGet_WizardOperationCompleted = AddressOf Me.OnAgendaGet_WizardOperationCompleted
            End If
            Me.InvokeAsync("AgendaGet_Wizard", New Object() {AgendaID, MeetingID, ResStatus, MeetingFilter}, Me.AgendaGet_WizardOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' A wizard result that finishes with no handler attached is discarded here.
        ''' </summary>
        Private Sub OnAgendaGet_WizardOperationCompleted(ByVal arg As Object)
            If (Not (Me.AgendaGet_WizardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AgendaGet_WizardCompleted(Me, New AgendaGet_WizardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The byte array is declared base64Binary, so the file is sent as base64 text inside the
        ''' XML. That makes the request about four thirds the size of the raw bytes: for example,
        ''' 3,000,000 bytes become 4,000,000 characters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AgendaImport", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AgendaImport(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal aWordDoc() As Byte, ByVal MeetingID As Long, ByVal SaveImmediately As Boolean, ByVal ImportingHints() As ImportingHint) As M2Common.DB_1_0
            ' The four values are aWordDoc, MeetingID as a 64-bit integer, SaveImmediately and the
            ' ImportingHints array. Each array element is serialized through the ImportingHint
            ' type.
            Dim results() As Object = Me.Invoke("AgendaImport", New Object() {aWordDoc, MeetingID, SaveImmediately, ImportingHints})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' The Begin form does not repeat the base64 attribute on its parameter. The encoding comes
        ''' from the blocking method's metadata, which is looked up by the operation name.
        ''' </summary>
        Public Function BeginAgendaImport(ByVal aWordDoc() As Byte, ByVal MeetingID As Long, ByVal SaveImmediately As Boolean, ByVal ImportingHints() As ImportingHint, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AgendaImport", New Object() {aWordDoc, MeetingID, SaveImmediately, ImportingHints}, callback, asyncState)
        End Function
        
        Public Function EndAgendaImport(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' This is a convenience overload with no user state.
        ''' </summary>
        Public Overloads Sub AgendaImportAsync(ByVal aWordDoc() As Byte, ByVal MeetingID As Long, ByVal SaveImmediately As Boolean, ByVal ImportingHints() As ImportingHint)
            Me.AgendaImportAsync(aWordDoc, MeetingID, SaveImmediately, ImportingHints, Nothing)
        End Sub
        
        ''' <summary>
        ''' The entire document is serialized into the request before InvokeAsync returns, so large
        ''' files cost time on the calling thread even though the reply is awaited in the
        ''' background.
        ''' </summary>
        Public Overloads Sub AgendaImportAsync(ByVal aWordDoc() As Byte, ByVal MeetingID As Long, ByVal SaveImmediately As Boolean, ByVal ImportingHints() As ImportingHint, ByVal userState As Object)
            If (Me.AgendaImportOperationCompleted Is Nothing) Then
                Me.AgendaImportOperationCompleted = AddressOf Me.OnAgendaImportOperationCompleted
            End If
            Me.InvokeAsync("AgendaImport", New Object() {aWordDoc, MeetingID, SaveImmediately, ImportingHints}, Me.AgendaImportOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The import result or its error is forwarded only to attached AgendaImportCompleted
        ''' handlers.
        ''' </summary>
        Private Sub OnAgendaImportOperationCompleted(ByVal arg As Object)
            If (Not (Me.AgendaImportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AgendaImportCompleted(Me, New AgendaImportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The DB_1_0 value goes up with the request, and the one that comes back is a newly
        ''' deserialized object. Callers that need the server's state should use the returned value,
        ''' not the one they passed in.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AgendaUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AgendaUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' ds is the only argument, placed in a one-element array.
            Dim results() As Object = Me.Invoke("AgendaUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginAgendaUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AgendaUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndAgendaUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub AgendaUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.AgendaUpdateAsync(ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' The update completion delegate is stored on first use and reused by every later
        ''' AgendaUpdateAsync call on this instance.
        ''' </summary>
        Public Overloads Sub AgendaUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.AgendaUpdateOperationCompleted Is Nothing) Then
                Me.AgendaUpdateOperationCompleted = AddressOf Me.OnAgendaUpdateOperationCompleted
            End If
            Me.InvokeAsync("AgendaUpdate", New Object() {ds}, Me.AgendaUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' An update result is raised to handlers with its Error and Cancelled flags unchanged.
        ''' Handlers must check them before using the result.
        ''' </summary>
        Private Sub OnAgendaUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.AgendaUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AgendaUpdateCompleted(Me, New AgendaUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' AgendaPublish takes ten values: the agenda, two dates, a Byte count, four distribution
        ''' list IDs, a message and an attachment flag. Each becomes its own element in the wrapped
        ''' request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AgendaPublish", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AgendaPublish(ByVal AgendaID As Integer, ByVal FinalizeDate As Date, ByVal PublishDate As Date, ByVal WebUploadVersions As Byte, ByVal DistributionListID_Full As Integer, ByVal DistributionListID_Public As Integer, ByVal DistributionListID_Board As Integer, ByVal DistributionListID_Staff As Integer, ByVal DistributionMessage As String, ByVal AttachDocuments As Boolean) As M2Common.DB_1_0
            ' WebUploadVersions is a Byte and is serialized as an unsigned byte, with a range of 0
            ' to 255. With Option Strict Off, passing an Integer such as 300 compiles, but the
            ' implicit narrowing throws OverflowException before any request is sent.
            Dim results() As Object = Me.Invoke("AgendaPublish", New Object() {AgendaID, FinalizeDate, PublishDate, WebUploadVersions, DistributionListID_Full, DistributionListID_Public, DistributionListID_Board, DistributionListID_Staff, DistributionMessage, AttachDocuments})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginAgendaPublish(ByVal AgendaID As Integer, ByVal FinalizeDate As Date, ByVal PublishDate As Date, ByVal WebUploadVersions As Byte, ByVal DistributionListID_Full As Integer, ByVal DistributionListID_Public As Integer, ByVal DistributionListID_Board As Integer, ByVal DistributionListID_Staff As Integer, ByVal DistributionMessage As String, ByVal AttachDocuments As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AgendaPublish", New Object() {AgendaID, FinalizeDate, PublishDate, WebUploadVersions, DistributionListID_Full, DistributionListID_Public, DistributionListID_Board, DistributionListID_Staff, DistributionMessage, AttachDocuments}, callback, asyncState)
        End Function
        
        Public Function EndAgendaPublish(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' All ten values are forwarded in order, with Nothing appended as the user state.
        ''' </summary>
        Public Overloads Sub AgendaPublishAsync(ByVal AgendaID As Integer, ByVal FinalizeDate As Date, ByVal PublishDate As Date, ByVal WebUploadVersions As Byte, ByVal DistributionListID_Full As Integer, ByVal DistributionListID_Public As Integer, ByVal DistributionListID_Board As Integer, ByVal DistributionListID_Staff As Integer, ByVal DistributionMessage As String, ByVal AttachDocuments As Boolean)
            Me.AgendaPublishAsync(AgendaID, FinalizeDate, PublishDate, WebUploadVersions, DistributionListID_Full, DistributionListID_Public, DistributionListID_Board, DistributionListID_Staff, DistributionMessage, AttachDocuments, Nothing)
        End Sub
        
        ''' <summary>
        ''' Argument order in this overload is easy to slip on. The four distribution list IDs are
        ''' all Integer, so swapping two of them compiles and is sent as given.
        ''' </summary>
        Public Overloads Sub AgendaPublishAsync(ByVal AgendaID As Integer, ByVal FinalizeDate As Date, ByVal PublishDate As Date, ByVal WebUploadVersions As Byte, ByVal DistributionListID_Full As Integer, ByVal DistributionListID_Public As Integer, ByVal DistributionListID_Board As Integer, ByVal DistributionListID_Staff As Integer, ByVal DistributionMessage As String, ByVal AttachDocuments As Boolean, ByVal userState As Object)
            If (Me.AgendaPublishOperationCompleted Is Nothing) Then
                Me.AgendaPublishOperationCompleted = AddressOf Me.OnAgendaPublishOperationCompleted
            End If
            Me.InvokeAsync("AgendaPublish", New Object() {AgendaID, FinalizeDate, PublishDate, WebUploadVersions, DistributionListID_Full, DistributionListID_Public, DistributionListID_Board, DistributionListID_Staff, DistributionMessage, AttachDocuments}, Me.AgendaPublishOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Publish completion is reported through AgendaPublishCompleted, and only when a handler
        ''' is attached.
        ''' </summary>
        Private Sub OnAgendaPublishOperationCompleted(ByVal arg As Object)
            If (Not (Me.AgendaPublishCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AgendaPublishCompleted(Me, New AgendaPublishCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes and returns DB_1_0, with the same wrapped literal message shape as
        ''' AgendaUpdate.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AgendaUpdateRequestUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AgendaUpdateRequestUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' The reply in element zero is cast to DB_1_0. A response of another type would fail
            ' this cast with InvalidCastException.
            Dim results() As Object = Me.Invoke("AgendaUpdateRequestUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginAgendaUpdateRequestUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AgendaUpdateRequestUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndAgendaUpdateRequestUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub AgendaUpdateRequestUpdateAsync(ByVal ds As M2Common.DB_1_0)
            Me.AgendaUpdateRequestUpdateAsync(ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion delegate is cached in AgendaUpdateRequestUpdateOperationCompleted,
        ''' separately from the one used by AgendaUpdate.
        ''' </summary>
        Public Overloads Sub AgendaUpdateRequestUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            If (Me.AgendaUpdateRequestUpdateOperationCompleted Is Nothing) Then
                Me.AgendaUpdateRequestUpdateOperationCompleted = AddressOf Me.OnAgendaUpdateRequestUpdateOperationCompleted
            End If
            Me.InvokeAsync("AgendaUpdateRequestUpdate", New Object() {ds}, Me.AgendaUpdateRequestUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Without an attached handler, the reply to the update request update is discarded.
        ''' </summary>
        Private Sub OnAgendaUpdateRequestUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.AgendaUpdateRequestUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AgendaUpdateRequestUpdateCompleted(Me, New AgendaUpdateRequestUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two Integer values are sent, AgendaID and CreatedUserID, in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AgendaUpdateRequestGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AgendaUpdateRequestGet(ByVal AgendaID As Integer, ByVal CreatedUserID As Integer) As M2Common.DB_1_0
            ' Both identifiers are passed exactly as given, with no range or zero checks in the
            ' proxy.
            Dim results() As Object = Me.Invoke("AgendaUpdateRequestGet", New Object() {AgendaID, CreatedUserID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginAgendaUpdateRequestGet(ByVal AgendaID As Integer, ByVal CreatedUserID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AgendaUpdateRequestGet", New Object() {AgendaID, CreatedUserID}, callback, asyncState)
        End Function
        
        Public Function EndAgendaUpdateRequestGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' The caller gets no user state to match this request to its completion event.
        ''' </summary>
        Public Overloads Sub AgendaUpdateRequestGetAsync(ByVal AgendaID As Integer, ByVal CreatedUserID As Integer)
            Me.AgendaUpdateRequestGetAsync(AgendaID, CreatedUserID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The lazily cached delegate routes completion to
        ''' OnAgendaUpdateRequestGetOperationCompleted.
        ''' </summary>
        Public Overloads Sub AgendaUpdateRequestGetAsync(ByVal AgendaID As Integer, ByVal CreatedUserID As Integer, ByVal userState As Object)
            If (Me.AgendaUpdateRequestGetOperationCompleted Is Nothing) Then
                Me.AgendaUpdateRequestGetOperationCompleted = AddressOf Me.OnAgendaUpdateRequestGetOperationCompleted
            End If
            Me.InvokeAsync("AgendaUpdateRequestGet", New Object() {AgendaID, CreatedUserID}, Me.AgendaUpdateRequestGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Results are forwarded through AgendaUpdateRequestGetCompletedEventArgs when a handler
        ''' exists.
        ''' </summary>
        Private Sub OnAgendaUpdateRequestGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.AgendaUpdateRequestGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AgendaUpdateRequestGetCompleted(Me, New AgendaUpdateRequestGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like AgendaDelete, this operation returns no value and takes a 64-bit identifier.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AttachmentDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AttachmentDelete(ByVal AttachmentID As Long)
            ' Nothing is read from the result array. A server fault still raises an exception
            ' here.
            Me.Invoke("AttachmentDelete", New Object() {AttachmentID})
        End Sub
        
        Public Function BeginAttachmentDelete(ByVal AttachmentID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AttachmentDelete", New Object() {AttachmentID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Calling this surfaces any failure of the asynchronous delete. Skipping it hides that
        ''' failure.
        ''' </summary>
        Public Sub EndAttachmentDelete(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub AttachmentDeleteAsync(ByVal AttachmentID As Long)
            Me.AttachmentDeleteAsync(AttachmentID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The attachment delete keeps its own cached completion delegate.
        ''' </summary>
        Public Overloads Sub AttachmentDeleteAsync(ByVal AttachmentID As Long, ByVal userState As Object)
            If (Me.AttachmentDeleteOperationCompleted Is Nothing) Then
                Me.AttachmentDeleteOperationCompleted = AddressOf Me.OnAttachmentDeleteOperationCompleted
            End If
            Me.InvokeAsync("AttachmentDelete", New Object() {AttachmentID}, Me.AttachmentDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion path for the event-based attachment delete.
        ''' </summary>
        Private Sub OnAttachmentDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.AttachmentDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As in the agenda delete, there is no Results array, so handlers see only the
                ' error, cancellation and user state.
                RaiseEvent AttachmentDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two values are sent, the attachment identifier and a Date serialized as an XML dateTime
        ''' element named GetFileDataIfNewerThan.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/AttachmentGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AttachmentGet(ByVal AttachmentID As Long, ByVal GetFileDataIfNewerThan As Date) As M2Common.DB_1_0
            ' The reply in element zero is converted to DB_1_0, as with the other lookups.
            Dim results() As Object = Me.Invoke("AttachmentGet", New Object() {AttachmentID, GetFileDataIfNewerThan})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' The Begin form forwards the same two values, followed by the callback and state that the
        ''' base class keeps with the IAsyncResult it returns.
        ''' </summary>
        Public Function BeginAttachmentGet(ByVal AttachmentID As Long, ByVal GetFileDataIfNewerThan As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AttachmentGet", New Object() {AttachmentID, GetFileDataIfNewerThan}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
