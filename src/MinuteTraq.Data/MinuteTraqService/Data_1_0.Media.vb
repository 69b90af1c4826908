' Exposes remote SOAP operations on projects, media, media vaults, minutes positions and media
' encoders as client methods that serialize their arguments and return the deserialized reply.
' Each operation offers up to three calling shapes over the same named web method: a blocking call
' through Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and an event-based Async
' overload through InvokeAsync that reports back through a Completed event. The Async path relies
' on a per-operation delegate field that is filled on the first call and reused afterwards. It
' also uses a private handler that turns the base class's completion object into the event's
' arguments. Every path passes the operation name as a string and an argument array, and the order
' of that array must follow the parameters of the attributed method with that name.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MinuteTraqService
    
    Partial Public Class Data_1_0
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts OrgGroupTypeUpdate without blocking, and the reply comes back later through
        ''' OnOrgGroupTypeUpdateOperationCompleted. userState travels with the call and returns in
        ''' the event arguments, so a caller can tell overlapping calls apart or name one to
        ''' CancelAsync.
        ''' </summary>
        Public Overloads Sub OrgGroupTypeUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' The completion delegate is created only while the field is still Nothing, so every
            ' later call reuses the same delegate instead of allocating a new one.
            If (Me.OrgGroupTypeUpdateOperationCompleted Is Nothing) Then
                Me.OrgGroupTypeUpdateOperationCompleted = AddressOf Me.OnOrgGroupTypeUpdateOperationCompleted
            End If
            ' InvokeAsync returns at once. Under the event-based async pattern, the callback is
            ' posted to the synchronization context captured here, so a UI caller gets the event
            ' on its own thread.
            Me.InvokeAsync("OrgGroupTypeUpdate", New Object() {ds}, Me.OrgGroupTypeUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous call ends, whether it succeeded, failed or was cancelled. arg
        ''' arrives typed as Object even though it holds the base class's InvokeCompletedEventArgs,
        ''' which is why the cast below is needed.
        ''' </summary>
        Private Sub OnOrgGroupTypeUpdateOperationCompleted(ByVal arg As Object)
            ' OrgGroupTypeUpdateCompletedEvent is the backing delegate field VB keeps behind the
            ' OrgGroupTypeUpdateCompleted event. When no handler is attached it is Nothing, and
            ' the cast and argument allocation are skipped.
            If (Not (Me.OrgGroupTypeUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed on unchanged, so a handler
                ' should check Error and Cancelled before it uses the result.
                RaiseEvent OrgGroupTypeUpdateCompleted(Me, New OrgGroupTypeUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attribute sets the SOAPAction value and the request and response namespaces. Literal
        ''' use with the Wrapped style places ProjectID inside an element named after the operation,
        ''' so the parameter name is part of the message and renaming it changes what the server
        ''' receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ProjectDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ProjectDelete(ByVal ProjectID As Integer)
            ' Blocks until the server replies, and a SOAP fault surfaces here as a SoapException.
            ' The result array Invoke returns is ignored because the operation has no return
            ' value.
            Me.Invoke("ProjectDelete", New Object() {ProjectID})
        End Sub
        
        ''' <summary>
        ''' Sends the same ProjectDelete request but returns at once. callback, if given, runs when
        ''' the reply arrives, and asyncState comes back as the AsyncState of the returned
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginProjectDelete(ByVal ProjectID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProjectDelete", New Object() {ProjectID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Needs the IAsyncResult from BeginProjectDelete. It waits if the call is still running
        ''' and rethrows any failure, so it should be called even though nothing is returned.
        ''' </summary>
        Public Sub EndProjectDelete(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState, so the completed event carries no caller token that could
        ''' tell overlapping ProjectDelete calls apart.
        ''' </summary>
        Public Overloads Sub ProjectDeleteAsync(ByVal ProjectID As Integer)
            Me.ProjectDeleteAsync(ProjectID, Nothing)
        End Sub
        
        Public Overloads Sub ProjectDeleteAsync(ByVal ProjectID As Integer, ByVal userState As Object)
            ' The ProjectDeleteOperationCompleted field is assigned on the first call only and
            ' then shared by every later ProjectDeleteAsync call on this instance.
            If (Me.ProjectDeleteOperationCompleted Is Nothing) Then
                Me.ProjectDeleteOperationCompleted = AddressOf Me.OnProjectDeleteOperationCompleted
            End If
            Me.InvokeAsync("ProjectDelete", New Object() {ProjectID}, Me.ProjectDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class's completion object into the ProjectDeleteCompleted event, and
        ''' does so only when a handler is attached.
        ''' </summary>
        Private Sub OnProjectDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.ProjectDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A delete has no reply value, so the plain AsyncCompletedEventArgs is raised with
                ' just the error, the cancel flag and userState.
                RaiseEvent ProjectDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ProjectGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProjectGet(ByVal ProjectID As Integer) As M2Common.DB_1_0
            ' Invoke returns the reply values as an object array whose element 0 is the return
            ' value.
            Dim results() As Object = Me.Invoke("ProjectGet", New Object() {ProjectID})
            ' The cast throws an InvalidCastException if element 0 holds another type. If element
            ' 0 is Nothing, CType yields Nothing, and the caller receives Nothing rather than an
            ' error.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginProjectGet(ByVal ProjectID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts ProjectGet without blocking, and the typed result is read later through
            ' EndProjectGet.
            Return Me.BeginInvoke("ProjectGet", New Object() {ProjectID}, callback, asyncState)
        End Function
        
        Public Function EndProjectGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' EndInvoke waits for the call and rethrows its failure. results(0) is then cast
            ' exactly as in ProjectGet, so both paths hand back the same kind of value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub ProjectGetAsync(ByVal ProjectID As Integer)
            ' Forwards with userState Nothing to the two-argument overload, which does the actual
            ' work.
            Me.ProjectGetAsync(ProjectID, Nothing)
        End Sub
        
        Public Overloads Sub ProjectGetAsync(ByVal ProjectID As Integer, ByVal userState As Object)
            ' Same lazy setup: ProjectGetOperationCompleted is filled once and reused for later
            ' calls.
            If (Me.ProjectGetOperationCompleted Is Nothing) Then
                Me.ProjectGetOperationCompleted = AddressOf Me.OnProjectGetOperationCompleted
            End If
            ' ProjectID is the only element of the argument array, matching the single parameter
            ' of ProjectGet.
            Me.InvokeAsync("ProjectGet", New Object() {ProjectID}, Me.ProjectGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnProjectGetOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when nothing is listening to ProjectGetCompleted.
            If (Not (Me.ProjectGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is passed on, and the reply sits at index 0 as in the
                ' blocking path.
                RaiseEvent ProjectGetCompleted(Me, New ProjectGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same literal, wrapped binding as the other operations, with ds as the single wrapped
        ''' child element of the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/ProjectUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProjectUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' ds is serialized into the request, and the reply is deserialized into a separate
            ' object. Values the server sets come back only in the returned object, not in ds
            ' itself.
            Dim results() As Object = Me.Invoke("ProjectUpdate", New Object() {ds})
            ' The returned value is cast to the same type that was sent.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginProjectUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Queues the same ProjectUpdate request, with ds as the only argument, and returns
            ' immediately.
            Return Me.BeginInvoke("ProjectUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndProjectUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Must be given the IAsyncResult from BeginProjectUpdate. The updated object is
            ' element 0 of the result array.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub ProjectUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Shorthand overload with no userState.
            Me.ProjectUpdateAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub ProjectUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' The delegate is created on first use only, so repeated ProjectUpdateAsync calls
            ' share one callback.
            If (Me.ProjectUpdateOperationCompleted Is Nothing) Then
                Me.ProjectUpdateOperationCompleted = AddressOf Me.OnProjectUpdateOperationCompleted
            End If
            ' ds goes out in a one-element array, like in the blocking ProjectUpdate, so both
            ' paths send the same message.
            Me.InvokeAsync("ProjectUpdate", New Object() {ds}, Me.ProjectUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnProjectUpdateOperationCompleted(ByVal arg As Object)
            ' Raises ProjectUpdateCompleted only when a handler is attached.
            If (Not (Me.ProjectUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The completion data is passed on as is, and a handler should test Error before
                ' it reads the returned object.
                RaiseEvent ProjectUpdateCompleted(Me, New ProjectUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Maps MediaDelete to the server operation of the same name, with MediaID as its only
        ''' wrapped parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub MediaDelete(ByVal MediaID As Integer)
            ' Blocks until the server acknowledges, and throws if the server returns a fault.
            ' There is no value to return.
            Me.Invoke("MediaDelete", New Object() {MediaID})
        End Sub
        
        Public Function BeginMediaDelete(ByVal MediaID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of MediaDelete, which must later be finished with EndMediaDelete.
            Return Me.BeginInvoke("MediaDelete", New Object() {MediaID}, callback, asyncState)
        End Function
        
        Public Sub EndMediaDelete(ByVal asyncResult As System.IAsyncResult)
            ' Waits if needed and rethrows any failure of the delete that was started with
            ' BeginMediaDelete.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub MediaDeleteAsync(ByVal MediaID As Integer)
            ' Delegates with userState Nothing.
            Me.MediaDeleteAsync(MediaID, Nothing)
        End Sub
        
        Public Overloads Sub MediaDeleteAsync(ByVal MediaID As Integer, ByVal userState As Object)
            ' MediaDeleteOperationCompleted is created once and then reused by every
            ' MediaDeleteAsync call.
            If (Me.MediaDeleteOperationCompleted Is Nothing) Then
                Me.MediaDeleteOperationCompleted = AddressOf Me.OnMediaDeleteOperationCompleted
            End If
            ' The callback posted back after the request ends is the shared delegate set just
            ' above.
            Me.InvokeAsync("MediaDelete", New Object() {MediaID}, Me.MediaDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnMediaDeleteOperationCompleted(ByVal arg As Object)
            ' Does nothing when MediaDeleteCompleted has no handler.
            If (Not (Me.MediaDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with the other deletes, only error, cancel flag and userState are reported,
                ' because there is no result.
                RaiseEvent MediaDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' With the Wrapped style, the four values go out as child elements named after the
        ''' parameters. Those names and their order form the request layout the server reads.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MediaGet(ByVal MediaID As Integer, ByVal MeetingID As Integer, ByVal MediaEventID As Integer, ByVal fRetrieveTranscript As Boolean) As M2Common.DB_1_0
            ' The base class pairs array positions with the parameters of the method found under
            ' the name MediaGet. Swapping MediaID and MeetingID here would still compile but would
            ' send each ID under the other's element; for example, 5 and 9 would reach the server
            ' as MeetingID 5 and MediaID 9.
            Dim results() As Object = Me.Invoke("MediaGet", New Object() {MediaID, MeetingID, MediaEventID, fRetrieveTranscript})
            ' As in the other reads, element 0 of the reply holds the typed result.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginMediaGet(ByVal MediaID As Integer, ByVal MeetingID As Integer, ByVal MediaEventID As Integer, ByVal fRetrieveTranscript As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same four-element array in the same order as the blocking MediaGet, so both
            ' paths send identical requests.
            Return Me.BeginInvoke("MediaGet", New Object() {MediaID, MeetingID, MediaEventID, fRetrieveTranscript}, callback, asyncState)
        End Function
        
        Public Function EndMediaGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Finishes a BeginMediaGet call, rethrowing any failure, and unpacks results(0).
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub MediaGetAsync(ByVal MediaID As Integer, ByVal MeetingID As Integer, ByVal MediaEventID As Integer, ByVal fRetrieveTranscript As Boolean)
            ' Forwards all four arguments unchanged, adding Nothing as userState.
            Me.MediaGetAsync(MediaID, MeetingID, MediaEventID, fRetrieveTranscript, Nothing)
        End Sub
        
        Public Overloads Sub MediaGetAsync(ByVal MediaID As Integer, ByVal MeetingID As Integer, ByVal MediaEventID As Integer, ByVal fRetrieveTranscript As Boolean, ByVal userState As Object)
            ' Lazy creation of the shared completion delegate for MediaGet.
            If (Me.MediaGetOperationCompleted Is Nothing) Then
                Me.MediaGetOperationCompleted = AddressOf Me.OnMediaGetOperationCompleted
            End If
            ' The argument order must stay in step with MediaGet, for the same reason as in the
            ' blocking call.
            Me.InvokeAsync("MediaGet", New Object() {MediaID, MeetingID, MediaEventID, fRetrieveTranscript}, Me.MediaGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnMediaGetOperationCompleted(ByVal arg As Object)
            ' The handler body runs only when MediaGetCompleted has listeners.
            If (Not (Me.MediaGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The full Results array is handed to MediaGetCompletedEventArgs together with the
                ' error, cancel flag and userState.
                RaiseEvent MediaGetCompleted(Me, New MediaGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for MediaUpdate, with ds as the only wrapped parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MediaUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' ds is sent, and the reply is a separately deserialized object rather than ds itself.
            Dim results() As Object = Me.Invoke("MediaUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginMediaUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts MediaUpdate without blocking. asyncState is returned unchanged through the
            ' IAsyncResult.
            Return Me.BeginInvoke("MediaUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndMediaUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Finishes the call from BeginMediaUpdate and casts the reply at index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub MediaUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Overload with no userState, which calls the full form.
            Me.MediaUpdateAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub MediaUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' The MediaUpdateOperationCompleted delegate is set once and then shared.
            If (Me.MediaUpdateOperationCompleted Is Nothing) Then
                Me.MediaUpdateOperationCompleted = AddressOf Me.OnMediaUpdateOperationCompleted
            End If
            ' Sends ds in a one-element array, as the blocking MediaUpdate does.
            Me.InvokeAsync("MediaUpdate", New Object() {ds}, Me.MediaUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnMediaUpdateOperationCompleted(ByVal arg As Object)
            ' Avoids allocating event arguments when nobody has subscribed.
            If (Not (Me.MediaUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion data is forwarded unchanged to MediaUpdateCompleted handlers.
                RaiseEvent MediaUpdateCompleted(Me, New MediaUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for MediaGetStatusList, whose single wrapped parameter is iEncoderID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaGetStatusList", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MediaGetStatusList(ByVal iEncoderID As Integer) As System.Data.DataTable
            ' Sends the encoder ID and waits for the reply.
            Dim results() As Object = Me.Invoke("MediaGetStatusList", New Object() {iEncoderID})
            ' Unlike most operations here, the reply is cast to System.Data.DataTable. A reply of
            ' another type fails at this cast.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Function BeginMediaGetStatusList(ByVal iEncoderID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts MediaGetStatusList in the background, and the table is read later in
            ' EndMediaGetStatusList.
            Return Me.BeginInvoke("MediaGetStatusList", New Object() {iEncoderID}, callback, asyncState)
        End Function
        
        Public Function EndMediaGetStatusList(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
            ' Waits for the call and rethrows its failure before casting results(0) to a
            ' DataTable.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub MediaGetStatusListAsync(ByVal iEncoderID As Integer)
            ' Forwards with userState Nothing.
            Me.MediaGetStatusListAsync(iEncoderID, Nothing)
        End Sub
        
        Public Overloads Sub MediaGetStatusListAsync(ByVal iEncoderID As Integer, ByVal userState As Object)
            ' Shared completion delegate for MediaGetStatusList, created on the first Async call.
            If (Me.MediaGetStatusListOperationCompleted Is Nothing) Then
                Me.MediaGetStatusListOperationCompleted = AddressOf Me.OnMediaGetStatusListOperationCompleted
            End If
            ' iEncoderID is again the only element of the array.
            Me.InvokeAsync("MediaGetStatusList", New Object() {iEncoderID}, Me.MediaGetStatusListOperationCompleted, userState)
        End Sub
        
        Private Sub OnMediaGetStatusListOperationCompleted(ByVal arg As Object)
            ' Runs the body only when MediaGetStatusListCompleted has a handler.
            If (Not (Me.MediaGetStatusListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array with the table at index 0 is handed to the event arguments.
                RaiseEvent MediaGetStatusListCompleted(Me, New MediaGetStatusListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaVaultStartupData", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MediaVaultStartupData() As M2Common.DB_1_0
            ' New Object(-1) {} declares an array whose upper bound is -1, which means zero
            ' elements. That matches an operation that takes no parameters.
            Dim results() As Object = Me.Invoke("MediaVaultStartupData", New Object(-1) {})
            ' The single reply value at index 0 is cast to the shared data type.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginMediaVaultStartupData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty argument array as the blocking call, so only the callback and
            ' state differ.
            Return Me.BeginInvoke("MediaVaultStartupData", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndMediaVaultStartupData(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Completes a BeginMediaVaultStartupData call and unpacks its single reply value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub MediaVaultStartupDataAsync()
            ' The only argument here is userState, because the operation itself takes no
            ' parameters.
            Me.MediaVaultStartupDataAsync(Nothing)
        End Sub
        
        Public Overloads Sub MediaVaultStartupDataAsync(ByVal userState As Object)
            ' Lazy creation of the completion delegate for MediaVaultStartupData.
            If (Me.MediaVaultStartupDataOperationCompleted Is Nothing) Then
                Me.MediaVaultStartupDataOperationCompleted = AddressOf Me.OnMediaVaultStartupDataOperationCompleted
            End If
            ' Sends the empty parameter array, and userState is carried separately by the base
            ' class.
            Me.InvokeAsync("MediaVaultStartupData", New Object(-1) {}, Me.MediaVaultStartupDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnMediaVaultStartupDataOperationCompleted(ByVal arg As Object)
            ' Does nothing when MediaVaultStartupDataCompleted has no handler.
            If (Not (Me.MediaVaultStartupDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the reply array and completion flags on to
                ' MediaVaultStartupDataCompleted.
                RaiseEvent MediaVaultStartupDataCompleted(Me, New MediaVaultStartupDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for MediaVaultUpdate, with ds as its one wrapped parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaVaultUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MediaVaultUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' The reply is a new object read from the response, not the ds that was sent.
            Dim results() As Object = Me.Invoke("MediaVaultUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginMediaVaultUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts MediaVaultUpdate without blocking.
            Return Me.BeginInvoke("MediaVaultUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndMediaVaultUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Must be given the result from BeginMediaVaultUpdate, and rethrows any failure before
            ' the cast.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub MediaVaultUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Forwards with userState Nothing.
            Me.MediaVaultUpdateAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub MediaVaultUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' Creates the MediaVaultUpdate completion delegate on first use and keeps it for later
            ' calls.
            If (Me.MediaVaultUpdateOperationCompleted Is Nothing) Then
                Me.MediaVaultUpdateOperationCompleted = AddressOf Me.OnMediaVaultUpdateOperationCompleted
            End If
            ' Sends ds in a one-element array, exactly like the blocking form.
            Me.InvokeAsync("MediaVaultUpdate", New Object() {ds}, Me.MediaVaultUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnMediaVaultUpdateOperationCompleted(ByVal arg As Object)
            ' Skips the work when no handler is attached.
            If (Not (Me.MediaVaultUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the reply and flags to MediaVaultUpdateCompleted handlers.
                RaiseEvent MediaVaultUpdateCompleted(Me, New MediaVaultUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for MinutesGetMediaPositions, with MinutesID as its only parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MinutesGetMediaPositions", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MinutesGetMediaPositions(ByVal MinutesID As Integer) As System.Data.DataSet
            ' Blocks until the positions for the given MinutesID arrive.
            Dim results() As Object = Me.Invoke("MinutesGetMediaPositions", New Object() {MinutesID})
            ' This reply is cast to System.Data.DataSet, which differs from the DataTable of
            ' MediaGetStatusList and from the shared data type used elsewhere.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginMinutesGetMediaPositions(ByVal MinutesID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts MinutesGetMediaPositions in the background.
            Return Me.BeginInvoke("MinutesGetMediaPositions", New Object() {MinutesID}, callback, asyncState)
        End Function
        
        Public Function EndMinutesGetMediaPositions(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for the BeginMinutesGetMediaPositions call and casts element 0 to a DataSet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub MinutesGetMediaPositionsAsync(ByVal MinutesID As Integer)
            ' Forwards with userState Nothing.
            Me.MinutesGetMediaPositionsAsync(MinutesID, Nothing)
        End Sub
        
        Public Overloads Sub MinutesGetMediaPositionsAsync(ByVal MinutesID As Integer, ByVal userState As Object)
            ' Shared completion delegate for MinutesGetMediaPositions, set on first use.
            If (Me.MinutesGetMediaPositionsOperationCompleted Is Nothing) Then
                Me.MinutesGetMediaPositionsOperationCompleted = AddressOf Me.OnMinutesGetMediaPositionsOperationCompleted
            End If
            ' MinutesID is the only element of the argument array.
            Me.InvokeAsync("MinutesGetMediaPositions", New Object() {MinutesID}, Me.MinutesGetMediaPositionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnMinutesGetMediaPositionsOperationCompleted(ByVal arg As Object)
            ' Body runs only when MinutesGetMediaPositionsCompleted has listeners.
            If (Not (Me.MinutesGetMediaPositionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the Results array with the DataSet at index 0 to the event arguments.
                RaiseEvent MinutesGetMediaPositionsCompleted(Me, New MinutesGetMediaPositionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for MediaEncoderDelete, with MediaEncoderID as its only wrapped parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEncoderDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub MediaEncoderDelete(ByVal MediaEncoderID As Integer)
            ' Blocks until the delete is acknowledged or a fault is thrown, and discards the empty
            ' result.
            Me.Invoke("MediaEncoderDelete", New Object() {MediaEncoderID})
        End Sub
        
        Public Function BeginMediaEncoderDelete(ByVal MediaEncoderID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the encoder delete without blocking, and it must be finished with
            ' EndMediaEncoderDelete.
            Return Me.BeginInvoke("MediaEncoderDelete", New Object() {MediaEncoderID}, callback, asyncState)
        End Function
        
        Public Sub EndMediaEncoderDelete(ByVal asyncResult As System.IAsyncResult)
            ' Rethrows any failure from the call started by BeginMediaEncoderDelete.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub MediaEncoderDeleteAsync(ByVal MediaEncoderID As Integer)
            ' Overload with no userState.
            Me.MediaEncoderDeleteAsync(MediaEncoderID, Nothing)
        End Sub
        
        Public Overloads Sub MediaEncoderDeleteAsync(ByVal MediaEncoderID As Integer, ByVal userState As Object)
            ' MediaEncoderDeleteOperationCompleted is assigned on the first call and reused
            ' afterwards.
            If (Me.MediaEncoderDeleteOperationCompleted Is Nothing) Then
                Me.MediaEncoderDeleteOperationCompleted = AddressOf Me.OnMediaEncoderDeleteOperationCompleted
            End If
            ' Sends the encoder ID, and the shared delegate receives the completion.
            Me.InvokeAsync("MediaEncoderDelete", New Object() {MediaEncoderID}, Me.MediaEncoderDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnMediaEncoderDeleteOperationCompleted(ByVal arg As Object)
            ' Returns without raising anything when MediaEncoderDeleteCompleted has no handler.
            If (Not (Me.MediaEncoderDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result exists, so the plain AsyncCompletedEventArgs is raised.
                RaiseEvent MediaEncoderDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for MediaEncoderGet, whose two wrapped parameters are the encoder ID and a date
        ''' limit.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEncoderGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MediaEncoderGet(ByVal MediaEncoderID As Integer, ByVal HistoryLimit As Date) As M2Common.DB_1_0
            ' The integer ID comes first and the Date second, following the parameter order of
            ' MediaEncoderGet. The Date is boxed into the object array and serialized as an XML
            ' date-time.
            Dim results() As Object = Me.Invoke("MediaEncoderGet", New Object() {MediaEncoderID, HistoryLimit})
            ' The reply value at index 0 is cast to the shared data type.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginMediaEncoderGet(ByVal MediaEncoderID As Integer, ByVal HistoryLimit As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same two values in the same order as the blocking call.
            Return Me.BeginInvoke("MediaEncoderGet", New Object() {MediaEncoderID, HistoryLimit}, callback, asyncState)
        End Function
        
        Public Function EndMediaEncoderGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Finishes a BeginMediaEncoderGet call and unpacks results(0).
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub MediaEncoderGetAsync(ByVal MediaEncoderID As Integer, ByVal HistoryLimit As Date)
            ' Forwards both arguments and adds Nothing as userState.
            Me.MediaEncoderGetAsync(MediaEncoderID, HistoryLimit, Nothing)
        End Sub
        
        Public Overloads Sub MediaEncoderGetAsync(ByVal MediaEncoderID As Integer, ByVal HistoryLimit As Date, ByVal userState As Object)
            ' Lazy creation of the shared MediaEncoderGet completion delegate.
            If (Me.MediaEncoderGetOperationCompleted Is Nothing) Then
                Me.MediaEncoderGetOperationCompleted = AddressOf Me.OnMediaEncoderGetOperationCompleted
            End If
            ' The ID and the date limit go out in the same order as in MediaEncoderGet.
            Me.InvokeAsync("MediaEncoderGet", New Object() {MediaEncoderID, HistoryLimit}, Me.MediaEncoderGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnMediaEncoderGetOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when MediaEncoderGetCompleted has no handler.
            If (Not (Me.MediaEncoderGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the reply array and completion flags on to MediaEncoderGetCompleted
                ' handlers.
                RaiseEvent MediaEncoderGetCompleted(Me, New MediaEncoderGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for MediaEncoderUpdateRemoteCommand, with two wrapped parameters: the encoder ID
        ''' and the new command text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/MediaEncoderUpdateRemoteCommand", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub MediaEncoderUpdateRemoteCommand(ByVal MediaEncoderID As Integer, ByVal sNewRemoteCommand As String)
            ' The ID and the string are sent in parameter order. Nothing is returned, and a server
            ' fault is thrown to the caller.
            Me.Invoke("MediaEncoderUpdateRemoteCommand", New Object() {MediaEncoderID, sNewRemoteCommand})
        End Sub
        
        Public Function BeginMediaEncoderUpdateRemoteCommand(ByVal MediaEncoderID As Integer, ByVal sNewRemoteCommand As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the command update without blocking, with the same two-element array as the
            ' blocking call.
            Return Me.BeginInvoke("MediaEncoderUpdateRemoteCommand", New Object() {MediaEncoderID, sNewRemoteCommand}, callback, asyncState)
        End Function
        
        Public Sub EndMediaEncoderUpdateRemoteCommand(ByVal asyncResult As System.IAsyncResult)
            ' Waits for the call started by BeginMediaEncoderUpdateRemoteCommand and rethrows any
            ' failure.
            Me.EndInvoke(asyncResult)
        End Sub
        
    End Class
    
End Namespace
