' Sends calls to a remote SOAP service and hands back its replies, offering each operation in up
' to three calling styles that all send the same positional argument array under the same
' operation name. The blocking form waits in Invoke and casts element 0 of the reply. The
' Begin/End pair follows the IAsyncResult pattern, so End must receive the object Begin returned.
' The Async overloads queue the call through InvokeAsync and report back through a per-operation
' callback delegate that is built on first use and kept in a field for every later call. That
' callback turns the framework's InvokeCompletedEventArgs into the operation's own completed
' event, so handlers must be attached to that event to see any result.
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
        Public Overloads Sub MinutesItemFindAsync(ByVal Text As String, ByVal SearchFullText As Boolean, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal VideoOnly As Boolean)
            ' Passing Nothing as userState means the completion event reports a Nothing UserState,
            ' so a handler cannot tell this call apart from other calls made through the same
            ' overload.
            Me.MinutesItemFindAsync(Text, SearchFullText, DateFrom, DateTo, VideoOnly, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MinutesItemFindAsync(ByVal Text As String, ByVal SearchFullText As Boolean, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal VideoOnly As Boolean, ByVal userState As Object)
            ' The callback delegate is built once and kept in the field, so every later
            ' MinutesItemFindAsync call reuses the same delegate instead of allocating a new one.
            If (Me.MinutesItemFindOperationCompleted Is Nothing) Then
                Me.MinutesItemFindOperationCompleted = AddressOf Me.OnMinutesItemFindOperationCompleted
            End If
            ' The array order Text, SearchFullText, DateFrom, DateTo, VideoOnly is positional and
            ' must line up with the parameters of the MinutesItemFind operation, because the
            ' values are serialized by position, not by name; the callback is posted back to the
            ' synchronization context that was current when this call was made.
            Me.InvokeAsync("MinutesItemFind", New Object() {Text, SearchFullText, DateFrom, DateTo, VideoOnly}, Me.MinutesItemFindOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished InvokeAsync call, whether it succeeded, failed or was cancelled;
        ''' the framework passes an InvokeCompletedEventArgs, which is why the cast below is
        ''' expected to hold.
        ''' </summary>
        Private Sub OnMinutesItemFindOperationCompleted(ByVal arg As Object)
            ' In VB an event's subscriber list can be reached as a field named after the event
            ' with an Event suffix; checking it skips building event args when nobody has
            ' subscribed.
            If (Not (Me.MinutesItemFindCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, so a handler
                ' should check Error and Cancelled before it reads the result.
                RaiseEvent MinutesItemFindCompleted(Me, New MinutesItemFindCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesGetItemHistory", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MinutesGetItemHistory(ByVal iType As Integer, ByVal ID As Long) As M2Common.DB_1_0
            ' Invoke blocks until the reply arrives and throws on a SOAP fault or a transport
            ' failure; the name passed must match this method so the framework finds the SOAP
            ' attribute above it.
            Dim results() As Object = Me.Invoke("MinutesGetItemHistory", New Object() {iType, ID})
            ' Element 0 holds the return value; CType leaves a Nothing reply as Nothing and throws
            ' InvalidCastException if an object of a different type comes back.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginMinutesGetItemHistory(ByVal iType As Integer, ByVal ID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once with the same two-element argument array as the blocking call; the
            ' caller must later pass the returned IAsyncResult to EndMinutesGetItemHistory to
            ' collect the result or any exception.
            Return Me.BeginInvoke("MinutesGetItemHistory", New Object() {iType, ID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMinutesGetItemHistory(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' EndInvoke waits if the request is still running and rethrows any fault or transport
            ' error that the call raised.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast matches the blocking MinutesGetItemHistory, so both styles give the caller
            ' the same typed result.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MinutesGetItemHistoryAsync(ByVal iType As Integer, ByVal ID As Long)
            ' Forwards with a Nothing user state; completion is still reported through
            ' MinutesGetItemHistoryCompleted.
            Me.MinutesGetItemHistoryAsync(iType, ID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MinutesGetItemHistoryAsync(ByVal iType As Integer, ByVal ID As Long, ByVal userState As Object)
            ' Lazy set-up of the cached callback, shared by every MinutesGetItemHistoryAsync call
            ' made on this instance.
            If (Me.MinutesGetItemHistoryOperationCompleted Is Nothing) Then
                Me.MinutesGetItemHistoryOperationCompleted = AddressOf Me.OnMinutesGetItemHistoryOperationCompleted
            End If
            ' The argument order iType then ID must stay as in the blocking call; the userState
            ' value comes back in the event args and can also be passed to CancelAsync to target
            ' this call.
            Me.InvokeAsync("MinutesGetItemHistory", New Object() {iType, ID}, Me.MinutesGetItemHistoryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for MinutesGetItemHistoryAsync; it does nothing when no handler is
        ''' attached, so an unobserved failure is silently dropped.
        ''' </summary>
        Private Sub OnMinutesGetItemHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.MinutesGetItemHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array is handed to MinutesGetItemHistoryCompletedEventArgs, which
                ' owns the conversion of element 0 for the handler.
                RaiseEvent MinutesGetItemHistoryCompleted(Me, New MinutesGetItemHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesGetUnaccepted", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MinutesGetUnaccepted() As M2Common.DB_1_0
            ' New Object(-1) {} declares an array with upper bound -1, that is, zero elements,
            ' because MinutesGetUnaccepted takes no parameters.
            Dim results() As Object = Me.Invoke("MinutesGetUnaccepted", New Object(-1) {})
            ' Even with no arguments the reply still carries the return value at index 0.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginMinutesGetUnaccepted(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty argument array; only callback and asyncState differ from the
            ' blocking form.
            Return Me.BeginInvoke("MinutesGetUnaccepted", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMinutesGetUnaccepted(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Must be given the IAsyncResult that BeginMinutesGetUnaccepted returned, or the
            ' framework cannot match it to the pending request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MinutesGetUnacceptedAsync()
            ' Forwards to the userState overload with Nothing, so handlers see a Nothing UserState
            ' for calls made this way.
            Me.MinutesGetUnacceptedAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MinutesGetUnacceptedAsync(ByVal userState As Object)
            ' The callback is built only the first time, so later calls on this instance reuse it.
            If (Me.MinutesGetUnacceptedOperationCompleted Is Nothing) Then
                Me.MinutesGetUnacceptedOperationCompleted = AddressOf Me.OnMinutesGetUnacceptedOperationCompleted
            End If
            ' A fresh empty array is made on each call; the callback stored in the field is shared
            ' across calls.
            Me.InvokeAsync("MinutesGetUnaccepted", New Object(-1) {}, Me.MinutesGetUnacceptedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the framework callback to the MinutesGetUnacceptedCompleted event.
        ''' </summary>
        Private Sub OnMinutesGetUnacceptedOperationCompleted(ByVal arg As Object)
            If (Not (Me.MinutesGetUnacceptedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values come straight from invokeArgs, so a cancelled or failed call
                ' still raises the event, with Cancelled or Error set.
                RaiseEvent MinutesGetUnacceptedCompleted(Me, New MinutesGetUnacceptedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MinutesUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' ds is sent as the single request parameter and the reply is read into a new object,
            ' so any changes made by the service reach the caller only through the returned value.
            Dim results() As Object = Me.Invoke("MinutesUpdate", New Object() {ds})
            ' The returned DB_1_0 is a separate instance from ds.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginMinutesUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Wraps ds in a one-element array exactly as MinutesUpdate does; the callback passed
            ' here may run on a worker thread, not the caller's context.
            Return Me.BeginInvoke("MinutesUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMinutesUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Rethrows any fault from the update, so errors surface at the End call rather than at
            ' BeginMinutesUpdate.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MinutesUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Forwards with a Nothing user state to the full overload.
            Me.MinutesUpdateAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MinutesUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' Built on first use and kept for later MinutesUpdateAsync calls.
            If (Me.MinutesUpdateOperationCompleted Is Nothing) Then
                Me.MinutesUpdateOperationCompleted = AddressOf Me.OnMinutesUpdateOperationCompleted
            End If
            ' ds is serialized when the request is sent, so changes made to it after this call may
            ' or may not be included.
            Me.InvokeAsync("MinutesUpdate", New Object() {ds}, Me.MinutesUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for MinutesUpdateAsync; no work is done without a subscriber.
        ''' </summary>
        Private Sub OnMinutesUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.MinutesUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives Error and Cancelled alongside the results, so it must test
                ' them before using the updated data.
                RaiseEvent MinutesUpdateCompleted(Me, New MinutesUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesFind", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MinutesFind(ByVal TextFields As MinutesFindTextFields, ByVal Text As String, ByVal Status As String, ByVal DateFields As MinutesFindDateFields, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal UserFields As MinutesFindUserFields, ByVal User As String, ByVal OtherFields As MinutesFindOtherFields, ByVal Other As String, ByVal Meetings As String, ByVal MeetingStatus As String, ByVal Limit As Integer) As M2Common.DB_1_0
            ' The thirteen values go in declaration order; swapping two strings such as User and
            ' Other would still serialize without error but would send each value under the
            ' other's parameter.
            Dim results() As Object = Me.Invoke("MinutesFind", New Object() {TextFields, Text, Status, DateFields, DateFrom, DateTo, UserFields, User, OtherFields, Other, Meetings, MeetingStatus, Limit})
            ' Index 0 is the search result set; Limit is only passed through, and how the service
            ' applies it is decided there.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginMinutesFind(ByVal TextFields As MinutesFindTextFields, ByVal Text As String, ByVal Status As String, ByVal DateFields As MinutesFindDateFields, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal UserFields As MinutesFindUserFields, ByVal User As String, ByVal OtherFields As MinutesFindOtherFields, ByVal Other As String, ByVal Meetings As String, ByVal MeetingStatus As String, ByVal Limit As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same thirteen-element array as MinutesFind, keeping callback and
            ' asyncState out of it, since those two belong to the asynchronous machinery and are
            ' not sent.
            Return Me.BeginInvoke("MinutesFind", New Object() {TextFields, Text, Status, DateFields, DateFrom, DateTo, UserFields, User, OtherFields, Other, Meetings, MeetingStatus, Limit}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMinutesFind(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Pairs with BeginMinutesFind; calling it before completion blocks the calling thread
            ' until the reply arrives.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MinutesFindAsync(ByVal TextFields As MinutesFindTextFields, ByVal Text As String, ByVal Status As String, ByVal DateFields As MinutesFindDateFields, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal UserFields As MinutesFindUserFields, ByVal User As String, ByVal OtherFields As MinutesFindOtherFields, ByVal Other As String, ByVal Meetings As String, ByVal MeetingStatus As String, ByVal Limit As Integer)
            ' Passes all thirteen search values plus Nothing as userState to the full overload.
            Me.MinutesFindAsync(TextFields, Text, Status, DateFields, DateFrom, DateTo, UserFields, User, OtherFields, Other, Meetings, MeetingStatus, Limit, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MinutesFindAsync(ByVal TextFields As MinutesFindTextFields, ByVal Text As String, ByVal Status As String, ByVal DateFields As MinutesFindDateFields, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal UserFields As MinutesFindUserFields, ByVal User As String, ByVal OtherFields As MinutesFindOtherFields, ByVal Other As String, ByVal Meetings As String, ByVal MeetingStatus As String, ByVal Limit As Integer, ByVal userState As Object)
            ' Shares one cached delegate across all MinutesFindAsync calls on this instance.
            If (Me.MinutesFindOperationCompleted Is Nothing) Then
                Me.MinutesFindOperationCompleted = AddressOf Me.OnMinutesFindOperationCompleted
            End If
            ' Keep this array identical in order to the one in MinutesFind; the two lists are
            ' written separately, so a parameter added to one must also be added to the other.
            Me.InvokeAsync("MinutesFind", New Object() {TextFields, Text, Status, DateFields, DateFrom, DateTo, UserFields, User, OtherFields, Other, Meetings, MeetingStatus, Limit}, Me.MinutesFindOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises MinutesFindCompleted only when a handler exists.
        ''' </summary>
        Private Sub OnMinutesFindOperationCompleted(ByVal arg As Object)
            If (Not (Me.MinutesFindCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole results array is forwarded, not just element 0, so the event args
                ' decide how to read the result.
                RaiseEvent MinutesFindCompleted(Me, New MinutesFindCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesIndexArchive", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MinutesIndexArchive(ByVal StartDate As Date, ByVal EndDate As Date, ByVal MeetingGroupID As Long) As M2Common.DB_1_0
            ' The order StartDate, EndDate, MeetingGroupID is positional; passing the dates the
            ' other way round would still send a valid request with a reversed range.
            Dim results() As Object = Me.Invoke("MinutesIndexArchive", New Object() {StartDate, EndDate, MeetingGroupID})
            ' Index 0 carries the reply as a DB_1_0 value.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginMinutesIndexArchive(ByVal StartDate As Date, ByVal EndDate As Date, ByVal MeetingGroupID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns immediately; the result is read with EndMinutesIndexArchive using the
            ' returned IAsyncResult.
            Return Me.BeginInvoke("MinutesIndexArchive", New Object() {StartDate, EndDate, MeetingGroupID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMinutesIndexArchive(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Waits if needed and rethrows any error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MinutesIndexArchiveAsync(ByVal StartDate As Date, ByVal EndDate As Date, ByVal MeetingGroupID As Long)
            ' Forwards with a Nothing user state.
            Me.MinutesIndexArchiveAsync(StartDate, EndDate, MeetingGroupID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MinutesIndexArchiveAsync(ByVal StartDate As Date, ByVal EndDate As Date, ByVal MeetingGroupID As Long, ByVal userState As Object)
            ' Creates the callback delegate only on the first MinutesIndexArchiveAsync call.
            If (Me.MinutesIndexArchiveOperationCompleted Is Nothing) Then
                Me.MinutesIndexArchiveOperationCompleted = AddressOf Me.OnMinutesIndexArchiveOperationCompleted
            End If
            ' Same three-element order as the blocking call; userState is returned untouched in
            ' the completion args.
            Me.InvokeAsync("MinutesIndexArchive", New Object() {StartDate, EndDate, MeetingGroupID}, Me.MinutesIndexArchiveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for MinutesIndexArchiveAsync.
        ''' </summary>
        Private Sub OnMinutesIndexArchiveOperationCompleted(ByVal arg As Object)
            If (Not (Me.MinutesIndexArchiveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed call still raises the event, with Error set, so handlers must check it.
                RaiseEvent MinutesIndexArchiveCompleted(Me, New MinutesIndexArchiveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesArchive", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MinutesArchive(ByVal StartDate As Date, ByVal EndDate As Date, ByVal IncludeUnfinalized As Boolean, ByVal MeetingGroupID As Long) As M2Common.DB_1_0
            ' IncludeUnfinalized sits third, between EndDate and MeetingGroupID, so the four
            ' values must keep this exact order for the parameters to line up.
            Dim results() As Object = Me.Invoke("MinutesArchive", New Object() {StartDate, EndDate, IncludeUnfinalized, MeetingGroupID})
            ' Index 0 holds the archive reply.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginMinutesArchive(ByVal StartDate As Date, ByVal EndDate As Date, ByVal IncludeUnfinalized As Boolean, ByVal MeetingGroupID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback and asyncState stay outside the four-element argument array.
            Return Me.BeginInvoke("MinutesArchive", New Object() {StartDate, EndDate, IncludeUnfinalized, MeetingGroupID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMinutesArchive(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Completes a BeginMinutesArchive call and rethrows its error, if any.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MinutesArchiveAsync(ByVal StartDate As Date, ByVal EndDate As Date, ByVal IncludeUnfinalized As Boolean, ByVal MeetingGroupID As Long)
            ' Forwards with a Nothing user state.
            Me.MinutesArchiveAsync(StartDate, EndDate, IncludeUnfinalized, MeetingGroupID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MinutesArchiveAsync(ByVal StartDate As Date, ByVal EndDate As Date, ByVal IncludeUnfinalized As Boolean, ByVal MeetingGroupID As Long, ByVal userState As Object)
            ' First-use set-up of the MinutesArchiveAsync callback.
            If (Me.MinutesArchiveOperationCompleted Is Nothing) Then
                Me.MinutesArchiveOperationCompleted = AddressOf Me.OnMinutesArchiveOperationCompleted
            End If
            ' Same four-element order as MinutesArchive.
            Me.InvokeAsync("MinutesArchive", New Object() {StartDate, EndDate, IncludeUnfinalized, MeetingGroupID}, Me.MinutesArchiveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the framework's completion args into MinutesArchiveCompleted.
        ''' </summary>
        Private Sub OnMinutesArchiveOperationCompleted(ByVal arg As Object)
            If (Not (Me.MinutesArchiveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged.
                RaiseEvent MinutesArchiveCompleted(Me, New MinutesArchiveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesWebUpload", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub MinutesWebUpload(ByVal MinutesID As Integer, ByVal MeetingID As Integer, ByVal Recipients As String)
            ' The operation returns nothing, so the array Invoke returns is ignored; a SOAP fault
            ' still surfaces here as an exception.
            Me.Invoke("MinutesWebUpload", New Object() {MinutesID, MeetingID, Recipients})
        End Sub
        
        '''<remarks/>
        Public Function BeginMinutesWebUpload(ByVal MinutesID As Integer, ByVal MeetingID As Integer, ByVal Recipients As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The order is MinutesID, MeetingID, then Recipients, matching the blocking call.
            Return Me.BeginInvoke("MinutesWebUpload", New Object() {MinutesID, MeetingID, Recipients}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndMinutesWebUpload(ByVal asyncResult As System.IAsyncResult)
            ' There is no value to return, but EndInvoke is still needed to finish the call and to
            ' surface any error.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MinutesWebUploadAsync(ByVal MinutesID As Integer, ByVal MeetingID As Integer, ByVal Recipients As String)
            ' Forwards with a Nothing user state.
            Me.MinutesWebUploadAsync(MinutesID, MeetingID, Recipients, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MinutesWebUploadAsync(ByVal MinutesID As Integer, ByVal MeetingID As Integer, ByVal Recipients As String, ByVal userState As Object)
            ' Set up once, then reused by later MinutesWebUploadAsync calls.
            If (Me.MinutesWebUploadOperationCompleted Is Nothing) Then
                Me.MinutesWebUploadOperationCompleted = AddressOf Me.OnMinutesWebUploadOperationCompleted
            End If
            ' Three-element array in the same order as MinutesWebUpload.
            Me.InvokeAsync("MinutesWebUpload", New Object() {MinutesID, MeetingID, Recipients}, Me.MinutesWebUploadOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for the upload, which has no return value.
        ''' </summary>
        Private Sub OnMinutesWebUploadOperationCompleted(ByVal arg As Object)
            If (Not (Me.MinutesWebUploadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no return value there are no results to carry, so plain
                ' AsyncCompletedEventArgs is raised with only Error, Cancelled and UserState.
                RaiseEvent MinutesWebUploadCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesPublish", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MinutesPublish(ByVal MinutesID As Integer, ByVal FinalizeDate As Date, ByVal PublishDate As Date, ByVal WebUploadVersions As Byte, ByVal DistributionListID_Full As Integer, ByVal DistributionListID_Public As Integer, ByVal DistributionListID_Board As Integer, ByVal DistributionListID_Staff As Integer, ByVal DistributionMessage As String, ByVal AttachDocuments As Boolean) As M2Common.DB_1_0
            ' Ten values in declaration order; WebUploadVersions is a Byte, so only 0 to 255 can
            ' be passed, and the four distribution list IDs Full, Public, Board and Staff are told
            ' apart only by their position.
            Dim results() As Object = Me.Invoke("MinutesPublish", New Object() {MinutesID, FinalizeDate, PublishDate, WebUploadVersions, DistributionListID_Full, DistributionListID_Public, DistributionListID_Board, DistributionListID_Staff, DistributionMessage, AttachDocuments})
            ' Index 0 holds the publish reply as a DB_1_0 value.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginMinutesPublish(ByVal MinutesID As Integer, ByVal FinalizeDate As Date, ByVal PublishDate As Date, ByVal WebUploadVersions As Byte, ByVal DistributionListID_Full As Integer, ByVal DistributionListID_Public As Integer, ByVal DistributionListID_Board As Integer, ByVal DistributionListID_Staff As Integer, ByVal DistributionMessage As String, ByVal AttachDocuments As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same ten-element array; a mismatch with MinutesPublish in order would send values to
            ' the wrong parameters without any error.
            Return Me.BeginInvoke("MinutesPublish", New Object() {MinutesID, FinalizeDate, PublishDate, WebUploadVersions, DistributionListID_Full, DistributionListID_Public, DistributionListID_Board, DistributionListID_Staff, DistributionMessage, AttachDocuments}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMinutesPublish(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Rethrows any fault from publishing when the result is collected.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MinutesPublishAsync(ByVal MinutesID As Integer, ByVal FinalizeDate As Date, ByVal PublishDate As Date, ByVal WebUploadVersions As Byte, ByVal DistributionListID_Full As Integer, ByVal DistributionListID_Public As Integer, ByVal DistributionListID_Board As Integer, ByVal DistributionListID_Staff As Integer, ByVal DistributionMessage As String, ByVal AttachDocuments As Boolean)
            ' Forwards all ten values with a Nothing user state.
            Me.MinutesPublishAsync(MinutesID, FinalizeDate, PublishDate, WebUploadVersions, DistributionListID_Full, DistributionListID_Public, DistributionListID_Board, DistributionListID_Staff, DistributionMessage, AttachDocuments, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MinutesPublishAsync(ByVal MinutesID As Integer, ByVal FinalizeDate As Date, ByVal PublishDate As Date, ByVal WebUploadVersions As Byte, ByVal DistributionListID_Full As Integer, ByVal DistributionListID_Public As Integer, ByVal DistributionListID_Board As Integer, ByVal DistributionListID_Staff As Integer, ByVal DistributionMessage As String, ByVal AttachDocuments As Boolean, ByVal userState As Object)
            ' The MinutesPublishAsync callback is built once and cached.
            If (Me.MinutesPublishOperationCompleted Is Nothing) Then
                Me.MinutesPublishOperationCompleted = AddressOf Me.OnMinutesPublishOperationCompleted
            End If
            ' Order must match MinutesPublish exactly, with the Byte, Integer, String and Boolean
            ' positions unchanged.
            Me.InvokeAsync("MinutesPublish", New Object() {MinutesID, FinalizeDate, PublishDate, WebUploadVersions, DistributionListID_Full, DistributionListID_Public, DistributionListID_Board, DistributionListID_Staff, DistributionMessage, AttachDocuments}, Me.MinutesPublishOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises MinutesPublishCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnMinutesPublishOperationCompleted(ByVal arg As Object)
            If (Not (Me.MinutesPublishCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler gets the raw results array wrapped in
                ' MinutesPublishCompletedEventArgs, together with the error and cancel state.
                RaiseEvent MinutesPublishCompleted(Me, New MinutesPublishCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/OrgGroupTypeDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub OrgGroupTypeDelete(ByVal OrgGroupTypeID As Integer)
            ' Nothing is returned, so the results are ignored; a fault from the delete is thrown
            ' here.
            Me.Invoke("OrgGroupTypeDelete", New Object() {OrgGroupTypeID})
        End Sub
        
        '''<remarks/>
        Public Function BeginOrgGroupTypeDelete(ByVal OrgGroupTypeID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete with OrgGroupTypeID as the only argument.
            Return Me.BeginInvoke("OrgGroupTypeDelete", New Object() {OrgGroupTypeID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndOrgGroupTypeDelete(ByVal asyncResult As System.IAsyncResult)
            ' Needed to complete the delete and surface its error, even though there is no result.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OrgGroupTypeDeleteAsync(ByVal OrgGroupTypeID As Integer)
            ' Forwards with a Nothing user state.
            Me.OrgGroupTypeDeleteAsync(OrgGroupTypeID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OrgGroupTypeDeleteAsync(ByVal OrgGroupTypeID As Integer, ByVal userState As Object)
            ' Lazy, one-time creation of the OrgGroupTypeDeleteAsync callback.
            If (Me.OrgGroupTypeDeleteOperationCompleted Is Nothing) Then
                Me.OrgGroupTypeDeleteOperationCompleted = AddressOf Me.OnOrgGroupTypeDeleteOperationCompleted
            End If
            ' The single ID is sent in a one-element array.
            Me.InvokeAsync("OrgGroupTypeDelete", New Object() {OrgGroupTypeID}, Me.OrgGroupTypeDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for the delete.
        ''' </summary>
        Private Sub OnOrgGroupTypeDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.OrgGroupTypeDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with the upload, the plain AsyncCompletedEventArgs is used because a delete
                ' returns no value.
                RaiseEvent OrgGroupTypeDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/OrgGroupTypeGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OrgGroupTypeGet(ByVal OrgGroupTypeID As Integer) As M2Common.DB_1_0
            ' Fetches by OrgGroupTypeID; index 0 of the reply is cast on the next line.
            Dim results() As Object = Me.Invoke("OrgGroupTypeGet", New Object() {OrgGroupTypeID})
            ' A Nothing reply stays Nothing; an object of another type throws
            ' InvalidCastException.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginOrgGroupTypeGet(ByVal OrgGroupTypeID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same one-element array as OrgGroupTypeGet.
            Return Me.BeginInvoke("OrgGroupTypeGet", New Object() {OrgGroupTypeID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndOrgGroupTypeGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Collects the fetched value, rethrowing any call error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OrgGroupTypeGetAsync(ByVal OrgGroupTypeID As Integer)
            ' Forwards with a Nothing user state.
            Me.OrgGroupTypeGetAsync(OrgGroupTypeID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OrgGroupTypeGetAsync(ByVal OrgGroupTypeID As Integer, ByVal userState As Object)
            ' The callback is created once per instance and reused.
            If (Me.OrgGroupTypeGetOperationCompleted Is Nothing) Then
                Me.OrgGroupTypeGetOperationCompleted = AddressOf Me.OnOrgGroupTypeGetOperationCompleted
            End If
            ' userState comes back in OrgGroupTypeGetCompletedEventArgs so callers can match
            ' overlapping fetches.
            Me.InvokeAsync("OrgGroupTypeGet", New Object() {OrgGroupTypeID}, Me.OrgGroupTypeGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises OrgGroupTypeGetCompleted only when there is a subscriber.
        ''' </summary>
        Private Sub OnOrgGroupTypeGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.OrgGroupTypeGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array is passed unconverted to OrgGroupTypeGetCompletedEventArgs.
                RaiseEvent OrgGroupTypeGetCompleted(Me, New OrgGroupTypeGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/OrgGroupTypeUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OrgGroupTypeUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' ds goes out as the single parameter; the changed data returns only as the new DB_1_0
            ' value, not by changing ds.
            Dim results() As Object = Me.Invoke("OrgGroupTypeUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Function BeginOrgGroupTypeUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same update without blocking; collect its result with
            ' EndOrgGroupTypeUpdate.
            Return Me.BeginInvoke("OrgGroupTypeUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndOrgGroupTypeUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Waits if needed, rethrows any fault and casts index 0 to DB_1_0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OrgGroupTypeUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Forwards ds with a Nothing user state to the overload that takes userState, so
            ' completion handlers see UserState as Nothing.
            Me.OrgGroupTypeUpdateAsync(ds, Nothing)
        End Sub
        
    End Class
    
End Namespace
