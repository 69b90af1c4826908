' Client proxy for a SOAP web service that works on resolution records. Each remote operation
' comes in three calling styles, and all of them go through the base SoapHttpClientProtocol. The
' blocking form calls Invoke and casts element 0 of the returned array. The Begin/End pair splits
' that same call around an IAsyncResult. The Async overloads call InvokeAsync with a per-operation
' completion delegate, built on first use and kept in a field; a private handler then raises the
' matching Completed event. Only ResolutionApprovalUpdate reads a second result slot, which
' carries back its ByRef flag.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace MinuteTraqService
    
    Partial Public Class Data_1_0
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The SOAP action and the two namespaces in this attribute go out with every request and
        ''' must agree with what the service expects. The action is one continuous string split
        ''' across two source lines with &amp; _. In document-literal, wrapped style, the two Long
        ''' arguments travel as child elements of one request element named after the method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionGetResolutionNumsFro"& _ 
            "mRange", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionGetResolutionNumsFromRange(ByVal iStartNum As Long, ByVal iLastNum As Long) As System.Data.DataSet
            ' Invoke looks up this method's SOAP metadata by the name string, so the string must
            ' stay equal to the method's own name if either is renamed. The array is serialized in
            ' order, so a call with (100, 120) sends 100 as iStartNum and 120 as iLastNum. The
            ' client does not compare the two values.
            Dim results() As Object = Me.Invoke("ResolutionGetResolutionNumsFromRange", New Object() {iStartNum, iLastNum})
            ' Invoke returns the response parts as an Object array with the return value at index
            ' 0. CType throws InvalidCastException if that element is some other type, and a
            ' missing element yields Nothing rather than an error.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginResolutionGetResolutionNumsFromRange(ByVal iStartNum As Long, ByVal iLastNum As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The callback runs when the reply arrives,
            ' not necessarily on the caller's thread, and the returned IAsyncResult must later be
            ' passed to EndResolutionGetResolutionNumsFromRange to collect the DataSet.
            Return Me.BeginInvoke("ResolutionGetResolutionNumsFromRange", New Object() {iStartNum, iLastNum}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolutionGetResolutionNumsFromRange(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke waits for the call if it is still running and rethrows any SOAP fault or
            ' transport error, so failures of the Begin form surface only when this method is
            ' called.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolutionGetResolutionNumsFromRangeAsync(ByVal iStartNum As Long, ByVal iLastNum As Long)
            ' Forwards with a Nothing user state, so a handler of the completed event cannot tell
            ' two concurrent calls of this operation apart.
            Me.ResolutionGetResolutionNumsFromRangeAsync(iStartNum, iLastNum, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolutionGetResolutionNumsFromRangeAsync(ByVal iStartNum As Long, ByVal iLastNum As Long, ByVal userState As Object)
            ' The completion delegate is built once on the first Async call and stored in the
            ' field, so later calls reuse it instead of allocating a new one each time.
            If (Me.ResolutionGetResolutionNumsFromRangeOperationCompleted Is Nothing) Then
                Me.ResolutionGetResolutionNumsFromRangeOperationCompleted = AddressOf Me.OnResolutionGetResolutionNumsFromRangeOperationCompleted
            End If
            ' InvokeAsync returns at once. The completion is posted through the synchronization
            ' context captured at this moment, so in a Windows Forms or WPF caller the event is
            ' raised on the thread that started the call. A userState already used by a pending
            ' call on this client is rejected, so overlapping calls need distinct state objects.
            Me.InvokeAsync("ResolutionGetResolutionNumsFromRange", New Object() {iStartNum, iLastNum}, Me.ResolutionGetResolutionNumsFromRangeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Takes the completion args as a plain Object because the stored delegate has the
        ''' SendOrPostCallback signature that InvokeAsync requires.
        ''' </summary>
        Private Sub OnResolutionGetResolutionNumsFromRangeOperationCompleted(ByVal arg As Object)
            ' Tests the event's hidden backing field, which VB names after the event with an Event
            ' suffix. The typed args are built only when a handler is attached; with no
            ' subscribers the reply is dropped.
            If (Not (Me.ResolutionGetResolutionNumsFromRangeCompletedEvent) Is Nothing) Then
                ' The cast holds for calls started by the Async overload, since InvokeAsync posts
                ' an InvokeCompletedEventArgs to this callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the same response array the blocking form reads. Error carries any
                ' fault, and Cancelled is set after CancelAsync, so handlers need to check both
                ' before using the outcome.
                RaiseEvent ResolutionGetResolutionNumsFromRangeCompleted(Me, New ResolutionGetResolutionNumsFromRangeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same document-literal, wrapped binding as the range query; only the action name and the
        ''' single Integer parameter differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionGetResolutionNums", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionGetResolutionNums(ByVal Year As Integer) As System.Data.DataSet
            ' Year is the only element of the argument array. The client enforces no range, so any
            ' Integer, including 0 or a negative value, is sent as given.
            Dim results() As Object = Me.Invoke("ResolutionGetResolutionNums", New Object() {Year})
            ' Same index-0 extraction as the range query; a reply that is not a DataSet throws
            ' InvalidCastException here.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginResolutionGetResolutionNums(ByVal Year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the same request. asyncState comes back unchanged through
            ' IAsyncResult.AsyncState, so the callback can recover its context.
            Return Me.BeginInvoke("ResolutionGetResolutionNums", New Object() {Year}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolutionGetResolutionNums(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A missing response element gives Nothing here, so callers should handle Nothing as
            ' well as a DataSet with no rows.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolutionGetResolutionNumsAsync(ByVal Year As Integer)
            ' Forwards Year with a Nothing user state.
            Me.ResolutionGetResolutionNumsAsync(Year, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolutionGetResolutionNumsAsync(ByVal Year As Integer, ByVal userState As Object)
            If (Me.ResolutionGetResolutionNumsOperationCompleted Is Nothing) Then
                ' This field is separate from the other operations' fields, so the delegate built
                ' here routes completions only to OnResolutionGetResolutionNumsOperationCompleted.
                Me.ResolutionGetResolutionNumsOperationCompleted = AddressOf Me.OnResolutionGetResolutionNumsOperationCompleted
            End If
            ' Because the delegate is specific to this operation, a call started here completes
            ' only through ResolutionGetResolutionNumsCompleted.
            Me.InvokeAsync("ResolutionGetResolutionNums", New Object() {Year}, Me.ResolutionGetResolutionNumsOperationCompleted, userState)
        End Sub
        
        Private Sub OnResolutionGetResolutionNumsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ResolutionGetResolutionNumsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the response array, error, cancel flag and the caller's userState to the
                ' typed args in the same order the constructor receives them for every operation
                ' in this class.
                RaiseEvent ResolutionGetResolutionNumsCompleted(Me, New ResolutionGetResolutionNumsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ResolutionDelete has no return value, so the response carries no result element to read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ResolutionDelete(ByVal ResolutionID As Long)
            ' The array that Invoke returns is discarded. Success is shown only by the absence of
            ' an exception, and a fault from the service is thrown here as a SoapException.
            Me.Invoke("ResolutionDelete", New Object() {ResolutionID})
        End Sub
        
        '''<remarks/>
        Public Function BeginResolutionDelete(ByVal ResolutionID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' ResolutionID is boxed into the argument array when this is called, so later changes
            ' to the caller's variable do not affect the request.
            Return Me.BeginInvoke("ResolutionDelete", New Object() {ResolutionID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndResolutionDelete(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke must still be called even though nothing is returned. It completes the
            ' operation and surfaces any error the delete raised.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolutionDeleteAsync(ByVal ResolutionID As Long)
            ' Forwards the ID with a Nothing user state.
            Me.ResolutionDeleteAsync(ResolutionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolutionDeleteAsync(ByVal ResolutionID As Long, ByVal userState As Object)
            If (Me.ResolutionDeleteOperationCompleted Is Nothing) Then
                Me.ResolutionDeleteOperationCompleted = AddressOf Me.OnResolutionDeleteOperationCompleted
            End If
            ' When several deletes run at once, pass a distinct userState with each, such as the
            ' ID itself, so the handler can map each completion back to its resolution; the event
            ' carries no result.
            Me.InvokeAsync("ResolutionDelete", New Object() {ResolutionID}, Me.ResolutionDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnResolutionDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.ResolutionDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A plain AsyncCompletedEventArgs is raised because there is nothing to wrap, so
                ' handlers see only Error, Cancelled and UserState.
                RaiseEvent ResolutionDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ResolutionCheck sends one Long ID and returns a DataSet; the service decides what the
        ''' set holds.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionCheck", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionCheck(ByVal ResolutionID As Long) As System.Data.DataSet
            ' The ID is sent exactly as given. Zero or a negative value is not rejected on the
            ' client.
            Dim results() As Object = Me.Invoke("ResolutionCheck", New Object() {ResolutionID})
            ' A reply that is not a DataSet throws InvalidCastException here; a missing one gives
            ' Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginResolutionCheck(ByVal ResolutionID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' callback and asyncState are passed straight to BeginInvoke. This method adds no
            ' state of its own, so any number of these calls may be outstanding, each with its own
            ' IAsyncResult.
            Return Me.BeginInvoke("ResolutionCheck", New Object() {ResolutionID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolutionCheck(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the result from the array that EndInvoke returns, at the same index as the
            ' blocking form.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolutionCheckAsync(ByVal ResolutionID As Long)
            ' Forwards with a Nothing user state.
            Me.ResolutionCheckAsync(ResolutionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolutionCheckAsync(ByVal ResolutionID As Long, ByVal userState As Object)
            If (Me.ResolutionCheckOperationCompleted Is Nothing) Then
                ' Built only on the first ResolutionCheckAsync call; if the field were ever
                ' Nothing again, the next call would rebuild it.
                Me.ResolutionCheckOperationCompleted = AddressOf Me.OnResolutionCheckOperationCompleted
            End If
            Me.InvokeAsync("ResolutionCheck", New Object() {ResolutionID}, Me.ResolutionCheckOperationCompleted, userState)
        End Sub
        
        Private Sub OnResolutionCheckOperationCompleted(ByVal arg As Object)
            If (Not (Me.ResolutionCheckCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome for ResolutionCheckCompleted handlers, including the caller's
                ' userState so they can match a completion to its request.
                RaiseEvent ResolutionCheckCompleted(Me, New ResolutionCheckCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the neighbouring queries, this operation returns a String, so the response
        ''' element is read as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionGetIDandNameCSV", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionGetIDandNameCSV(ByVal sSearchPrefix As String) As String
            ' sSearchPrefix is sent as passed, with no trimming or checking on the client.
            Dim results() As Object = Me.Invoke("ResolutionGetIDandNameCSV", New Object() {sSearchPrefix})
            ' A missing reply element yields Nothing rather than an empty string, so callers
            ' should handle both before working with the text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginResolutionGetIDandNameCSV(ByVal sSearchPrefix As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ResolutionGetIDandNameCSV", New Object() {sSearchPrefix}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolutionGetIDandNameCSV(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String extraction as the blocking form, performed when the asynchronous call is
            ' collected.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolutionGetIDandNameCSVAsync(ByVal sSearchPrefix As String)
            ' Forwards the prefix with a Nothing user state.
            Me.ResolutionGetIDandNameCSVAsync(sSearchPrefix, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolutionGetIDandNameCSVAsync(ByVal sSearchPrefix As String, ByVal userState As Object)
            If (Me.ResolutionGetIDandNameCSVOperationCompleted Is Nothing) Then
                Me.ResolutionGetIDandNameCSVOperationCompleted = AddressOf Me.OnResolutionGetIDandNameCSVOperationCompleted
            End If
            ' The call returns immediately, and the text arrives only through
            ' ResolutionGetIDandNameCSVCompleted.
            Me.InvokeAsync("ResolutionGetIDandNameCSV", New Object() {sSearchPrefix}, Me.ResolutionGetIDandNameCSVOperationCompleted, userState)
        End Sub
        
        Private Sub OnResolutionGetIDandNameCSVOperationCompleted(ByVal arg As Object)
            If (Not (Me.ResolutionGetIDandNameCSVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed args only after the handler check above, so no allocation
                ' happens for unobserved completions.
                RaiseEvent ResolutionGetIDandNameCSVCompleted(Me, New ResolutionGetIDandNameCSVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ResolutionGet returns an M2Common.DB_1_0 rather than a DataSet. Its wire shape comes
        ''' from that type's XML serialization, so changes to the type must be matched by the
        ''' service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionGet(ByVal ResolutionID As Long, ByVal GetFileDataIfNewerThan As Date) As M2Common.DB_1_0
            ' GetFileDataIfNewerThan is a Date, a value type that cannot be Nothing, so every call
            ' sends some date. It follows ResolutionID in the argument array and is serialized as
            ' an XML dateTime.
            Dim results() As Object = Me.Invoke("ResolutionGet", New Object() {ResolutionID, GetFileDataIfNewerThan})
            ' CType throws if the reply is not an M2Common.DB_1_0, and a missing element gives
            ' Nothing.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginResolutionGet(ByVal ResolutionID As Long, ByVal GetFileDataIfNewerThan As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Both arguments are boxed into the array at this point, so the request in flight is
            ' not affected by later changes to the caller's variables.
            Return Me.BeginInvoke("ResolutionGet", New Object() {ResolutionID, GetFileDataIfNewerThan}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolutionGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same extraction as the blocking ResolutionGet.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolutionGetAsync(ByVal ResolutionID As Long, ByVal GetFileDataIfNewerThan As Date)
            ' Forwards both arguments unchanged with a Nothing user state.
            Me.ResolutionGetAsync(ResolutionID, GetFileDataIfNewerThan, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolutionGetAsync(ByVal ResolutionID As Long, ByVal GetFileDataIfNewerThan As Date, ByVal userState As Object)
            If (Me.ResolutionGetOperationCompleted Is Nothing) Then
                Me.ResolutionGetOperationCompleted = AddressOf Me.OnResolutionGetOperationCompleted
            End If
            ' The ID and the date are captured in this array when the call is made, in the same
            ' order as the blocking form.
            Me.InvokeAsync("ResolutionGet", New Object() {ResolutionID, GetFileDataIfNewerThan}, Me.ResolutionGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnResolutionGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ResolutionGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises ResolutionGetCompleted with the full response array. Handlers still need
                ' to check Error first, because a failed call carries no usable result.
                RaiseEvent ResolutionGetCompleted(Me, New ResolutionGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a String of IDs and a Boolean flag, in that order. The string's format is not
        ''' checked on the client; the service interprets it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MiniPacketGet_FromIDList", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MiniPacketGet_FromIDList(ByVal ResolutionIDs As String, ByVal fIncludeAttachment As Boolean) As M2Common.DB_1_0
            ' fIncludeAttachment is sent as an XML boolean.
            Dim results() As Object = Me.Invoke("MiniPacketGet_FromIDList", New Object() {ResolutionIDs, fIncludeAttachment})
            ' The response is read as M2Common.DB_1_0, the same type that ResolutionGet returns.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginMiniPacketGet_FromIDList(ByVal ResolutionIDs As String, ByVal fIncludeAttachment As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MiniPacketGet_FromIDList", New Object() {ResolutionIDs, fIncludeAttachment}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMiniPacketGet_FromIDList(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same extraction as the blocking form of MiniPacketGet_FromIDList.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MiniPacketGet_FromIDListAsync(ByVal ResolutionIDs As String, ByVal fIncludeAttachment As Boolean)
            ' Forwards the ID string and the flag with a Nothing user state.
            Me.MiniPacketGet_FromIDListAsync(ResolutionIDs, fIncludeAttachment, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MiniPacketGet_FromIDListAsync(ByVal ResolutionIDs As String, ByVal fIncludeAttachment As Boolean, ByVal userState As Object)
            If (Me.MiniPacketGet_FromIDListOperationCompleted Is Nothing) Then
                Me.MiniPacketGet_FromIDListOperationCompleted = AddressOf Me.OnMiniPacketGet_FromIDListOperationCompleted
            End If
            ' The delegate passed here belongs to this operation only, so a call started here
            ' completes through MiniPacketGet_FromIDListCompleted and never through another
            ' operation's event.
            Me.InvokeAsync("MiniPacketGet_FromIDList", New Object() {ResolutionIDs, fIncludeAttachment}, Me.MiniPacketGet_FromIDListOperationCompleted, userState)
        End Sub
        
        Private Sub OnMiniPacketGet_FromIDListOperationCompleted(ByVal arg As Object)
            If (Not (Me.MiniPacketGet_FromIDListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MiniPacketGet_FromIDListCompleted(Me, New MiniPacketGet_FromIDListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same ID-string request as MiniPacketGet_FromIDList, but with no attachment flag and a
        ''' different action name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionGet_FromIDList", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionGet_FromIDList(ByVal ResolutionIDs As String) As M2Common.DB_1_0
            ' The ID string is the single element of the argument array and is sent unchanged.
            Dim results() As Object = Me.Invoke("ResolutionGet_FromIDList", New Object() {ResolutionIDs})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginResolutionGet_FromIDList(ByVal ResolutionIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ResolutionGet_FromIDList", New Object() {ResolutionIDs}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolutionGet_FromIDList(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads index 0 of the array that EndInvoke returns, like the blocking form.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolutionGet_FromIDListAsync(ByVal ResolutionIDs As String)
            Me.ResolutionGet_FromIDListAsync(ResolutionIDs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolutionGet_FromIDListAsync(ByVal ResolutionIDs As String, ByVal userState As Object)
            If (Me.ResolutionGet_FromIDListOperationCompleted Is Nothing) Then
                Me.ResolutionGet_FromIDListOperationCompleted = AddressOf Me.OnResolutionGet_FromIDListOperationCompleted
            End If
            ' Completes through ResolutionGet_FromIDListCompleted; userState is passed back
            ' unchanged in its args.
            Me.InvokeAsync("ResolutionGet_FromIDList", New Object() {ResolutionIDs}, Me.ResolutionGet_FromIDListOperationCompleted, userState)
        End Sub
        
        Private Sub OnResolutionGet_FromIDListOperationCompleted(ByVal arg As Object)
            If (Not (Me.ResolutionGet_FromIDListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ResolutionGet_FromIDListCompleted(Me, New ResolutionGet_FromIDListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This and the two operations after it share one shape: a single Long ID in and an
        ''' M2Common.DB_1_0 out, differing only in action name and event.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionGetHistory", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionGetHistory(ByVal ResolutionID As Long) As M2Common.DB_1_0
            ' The ID is the only argument. The action string chosen here decides which history the
            ' service returns for it.
            Dim results() As Object = Me.Invoke("ResolutionGetHistory", New Object() {ResolutionID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginResolutionGetHistory(ByVal ResolutionID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ResolutionGetHistory", New Object() {ResolutionID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolutionGetHistory(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolutionGetHistoryAsync(ByVal ResolutionID As Long)
            Me.ResolutionGetHistoryAsync(ResolutionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolutionGetHistoryAsync(ByVal ResolutionID As Long, ByVal userState As Object)
            If (Me.ResolutionGetHistoryOperationCompleted Is Nothing) Then
                Me.ResolutionGetHistoryOperationCompleted = AddressOf Me.OnResolutionGetHistoryOperationCompleted
            End If
            ' Completions route to OnResolutionGetHistoryOperationCompleted through the field set
            ' just above.
            Me.InvokeAsync("ResolutionGetHistory", New Object() {ResolutionID}, Me.ResolutionGetHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnResolutionGetHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.ResolutionGetHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ResolutionGetHistoryCompleted(Me, New ResolutionGetHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionGetLinkHistory", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionGetLinkHistory(ByVal ResolutionID As Long) As M2Common.DB_1_0
            ' Same single-ID request shape as ResolutionGetHistory, sent under its own action
            ' name.
            Dim results() As Object = Me.Invoke("ResolutionGetLinkHistory", New Object() {ResolutionID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginResolutionGetLinkHistory(ByVal ResolutionID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ResolutionGetLinkHistory", New Object() {ResolutionID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolutionGetLinkHistory(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolutionGetLinkHistoryAsync(ByVal ResolutionID As Long)
            Me.ResolutionGetLinkHistoryAsync(ResolutionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolutionGetLinkHistoryAsync(ByVal ResolutionID As Long, ByVal userState As Object)
            If (Me.ResolutionGetLinkHistoryOperationCompleted Is Nothing) Then
                Me.ResolutionGetLinkHistoryOperationCompleted = AddressOf Me.OnResolutionGetLinkHistoryOperationCompleted
            End If
            ' A call started here completes only through ResolutionGetLinkHistoryCompleted.
            Me.InvokeAsync("ResolutionGetLinkHistory", New Object() {ResolutionID}, Me.ResolutionGetLinkHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnResolutionGetLinkHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.ResolutionGetLinkHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ResolutionGetLinkHistoryCompleted(Me, New ResolutionGetLinkHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionGetMeetingHistory", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionGetMeetingHistory(ByVal ResolutionID As Long) As M2Common.DB_1_0
            ' Same single-ID request shape again, under the meeting-history action.
            Dim results() As Object = Me.Invoke("ResolutionGetMeetingHistory", New Object() {ResolutionID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginResolutionGetMeetingHistory(ByVal ResolutionID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ResolutionGetMeetingHistory", New Object() {ResolutionID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolutionGetMeetingHistory(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolutionGetMeetingHistoryAsync(ByVal ResolutionID As Long)
            Me.ResolutionGetMeetingHistoryAsync(ResolutionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolutionGetMeetingHistoryAsync(ByVal ResolutionID As Long, ByVal userState As Object)
            If (Me.ResolutionGetMeetingHistoryOperationCompleted Is Nothing) Then
                Me.ResolutionGetMeetingHistoryOperationCompleted = AddressOf Me.OnResolutionGetMeetingHistoryOperationCompleted
            End If
            ' A call started here completes only through ResolutionGetMeetingHistoryCompleted,
            ' with the caller's userState passed back.
            Me.InvokeAsync("ResolutionGetMeetingHistory", New Object() {ResolutionID}, Me.ResolutionGetMeetingHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnResolutionGetMeetingHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.ResolutionGetMeetingHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ResolutionGetMeetingHistoryCompleted(Me, New ResolutionGetMeetingHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ResolutionApprovalUpdate is the only operation here with a ByRef parameter.
        ''' ClearApprovals is sent in the request and read back from the response, so the service
        ''' can change the caller's value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ResolutionApprovalUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResolutionApprovalUpdate(ByVal ResolutionApprovalID As Long, ByVal ResolutionApprovalStatusID As Integer, ByVal Comment As String, ByVal OriginalUpdated As Date, ByVal ToApprovalID As Long, ByRef ClearApprovals As Boolean) As M2Common.DB_1_0
            ' Array positions follow the parameter order, so a call with (5, 2, "ok", t, 9, False)
            ' sends ResolutionApprovalID 5, status 2, comment "ok", OriginalUpdated t,
            ' ToApprovalID 9 and ClearApprovals False.
            Dim results() As Object = Me.Invoke("ResolutionApprovalUpdate", New Object() {ResolutionApprovalID, ResolutionApprovalStatusID, Comment, OriginalUpdated, ToApprovalID, ClearApprovals})
            ' The response array holds the return value at index 0 and ClearApprovals at index 1.
            ' It is copied back before returning, so if False was sent and the service replies
            ' True, the caller's variable becomes True.
            ClearApprovals = CType(results(1),Boolean)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginResolutionApprovalUpdate(ByVal ResolutionApprovalID As Long, ByVal ResolutionApprovalStatusID As Integer, ByVal Comment As String, ByVal OriginalUpdated As Date, ByVal ToApprovalID As Long, ByVal ClearApprovals As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form takes ClearApprovals ByVal because nothing can be written back until
            ' completion. The returned value is recovered through the ByRef argument of
            ' EndResolutionApprovalUpdate.
            Return Me.BeginInvoke("ResolutionApprovalUpdate", New Object() {ResolutionApprovalID, ResolutionApprovalStatusID, Comment, OriginalUpdated, ToApprovalID, ClearApprovals}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolutionApprovalUpdate(ByVal asyncResult As System.IAsyncResult, ByRef ClearApprovals As Boolean) As M2Common.DB_1_0
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same write-back as the blocking form, done at End time: results(1) is copied into
            ' the caller's variable before the main result is returned.
            ClearApprovals = CType(results(1),Boolean)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolutionApprovalUpdateAsync(ByVal ResolutionApprovalID As Long, ByVal ResolutionApprovalStatusID As Integer, ByVal Comment As String, ByVal OriginalUpdated As Date, ByVal ToApprovalID As Long, ByVal ClearApprovals As Boolean)
            ' Forwards all six arguments with a Nothing user state. In this event-based form
            ' ClearApprovals is ByVal, so this call never updates the caller's variable.
            Me.ResolutionApprovalUpdateAsync(ResolutionApprovalID, ResolutionApprovalStatusID, Comment, OriginalUpdated, ToApprovalID, ClearApprovals, Nothing)
        End Sub
        
    End Class
    
End Namespace
