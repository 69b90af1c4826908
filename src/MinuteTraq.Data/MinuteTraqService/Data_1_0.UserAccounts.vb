' Wraps each remote operation of the Data_1_0 SOAP service for transcripts, user accounts,
' recent-item lists and user settings as client calls built on SoapHttpClientProtocol. Every
' operation has three forms. A blocking form calls Invoke and returns the first response slot. A
' Begin/End pair wraps BeginInvoke and EndInvoke for IAsyncResult callers. A pair of ...Async
' overloads starts InvokeAsync with a per-operation completion delegate that is created on first
' use and then reused. Most operations exchange M2Common.DB_1_0 objects and the rest return
' nothing.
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
        ''' Invoke finds the method to serialize by the name string on this class, so the string
        ''' must match this method's name. The attribute's first argument is the SOAPAction header
        ''' sent. Wrapped style puts the arguments inside one element named after the operation in
        ''' RequestNamespace, and Literal sends them without SOAP encoding type data. The
        ''' base64Binary mark on FileData makes the bytes travel as base64 text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TranscriptImport", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TranscriptImport(ByVal MeetingID As Integer, ByVal MediaEventID As Integer, ByVal Published As Date, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileData() As Byte, ByVal FileFormat As String) As M2Common.DB_1_0
            ' Arguments must stay in declaration order because Invoke pairs each array slot with
            ' the parameter in the same position. Under base64, 300 bytes of FileData become 400
            ' characters in the request. A SOAP fault or a transport failure surfaces here as an
            ' exception, not as a result.
            Dim results() As Object = Me.Invoke("TranscriptImport", New Object() {MeetingID, MediaEventID, Published, FileData, FileFormat})
            ' The deserialized return value sits in slot 0. CType fails with InvalidCastException
            ' if it is some other type, and a Nothing return passes through as Nothing.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The returned IAsyncResult must later be passed
        ''' to EndTranscriptImport to obtain the result or the exception. The callback, if supplied,
        ''' runs when the exchange finishes.
        ''' </summary>
        Public Function BeginTranscriptImport(ByVal MeetingID As Integer, ByVal MediaEventID As Integer, ByVal Published As Date, ByVal FileData() As Byte, ByVal FileFormat As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array has to match the one built in TranscriptImport, since both bind
            ' to that method's signature by name.
            Return Me.BeginInvoke("TranscriptImport", New Object() {MeetingID, MediaEventID, Published, FileData, FileFormat}, callback, asyncState)
        End Function
        
        Public Function EndTranscriptImport(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' EndInvoke waits until the call started by BeginTranscriptImport finishes and
            ' rethrows any fault it met, so errors from the Begin form appear here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so a handler of the completed event cannot tell this call
        ''' apart from other concurrent TranscriptImport calls by their state.
        ''' </summary>
        Public Overloads Sub TranscriptImportAsync(ByVal MeetingID As Integer, ByVal MediaEventID As Integer, ByVal Published As Date, ByVal FileData() As Byte, ByVal FileFormat As String)
            Me.TranscriptImportAsync(MeetingID, MediaEventID, Published, FileData, FileFormat, Nothing)
        End Sub
        
        Public Overloads Sub TranscriptImportAsync(ByVal MeetingID As Integer, ByVal MediaEventID As Integer, ByVal Published As Date, ByVal FileData() As Byte, ByVal FileFormat As String, ByVal userState As Object)
            ' The completion delegate is built once and kept in the field. Later calls reuse the
            ' same SendOrPostCallback instead of creating a new one through AddressOf each time.
            If (Me.TranscriptImportOperationCompleted Is Nothing) Then
                Me.TranscriptImportOperationCompleted = AddressOf Me.OnTranscriptImportOperationCompleted
            End If
            ' InvokeAsync returns at once. When the exchange ends, it posts the stored delegate
            ' with an InvokeCompletedEventArgs through the synchronization context captured at
            ' this call, so a call started on a UI thread completes on that thread. Failures are
            ' carried in the Error property instead of being thrown.
            Me.InvokeAsync("TranscriptImport", New Object() {MeetingID, MediaEventID, Published, FileData, FileFormat}, Me.TranscriptImportOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished TranscriptImport async call, with arg holding the
        ''' InvokeCompletedEventArgs that InvokeAsync produced.
        ''' </summary>
        Private Sub OnTranscriptImportOperationCompleted(ByVal arg As Object)
            ' TranscriptImportCompletedEvent is the backing field VB creates for the
            ' TranscriptImportCompleted event. With no handler attached, the completion, including
            ' any error, goes unreported.
            If (Not (Me.TranscriptImportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed on so the typed event args can expose the returned DB_1_0.
                ' Error, Cancelled and UserState are copied so handlers can detect failure and
                ' match the result to the call they started.
                RaiseEvent TranscriptImportCompleted(Me, New TranscriptImportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Publishes by transcript ID and date. The same name-matching and argument-order rules
        ''' apply as for TranscriptImport.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/TranscriptPublish", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub TranscriptPublish(ByVal TranscriptID As Integer, ByVal PublishDate As Date)
            ' The operation returns no value, so the array from Invoke is discarded. Success means
            ' only that no exception was thrown.
            Me.Invoke("TranscriptPublish", New Object() {TranscriptID, PublishDate})
        End Sub
        
        ''' <summary>
        ''' Begin form of TranscriptPublish. Its IAsyncResult must reach EndTranscriptPublish so
        ''' that any fault is observed.
        ''' </summary>
        Public Function BeginTranscriptPublish(ByVal TranscriptID As Integer, ByVal PublishDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TranscriptPublish", New Object() {TranscriptID, PublishDate}, callback, asyncState)
        End Function
        
        Public Sub EndTranscriptPublish(ByVal asyncResult As System.IAsyncResult)
            ' Nothing is returned, but EndInvoke still blocks until completion and rethrows a
            ' failure from the request.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub TranscriptPublishAsync(ByVal TranscriptID As Integer, ByVal PublishDate As Date)
            ' Omits userState, so concurrent publish calls cannot be told apart in the completion
            ' event.
            Me.TranscriptPublishAsync(TranscriptID, PublishDate, Nothing)
        End Sub
        
        Public Overloads Sub TranscriptPublishAsync(ByVal TranscriptID As Integer, ByVal PublishDate As Date, ByVal userState As Object)
            ' Same lazy, one-time creation of the completion delegate as the other operations,
            ' kept in a field of its own.
            If (Me.TranscriptPublishOperationCompleted Is Nothing) Then
                Me.TranscriptPublishOperationCompleted = AddressOf Me.OnTranscriptPublishOperationCompleted
            End If
            ' Completion comes back on the captured synchronization context, with any error inside
            ' the event arguments instead of thrown.
            Me.InvokeAsync("TranscriptPublish", New Object() {TranscriptID, PublishDate}, Me.TranscriptPublishOperationCompleted, userState)
        End Sub
        
        Private Sub OnTranscriptPublishOperationCompleted(ByVal arg As Object)
            ' Raising is skipped when TranscriptPublishCompleted has no subscribers, so a failed
            ' publish started this way is then never reported.
            If (Not (Me.TranscriptPublishCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no return value, the plain AsyncCompletedEventArgs is enough: it carries
                ' only the error, the cancel flag and the userState.
                RaiseEvent TranscriptPublishCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Deletes by an Integer UserID, unlike UserAccountSetPassword and UserAccountDisconnect,
        ''' which take Long. The parameter type here decides the wire type of the value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/UserAccountDelete", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UserAccountDelete(ByVal UserID As Integer)
            ' No result is read. A missing account or a server-side refusal can only surface as an
            ' exception from Invoke.
            Me.Invoke("UserAccountDelete", New Object() {UserID})
        End Sub
        
        ''' <summary>
        ''' Begin form of UserAccountDelete; pair it with EndUserAccountDelete.
        ''' </summary>
        Public Function BeginUserAccountDelete(ByVal UserID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UserAccountDelete", New Object() {UserID}, callback, asyncState)
        End Function
        
        Public Sub EndUserAccountDelete(ByVal asyncResult As System.IAsyncResult)
            ' Rethrows any fault from the delete started by BeginUserAccountDelete.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub UserAccountDeleteAsync(ByVal UserID As Integer)
            ' Delegates with a Nothing userState.
            Me.UserAccountDeleteAsync(UserID, Nothing)
        End Sub
        
        Public Overloads Sub UserAccountDeleteAsync(ByVal UserID As Integer, ByVal userState As Object)
            ' Creates the delete completion delegate only on the first async delete and reuses it
            ' afterwards.
            If (Me.UserAccountDeleteOperationCompleted Is Nothing) Then
                Me.UserAccountDeleteOperationCompleted = AddressOf Me.OnUserAccountDeleteOperationCompleted
            End If
            ' The single Integer argument is boxed into the array slot, and the completion is
            ' posted back through UserAccountDeleteOperationCompleted.
            Me.InvokeAsync("UserAccountDelete", New Object() {UserID}, Me.UserAccountDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserAccountDeleteOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached to UserAccountDeleteCompleted.
            If (Not (Me.UserAccountDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses the untyped completion args because delete returns nothing to hand over.
                RaiseEvent UserAccountDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches one account by Integer UserID and returns it as a DB_1_0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/UserAccountGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserAccountGet(ByVal UserID As Integer) As M2Common.DB_1_0
            Dim results() As Object = Me.Invoke("UserAccountGet", New Object() {UserID})
            ' Slot 0 of the response is the DB_1_0 sent back by the service; Nothing stays Nothing
            ' after the CType.
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginUserAccountGet(ByVal UserID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of UserAccountGet; the result is read through EndUserAccountGet.
            Return Me.BeginInvoke("UserAccountGet", New Object() {UserID}, callback, asyncState)
        End Function
        
        Public Function EndUserAccountGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Blocks until the fetch ends and rethrows any failure before the cast.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub UserAccountGetAsync(ByVal UserID As Integer)
            ' Delegates with a Nothing userState.
            Me.UserAccountGetAsync(UserID, Nothing)
        End Sub
        
        Public Overloads Sub UserAccountGetAsync(ByVal UserID As Integer, ByVal userState As Object)
            ' First async fetch builds the delegate and later ones reuse it.
            If (Me.UserAccountGetOperationCompleted Is Nothing) Then
                Me.UserAccountGetOperationCompleted = AddressOf Me.OnUserAccountGetOperationCompleted
            End If
            ' Only UserID and the caller's userState go out; the result returns through
            ' UserAccountGetCompleted.
            Me.InvokeAsync("UserAccountGet", New Object() {UserID}, Me.UserAccountGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserAccountGetOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the fetched data is dropped.
            If (Not (Me.UserAccountGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results goes into the typed args so handlers can read the fetched DB_1_0, with
                ' Error checked first when the call failed.
                RaiseEvent UserAccountGetCompleted(Me, New UserAccountGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a whole DB_1_0 object to the service and returns the DB_1_0 the service replies
        ''' with.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/UserAccountUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserAccountUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' ds is serialized into the request body, and the reply is deserialized into a
            ' separate object. Invoke does not alter ds, so callers who need the server's changes
            ' must use the returned value.
            Dim results() As Object = Me.Invoke("UserAccountUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginUserAccountUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of UserAccountUpdate. ds is serialized when the request is built, so the
            ' object should not be changed while the call is pending.
            Return Me.BeginInvoke("UserAccountUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndUserAccountUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Returns the service's DB_1_0 or rethrows the fault from the update.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub UserAccountUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Delegates with a Nothing userState.
            Me.UserAccountUpdateAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub UserAccountUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' Lazily creates and then reuses the update completion delegate.
            If (Me.UserAccountUpdateOperationCompleted Is Nothing) Then
                Me.UserAccountUpdateOperationCompleted = AddressOf Me.OnUserAccountUpdateOperationCompleted
            End If
            ' The reply object arrives in the Results of the completion args, not in ds.
            Me.InvokeAsync("UserAccountUpdate", New Object() {ds}, Me.UserAccountUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserAccountUpdateOperationCompleted(ByVal arg As Object)
            ' No subscriber means the updated data and any error are not reported.
            If (Not (Me.UserAccountUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry Results so a handler can read the returned DB_1_0.
                RaiseEvent UserAccountUpdateCompleted(Me, New UserAccountUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts a password reset from one string that the parameter name marks as either a login
        ''' or an email. The service, not this client, decides how the value is matched.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/UserAccountBeginPasswordReset", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserAccountBeginPasswordReset(ByVal UserLoginorEmail As String) As M2Common.DB_1_0
            ' The single string goes in slot 0. A Nothing string is passed through to the
            ' serializer as is.
            Dim results() As Object = Me.Invoke("UserAccountBeginPasswordReset", New Object() {UserLoginorEmail})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginUserAccountBeginPasswordReset(ByVal UserLoginorEmail As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of UserAccountBeginPasswordReset; finish it with
            ' EndUserAccountBeginPasswordReset.
            Return Me.BeginInvoke("UserAccountBeginPasswordReset", New Object() {UserLoginorEmail}, callback, asyncState)
        End Function
        
        Public Function EndUserAccountBeginPasswordReset(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Blocks for completion and rethrows any fault before returning slot 0 as DB_1_0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub UserAccountBeginPasswordResetAsync(ByVal UserLoginorEmail As String)
            ' Delegates with a Nothing userState.
            Me.UserAccountBeginPasswordResetAsync(UserLoginorEmail, Nothing)
        End Sub
        
        Public Overloads Sub UserAccountBeginPasswordResetAsync(ByVal UserLoginorEmail As String, ByVal userState As Object)
            ' Creates the completion delegate only on the first call and reuses it.
            If (Me.UserAccountBeginPasswordResetOperationCompleted Is Nothing) Then
                Me.UserAccountBeginPasswordResetOperationCompleted = AddressOf Me.OnUserAccountBeginPasswordResetOperationCompleted
            End If
            ' The result comes back through UserAccountBeginPasswordResetCompleted on the captured
            ' synchronization context.
            Me.InvokeAsync("UserAccountBeginPasswordReset", New Object() {UserLoginorEmail}, Me.UserAccountBeginPasswordResetOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserAccountBeginPasswordResetOperationCompleted(ByVal arg As Object)
            ' Raising is skipped when the event has no handlers.
            If (Not (Me.UserAccountBeginPasswordResetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results on so the typed args can expose the service's DB_1_0 reply.
                RaiseEvent UserAccountBeginPasswordResetCompleted(Me, New UserAccountBeginPasswordResetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' UserID is Long here, while UserAccountGet and UserAccountDelete use Integer, so the
        ''' value is serialized as a 64-bit number. OldPassword and NewPassword are sent as plain
        ''' string elements inside the SOAP body.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/UserAccountSetPassword", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserAccountSetPassword(ByVal UserID As Long, ByVal OldPassword As String, ByVal NewPassword As String) As M2Common.DB_1_0
            ' Order matters: UserID, then OldPassword, then NewPassword, matching this method's
            ' parameters. Swapping the two strings would still serialize without error.
            Dim results() As Object = Me.Invoke("UserAccountSetPassword", New Object() {UserID, OldPassword, NewPassword})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginUserAccountSetPassword(ByVal UserID As Long, ByVal OldPassword As String, ByVal NewPassword As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of UserAccountSetPassword, with the same argument order as the blocking
            ' call.
            Return Me.BeginInvoke("UserAccountSetPassword", New Object() {UserID, OldPassword, NewPassword}, callback, asyncState)
        End Function
        
        Public Function EndUserAccountSetPassword(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Rethrows any fault, such as a rejected old password reported as a SOAP fault, before
            ' casting slot 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub UserAccountSetPasswordAsync(ByVal UserID As Long, ByVal OldPassword As String, ByVal NewPassword As String)
            ' Delegates with a Nothing userState.
            Me.UserAccountSetPasswordAsync(UserID, OldPassword, NewPassword, Nothing)
        End Sub
        
        Public Overloads Sub UserAccountSetPasswordAsync(ByVal UserID As Long, ByVal OldPassword As String, ByVal NewPassword As String, ByVal userState As Object)
            ' Lazily creates and then reuses the set-password completion delegate.
            If (Me.UserAccountSetPasswordOperationCompleted Is Nothing) Then
                Me.UserAccountSetPasswordOperationCompleted = AddressOf Me.OnUserAccountSetPasswordOperationCompleted
            End If
            ' The call is not blocked on; the outcome arrives in UserAccountSetPasswordCompleted,
            ' with failure in Error.
            Me.InvokeAsync("UserAccountSetPassword", New Object() {UserID, OldPassword, NewPassword}, Me.UserAccountSetPasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserAccountSetPasswordOperationCompleted(ByVal arg As Object)
            ' No handler means the outcome of the password change goes unreported.
            If (Not (Me.UserAccountSetPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive Results so the DB_1_0 reply is readable by handlers.
                RaiseEvent UserAccountSetPasswordCompleted(Me, New UserAccountSetPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an email address and returns nothing, so any result can only be observed outside
        ''' this call or as an exception.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/UserAccountForgotUserName", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UserAccountForgotUserName(ByVal Email As String)
            ' The empty return is discarded, and only faults reach the caller.
            Me.Invoke("UserAccountForgotUserName", New Object() {Email})
        End Sub
        
        Public Function BeginUserAccountForgotUserName(ByVal Email As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of UserAccountForgotUserName; pair it with EndUserAccountForgotUserName
            ' to observe faults.
            Return Me.BeginInvoke("UserAccountForgotUserName", New Object() {Email}, callback, asyncState)
        End Function
        
        Public Sub EndUserAccountForgotUserName(ByVal asyncResult As System.IAsyncResult)
            ' Waits for completion and rethrows any failure.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub UserAccountForgotUserNameAsync(ByVal Email As String)
            ' Delegates with a Nothing userState.
            Me.UserAccountForgotUserNameAsync(Email, Nothing)
        End Sub
        
        Public Overloads Sub UserAccountForgotUserNameAsync(ByVal Email As String, ByVal userState As Object)
            ' One-time creation of the completion delegate, reused for later calls.
            If (Me.UserAccountForgotUserNameOperationCompleted Is Nothing) Then
                Me.UserAccountForgotUserNameOperationCompleted = AddressOf Me.OnUserAccountForgotUserNameOperationCompleted
            End If
            ' Completion is posted back through UserAccountForgotUserNameOperationCompleted.
            Me.InvokeAsync("UserAccountForgotUserName", New Object() {Email}, Me.UserAccountForgotUserNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserAccountForgotUserNameOperationCompleted(ByVal arg As Object)
            ' Raising is skipped when no handler is attached.
            If (Not (Me.UserAccountForgotUserNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses plain AsyncCompletedEventArgs, since nothing comes back but the error, the
                ' cancel flag and the state.
                RaiseEvent UserAccountForgotUserNameCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a Long UserID, like UserAccountSetPassword, and returns nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/UserAccountDisconnect", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UserAccountDisconnect(ByVal UserID As Long)
            ' Any outcome other than success surfaces only as an exception from Invoke.
            Me.Invoke("UserAccountDisconnect", New Object() {UserID})
        End Sub
        
        Public Function BeginUserAccountDisconnect(ByVal UserID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of UserAccountDisconnect.
            Return Me.BeginInvoke("UserAccountDisconnect", New Object() {UserID}, callback, asyncState)
        End Function
        
        Public Sub EndUserAccountDisconnect(ByVal asyncResult As System.IAsyncResult)
            ' Blocks until the disconnect ends and rethrows any fault.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub UserAccountDisconnectAsync(ByVal UserID As Long)
            ' Delegates with a Nothing userState.
            Me.UserAccountDisconnectAsync(UserID, Nothing)
        End Sub
        
        Public Overloads Sub UserAccountDisconnectAsync(ByVal UserID As Long, ByVal userState As Object)
            ' Builds the completion delegate on first use and keeps it for later calls.
            If (Me.UserAccountDisconnectOperationCompleted Is Nothing) Then
                Me.UserAccountDisconnectOperationCompleted = AddressOf Me.OnUserAccountDisconnectOperationCompleted
            End If
            ' The Long UserID is boxed into the single array slot.
            Me.InvokeAsync("UserAccountDisconnect", New Object() {UserID}, Me.UserAccountDisconnectOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserAccountDisconnectOperationCompleted(ByVal arg As Object)
            ' Raising is skipped when UserAccountDisconnectCompleted has no subscribers.
            If (Not (Me.UserAccountDisconnectCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Untyped completion args, because no value is returned.
                RaiseEvent UserAccountDisconnectCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only a MeetingGroupID and no user identifier, and returns a DB_1_0 reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/UserAccountSetMeetingGroup", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserAccountSetMeetingGroup(ByVal MeetingGroupID As Integer) As M2Common.DB_1_0
            ' The single Integer argument goes in slot 0.
            Dim results() As Object = Me.Invoke("UserAccountSetMeetingGroup", New Object() {MeetingGroupID})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginUserAccountSetMeetingGroup(ByVal MeetingGroupID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of UserAccountSetMeetingGroup; the reply is read through
            ' EndUserAccountSetMeetingGroup.
            Return Me.BeginInvoke("UserAccountSetMeetingGroup", New Object() {MeetingGroupID}, callback, asyncState)
        End Function
        
        Public Function EndUserAccountSetMeetingGroup(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Rethrows any fault, then returns slot 0 as DB_1_0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub UserAccountSetMeetingGroupAsync(ByVal MeetingGroupID As Integer)
            ' Delegates with a Nothing userState.
            Me.UserAccountSetMeetingGroupAsync(MeetingGroupID, Nothing)
        End Sub
        
        Public Overloads Sub UserAccountSetMeetingGroupAsync(ByVal MeetingGroupID As Integer, ByVal userState As Object)
            ' Lazily creates and then reuses the completion delegate.
            If (Me.UserAccountSetMeetingGroupOperationCompleted Is Nothing) Then
                Me.UserAccountSetMeetingGroupOperationCompleted = AddressOf Me.OnUserAccountSetMeetingGroupOperationCompleted
            End If
            ' The reply reaches handlers through UserAccountSetMeetingGroupCompleted.
            Me.InvokeAsync("UserAccountSetMeetingGroup", New Object() {MeetingGroupID}, Me.UserAccountSetMeetingGroupOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserAccountSetMeetingGroupOperationCompleted(ByVal arg As Object)
            ' No subscriber means the reply is dropped.
            If (Not (Me.UserAccountSetMeetingGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed through so handlers can read the returned DB_1_0.
                RaiseEvent UserAccountSetMeetingGroupCompleted(Me, New UserAccountSetMeetingGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns the recent-items data as a DB_1_0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/UserMRUGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserMRUGet() As M2Common.DB_1_0
            ' New Object(-1) {} is an empty array with upper bound -1, matching an operation with
            ' no parameters, so the request body is just the empty wrapper element.
            Dim results() As Object = Me.Invoke("UserMRUGet", New Object(-1) {})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginUserMRUGet(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty array is needed here too; passing Nothing instead would not match the
            ' zero-parameter signature.
            Return Me.BeginInvoke("UserMRUGet", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndUserMRUGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Blocks for the reply and rethrows any fault before the cast.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub UserMRUGetAsync()
            ' Delegates with a Nothing userState.
            Me.UserMRUGetAsync(Nothing)
        End Sub
        
        Public Overloads Sub UserMRUGetAsync(ByVal userState As Object)
            ' One-time creation of the completion delegate.
            If (Me.UserMRUGetOperationCompleted Is Nothing) Then
                Me.UserMRUGetOperationCompleted = AddressOf Me.OnUserMRUGetOperationCompleted
            End If
            ' Starts with an empty argument array, like the blocking form.
            Me.InvokeAsync("UserMRUGet", New Object(-1) {}, Me.UserMRUGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserMRUGetOperationCompleted(ByVal arg As Object)
            ' Raising is skipped without handlers.
            If (Not (Me.UserMRUGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry Results holding the DB_1_0 reply.
                RaiseEvent UserMRUGetCompleted(Me, New UserMRUGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a DB_1_0 of recent items and returns the service's DB_1_0 reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/UserMRUUpdate", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserMRUUpdate(ByVal ds As M2Common.DB_1_0) As M2Common.DB_1_0
            ' As in UserAccountUpdate, the reply is a separately deserialized object, and ds
            ' itself is left as it was.
            Dim results() As Object = Me.Invoke("UserMRUUpdate", New Object() {ds})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginUserMRUUpdate(ByVal ds As M2Common.DB_1_0, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' ds is serialized when the request is built, so it should stay unchanged until
            ' EndUserMRUUpdate returns.
            Return Me.BeginInvoke("UserMRUUpdate", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndUserMRUUpdate(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Returns the reply or rethrows the fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub UserMRUUpdateAsync(ByVal ds As M2Common.DB_1_0)
            ' Delegates with a Nothing userState.
            Me.UserMRUUpdateAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub UserMRUUpdateAsync(ByVal ds As M2Common.DB_1_0, ByVal userState As Object)
            ' Lazily creates and reuses the completion delegate.
            If (Me.UserMRUUpdateOperationCompleted Is Nothing) Then
                Me.UserMRUUpdateOperationCompleted = AddressOf Me.OnUserMRUUpdateOperationCompleted
            End If
            ' The reply comes back in the Results of the completion args.
            Me.InvokeAsync("UserMRUUpdate", New Object() {ds}, Me.UserMRUUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserMRUUpdateOperationCompleted(ByVal arg As Object)
            ' Raising is skipped when UserMRUUpdateCompleted has no subscribers.
            If (Not (Me.UserMRUUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed so handlers can read the returned DB_1_0.
                RaiseEvent UserMRUUpdateCompleted(Me, New UserMRUUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns the settings as a DB_1_0, using the same empty-array
        ''' pattern as UserMRUGet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MinuteTraqService/Data_1_0/UserSettingGet", RequestNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", ResponseNamespace:="http://tempuri.org/MinuteTraqService/Data_1_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserSettingGet() As M2Common.DB_1_0
            ' The empty array with upper bound -1 matches the zero-parameter signature.
            Dim results() As Object = Me.Invoke("UserSettingGet", New Object(-1) {})
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Function BeginUserSettingGet(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of UserSettingGet; the result is read with EndUserSettingGet.
            Return Me.BeginInvoke("UserSettingGet", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndUserSettingGet(ByVal asyncResult As System.IAsyncResult) As M2Common.DB_1_0
            ' Blocks until the reply arrives and rethrows any fault before casting slot 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),M2Common.DB_1_0)
        End Function
        
        Public Overloads Sub UserSettingGetAsync()
            ' Delegates with a Nothing userState.
            Me.UserSettingGetAsync(Nothing)
        End Sub
        
        Public Overloads Sub UserSettingGetAsync(ByVal userState As Object)
            ' Assigns the OnUserSettingGetOperationCompleted delegate only when the field is still
            ' empty, so repeated calls share one delegate.
            If (Me.UserSettingGetOperationCompleted Is Nothing) Then
                Me.UserSettingGetOperationCompleted = AddressOf Me.OnUserSettingGetOperationCompleted
            End If
            ' Returns at once, and completion is posted through UserSettingGetOperationCompleted
            ' on the synchronization context captured here.
            Me.InvokeAsync("UserSettingGet", New Object(-1) {}, Me.UserSettingGetOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
