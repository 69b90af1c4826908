' Carries the outcome of each asynchronous call to the MinuteTraq data service (Data_1_0, the base
' class of MinuteTraqData) to whoever handles that call's completed event. Code in this assembly
' builds one instance per finished call from the object array the reply produced, together with
' the call's exception, cancel flag and user state. Index 0 of that array is the method's return
' value, and ResolutionApprovalUpdate also reads index 1. A handler tests Error and Cancelled, or
' reads Result, which throws first when the call failed or was cancelled. Most calls return the
' DB_1_0 tables that License.Read also receives from LicenseGet, and a few return a String,
' DataSet, DataTable or Integer.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MinuteTraqService
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class PublicHearingGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the values the reply produced. Result reads element 0, and nothing in the class
        ''' writes to the array after the constructor has run.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can create these arguments. The exception,
        ''' cancelled and userState values go straight to AsyncCompletedEventArgs, which exposes
        ''' them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps a reference to the caller's array, not a copy, so a later change to that
            ' array's elements would show through Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Throws a TargetInvocationException that wraps Error when the call failed, or an
                ' InvalidOperationException when it was cancelled. Either way the array is never
                ' indexed.
                Me.RaiseExceptionIfNecessary
                ' A reply of Nothing gives Nothing here, not an exception, so test the DB_1_0
                ' before touching its tables, as License.Read does with the reply from LicenseGet.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class PublicHearingUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only element 0 is read in this class. Any further elements the array may hold are
        ''' ignored.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Must be the first statement in the constructor. The base constructor records the
            ' error and the cancel flag that RaiseExceptionIfNecessary tests later.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Runs on every read of Result. A handler that reads Result twice after a failure
                ' gets the exception twice.
                Me.RaiseExceptionIfNecessary
                ' Element 0 must be a DB_1_0 or Nothing. Any other type raises an
                ' InvalidCastException at this line.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RecipientExportToFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Typed as Object so that one array shape can carry any reply. The cast in Result restores
        ''' the DB_1_0 type.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The userState given here comes back unchanged as UserState, so a handler serving several
        ''' RecipientExportToFile calls can tell them apart by it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A SOAP fault from the server reaches the handler as the InnerException of the
                ' TargetInvocationException thrown here. Reading the fault detail, as
                ' License.StatusOf does, has to start from InnerException.
                Me.RaiseExceptionIfNecessary
                ' Each read returns the same DB_1_0 object, not a fresh one, so edits a handler
                ' makes to it are seen by every later reader of Result.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RecipientImportFromFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' If the constructor was given Nothing, this stays Nothing, and Result then throws a
        ''' NullReferenceException once the error and cancel checks have passed.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is stored as given. Its length and element types are not checked until
            ' Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Checks Cancelled and Error from the base class before any cast, so those two
                ' cases take priority over a malformed reply.
                Me.RaiseExceptionIfNecessary
                ' An empty array passes the check above and then fails here with an
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RecipientGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reached only through Result, so a handler cannot read a partial reply without passing
        ''' the error check.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Attached after the base call has set Error, Cancelled and UserState. All four values
            ' are in place before any handler sees the object.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' To handle a failure without catching an exception, a handler can test Error and
                ' Cancelled on the event arguments instead of reading Result.
                Me.RaiseExceptionIfNecessary
                ' Option Strict On forbids an implicit narrowing conversion from Object, which is
                ' why the conversion to DB_1_0 is written as an explicit CType.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RecipientFindCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Filled once, in the constructor. No member of the class replaces it afterwards.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The parameters after results follow the order of the base constructor: exception,
        ''' cancelled, userState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' If Error is set and Cancelled is also True, the error wins: a
                ' TargetInvocationException is thrown, not an InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' Hands back the object stored in the array itself, so two reads of Result return
                ' the same instance.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RecipientUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private and read only through Result, so the reply cannot be altered through this class.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The reply is attached after the base constructor has run, so Error and Cancelled are
            ' already set when it is stored.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A cancelled RecipientUpdate call with no error raises an
                ' InvalidOperationException here, not a TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' Returns whatever DB_1_0 the service sent back for this call. Nothing in this
                ' class merges it into a dataset the caller already holds.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetHighestResYearCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the reply as a String, not as a set of tables.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A failed call throws here, before the string conversion, so a fault never turns
                ' into a Nothing result.
                Me.RaiseExceptionIfNecessary
                ' CType leaves Nothing as Nothing, so a missing value arrives as Nothing, not as
                ' an empty string. Test it with Is Nothing before parsing it.
                Return CType(Me.results(0),String)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ResolutionGetResolutionNumsFromRangeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is an untyped System.Data.DataSet here, not a DB_1_0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the caller's array itself, so its first element must already hold the DataSet
            ' when Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' The same guard as in the other Result getters: the error is checked first and
                ' cancellation second.
                Me.RaiseExceptionIfNecessary
                ' An untyped DataSet has no typed tables or rows. A handler finds its table by
                ' name or by index in Tables, and that collection may be empty.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ResolutionGetResolutionNumsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One element per value the reply produced. Only the first is used here.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend scope keeps construction inside this assembly. Handlers only receive finished
        ''' instances.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws before the cast, so a cancelled ResolutionGetResolutionNums call does not
                ' reach the array.
                Me.RaiseExceptionIfNecessary
                ' Any DataSet, including a subclass, passes this cast. An element 0 that is not a
                ' DataSet raises an InvalidCastException.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ResolutionCheckCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for ResolutionCheck. Element 0 is the DataSet that Result returns.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps a reference to the array. Nothing is copied out of it until Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Runs before each read, so the handler cannot get the DataSet of a failed call by
                ' reading Result a second time.
                Me.RaiseExceptionIfNecessary
                ' Nothing in element 0 yields Nothing, so a handler must test the result for
                ' Nothing before using its Tables.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ResolutionGetIDandNameCSVCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is a String for this call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored without conversion; the cast to String happens only when Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A SOAP fault ends up as the InnerException of the TargetInvocationException
                ' thrown here.
                Me.RaiseExceptionIfNecessary
                ' Returns one string as sent. No splitting or parsing happens here, so that work
                ' falls to the handler.
                Return CType(Me.results(0),String)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ResolutionGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The reply array for ResolutionGet. Element 0 is read as a DB_1_0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only code in this assembly can build these arguments, because the constructor is Friend.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Accessing Result is the point where a failed ResolutionGet surfaces as an
                ' exception. Until then, only Error shows the failure.
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing when the reply element is Nothing, and raises an
                ' InvalidCastException when it is some other type.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MiniPacketGet_FromIDListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as the other replies: element 0 is the return value.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is not copied, so the handler reads the same objects that were stored
            ' here.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Cancellation raises an InvalidOperationException here, so a handler that allows
                ' cancelling should test Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Element 0 converts to DB_1_0. An empty array raises an IndexOutOfRangeException
                ' after the guard has passed.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ResolutionGet_FromIDListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for ResolutionGet_FromIDList. Only element 0 is used.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No validation takes place here, so a bad reply only shows up when Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Checked on every access, so each read of a failed call's Result throws again.
                Me.RaiseExceptionIfNecessary
                ' The DB_1_0 returned is the stored instance itself, so changes made to it are
                ' visible to every later reader of Result.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ResolutionGetHistoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for ResolutionGetHistory; element 0 is its DB_1_0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Attached after the base state is set, matching the order used throughout this file.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' The TargetInvocationException thrown here carries the original error as
                ' InnerException; Error holds the same exception unwrapped.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element yields Nothing, so the handler should test for Nothing before
                ' reading tables from the history reply.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ResolutionGetLinkHistoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 of this array is read as a DB_1_0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The cancelled flag recorded by the base constructor decides whether Result throws an
        ''' InvalidOperationException.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Error is checked before Cancelled, so a call that both failed and was cancelled
                ' reports the failure.
                Me.RaiseExceptionIfNecessary
                ' The conversion is explicit because of Option Strict On. A value of the wrong
                ' type fails here, not when the array was stored.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ResolutionGetMeetingHistoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for ResolutionGetMeetingHistory; only element 0 is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is kept by reference and not checked until Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A failure surfaces here as a TargetInvocationException, not as the service's own
                ' exception type.
                Me.RaiseExceptionIfNecessary
                ' Returns the reply's DB_1_0, or Nothing if the reply element was Nothing.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ResolutionApprovalUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two elements are read here: element 0 by Result and element 1 by ClearApprovals. The
        ''' array therefore needs at least two elements for both reads to succeed.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' For example, results {ds, True} with no error and no cancel gives Result = ds and
        ''' ClearApprovals = True.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Guards Result in the same way as every other getter in this file.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is the DB_1_0 reply. Element 1 belongs to ClearApprovals and is not
                ' read here.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property ClearApprovals() As Boolean
            Get
                ' The guard is repeated here, so ClearApprovals cannot be read from a failed or
                ' cancelled call either.
                Me.RaiseExceptionIfNecessary
                ' CType converts element 1 to Boolean: a boxed True gives True, and Nothing gives
                ' False, so a missing value cannot be told apart from False. An array of one
                ' element raises an IndexOutOfRangeException here, even when Result reads fine.
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MeetingLocationGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for MeetingLocationGet; element 0 is its DB_1_0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored as given, with no copy taken.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A handler that does not want exceptions checks Error and Cancelled first; this
                ' line throws for either one.
                Me.RaiseExceptionIfNecessary
                ' Nothing in element 0 returns Nothing; any other non-DB_1_0 value raises an
                ' InvalidCastException.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MeetingLocationUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for MeetingLocationUpdate.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Attached last, after the base class has taken exception, cancelled and userState.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Every read of Result repeats this check, so the outcome of a read cannot change
                ' between reads.
                Me.RaiseExceptionIfNecessary
                ' Returns the DB_1_0 that the update sent back, exactly as stored in element 0.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MeetingTypeGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The MeetingTypeGet reply array; element 0 holds its DB_1_0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the caller's array reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A cancelled MeetingTypeGet surfaces here as an InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' The explicit cast is required under Option Strict On. Nothing passes through as
                ' Nothing.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MeetingTypeUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The MeetingTypeUpdate reply array; only element 0 is used.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No length check is made; an empty array fails later, at Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' The original exception sits in InnerException of what is thrown here.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored instance. Two reads give the same object.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MinutesGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for MinutesGet; element 0 is read as a DB_1_0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend keeps creation inside this assembly. UserState returns the value passed here
        ''' unchanged.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Failure is reported before the reply is touched, so the array is not read on a
                ' failed call.
                Me.RaiseExceptionIfNecessary
                ' The handler should test this DB_1_0 for Nothing, as License.Read does with the
                ' reply from LicenseGet.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MinutesGet_FromIDListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values for MinutesGet_FromIDList; element 0 is its DB_1_0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores a reference to the array, so later changes to its elements show through
            ' Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' When Error is set, a TargetInvocationException is thrown even if Cancelled is
                ' also True.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 converted to DB_1_0; an empty array raises an
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MinutesGet_WizardCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for MinutesGet_Wizard.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The base class already holds Error, Cancelled and UserState when this array is
            ' attached.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' The check is repeated on every read, so a failed call never yields a value.
                Me.RaiseExceptionIfNecessary
                ' A Nothing reply gives Nothing; the wrong type gives an InvalidCastException.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MinutesImportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The MinutesImport reply; only element 0 is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No copy of the array is taken here.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A server fault shows up as the InnerException of the TargetInvocationException
                ' raised here.
                Me.RaiseExceptionIfNecessary
                ' Returns the DB_1_0 that came back from the import, exactly as it was stored.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MinutesItemFindCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for MinutesItemFind; element 0 is its DB_1_0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is kept as given and only inspected when Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Throws for a failed or cancelled find before any element is read.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element comes back as Nothing, not as an empty DB_1_0, so the handler
                ' must test for it.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MinutesGetItemHistoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values for MinutesGetItemHistory.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Set once in the constructor and never replaced.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Cancellation raises an InvalidOperationException, and a failure raises a
                ' TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' Under Option Strict On this explicit CType is the only way from Object to
                ' DB_1_0.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MinutesGetUnacceptedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The MinutesGetUnaccepted reply; element 0 is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Attached after the base call, matching every other class in this file.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A handler can avoid this exception by testing Error and Cancelled before reading
                ' Result.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored DB_1_0 itself, so two reads give the same instance.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MinutesUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for MinutesUpdate.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The reference is stored unchanged; nothing validates the reply at this point.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A fault raised by the update surfaces here, wrapped in a
                ' TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' Returns whatever DB_1_0 the update sent back. Nothing here merges it into the
                ' caller's data.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MinutesFindCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values for MinutesFind; element 0 is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored by reference and not copied.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Error takes precedence over Cancelled when both are set.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element gives Nothing; the handler must test the result before reading
                ' its tables.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MinutesIndexArchiveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for MinutesIndexArchive.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is not checked here; an empty or Nothing array only fails when Result is
            ' read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Every read runs this check again.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as DB_1_0; any other type raises an InvalidCastException.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MinutesArchiveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The MinutesArchive reply array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Attached last, after exception, cancelled and userState have reached the base class.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A cancelled MinutesArchive call raises an InvalidOperationException here.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored DB_1_0 instance unchanged.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MinutesPublishCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for MinutesPublish; element 0 is its DB_1_0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the caller's array, not a copy of it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' The service's own exception is found as InnerException of the
                ' TargetInvocationException thrown here.
                Me.RaiseExceptionIfNecessary
                ' Nothing passes through as Nothing, so the handler should test the result before
                ' use.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class OrgGroupTypeGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values for OrgGroupTypeGet.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Written once and private, so the reply is reachable only through Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Throws before indexing the array, so a failed call leaves the array unread.
                Me.RaiseExceptionIfNecessary
                ' The explicit conversion is needed because results is typed Object.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class OrgGroupTypeUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The OrgGroupTypeUpdate reply; only element 0 is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored as given; its length is not checked until Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Both checks come from AsyncCompletedEventArgs: Error first, then Cancelled.
                Me.RaiseExceptionIfNecessary
                ' Returns the DB_1_0 sent back by the update, exactly as it was stored.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ProjectGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for ProjectGet.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Reference assignment only; no data is copied out of the array here.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A failed ProjectGet raises a TargetInvocationException here on every read.
                Me.RaiseExceptionIfNecessary
                ' A Nothing reply returns Nothing; the handler should test for it before reading
                ' rows.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ProjectUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values for ProjectUpdate; element 0 is its DB_1_0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Follows the base constructor, so Error is already set when the reply is attached.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A handler that wants to avoid exceptions tests Error and Cancelled before
                ' reading Result.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored instance, so every reader of Result shares the same DB_1_0.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MediaGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for MediaGet; element 0 is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is kept by reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Cancellation surfaces as an InvalidOperationException here.
                Me.RaiseExceptionIfNecessary
                ' Element 0 must be a DB_1_0 or Nothing; any other type raises an
                ' InvalidCastException.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MediaUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The MediaUpdate reply array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No check of the array is made until Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' The server fault is reachable through InnerException of the exception thrown
                ' here.
                Me.RaiseExceptionIfNecessary
                ' Returns the DB_1_0 sent back by the update.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MediaGetStatusListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is a single System.Data.DataTable here, not a set of tables.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored without conversion; the DataTable cast happens in Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' The same guard as the other getters, run before the cast.
                Me.RaiseExceptionIfNecessary
                ' Returns one DataTable whose rows a handler reads directly. Its DataSet property
                ' may be Nothing if the table stands alone, and a Nothing element returns Nothing.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MediaVaultStartupDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for MediaVaultStartupData.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Attached after the base state, as in every class here.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Throws for a failed or cancelled call before the array is touched.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as DB_1_0; an empty array raises an IndexOutOfRangeException.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MediaVaultUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values for MediaVaultUpdate.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference and written only here.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Error wins over Cancelled when both are set.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored DB_1_0 itself, not a copy.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MinutesGetMediaPositionsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is an untyped System.Data.DataSet for MinutesGetMediaPositions.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is stored as given.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' A failure raises a TargetInvocationException here, with the original error as
                ' InnerException.
                Me.RaiseExceptionIfNecessary
                ' An untyped DataSet offers only its Tables collection. A handler must find its
                ' table by name or index, and must test for Nothing first.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MediaEncoderGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for MediaEncoderGet; element 0 is its DB_1_0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Not copied; the handler sees the same objects that were stored here.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A cancelled MediaEncoderGet raises an InvalidOperationException here.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element returns Nothing; any non-DB_1_0 value raises an
                ' InvalidCastException.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MediaEncoderUpdateStatusAndGetCommandCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is a String for MediaEncoderUpdateStatusAndGetCommand.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is stored unchanged.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A fault arrives as the InnerException of the TargetInvocationException thrown
                ' here.
                Me.RaiseExceptionIfNecessary
                ' Returns the text as sent. Any conversion of it, for example into a
                ' MediaEncoderRemoteCommand, is left to the caller. Nothing stays Nothing rather
                ' than becoming an empty string.
                Return CType(Me.results(0),String)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MediaEncoderGetStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds an Integer, boxed as Object, for MediaEncoderGetStatus.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The boxed value is stored as it came; unboxing waits for Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' Throws before the conversion, so a failed call cannot read as status 0.
                Me.RaiseExceptionIfNecessary
                ' A boxed 3 gives 3, and Nothing gives 0, so a missing value reads the same as 0.
                ' A string such as "7" converts to 7, while a non-numeric string raises an
                ' InvalidCastException.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MediaEncoderGetStatusExtendedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is a String for MediaEncoderGetStatusExtended.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored without conversion.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Every read repeats the error and cancel checks.
                Me.RaiseExceptionIfNecessary
                ' Returns the string as sent, with no parsing here; Nothing stays Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MediaEncoderGetLatestErrorsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is a single DataTable for MediaEncoderGetLatestErrors.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The table travels by reference inside the array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' An error of the call itself surfaces here. That is separate from any rows the
                ' returned table may list.
                Me.RaiseExceptionIfNecessary
                ' Returns the DataTable, or Nothing if element 0 was Nothing. A table with no rows
                ' is a valid reply that needs no special case here.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MediaEncoderUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for MediaEncoderUpdate.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Attached after the base constructor has recorded exception, cancelled and userState.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A cancelled update raises an InvalidOperationException here.
                Me.RaiseExceptionIfNecessary
                ' Returns the DB_1_0 sent back by the update, exactly as it was stored.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MediaEncoderStartupDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values for MediaEncoderStartupData; element 0 is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is not checked until Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' The original failure is available as InnerException of the exception thrown
                ' here, or directly through Error.
                Me.RaiseExceptionIfNecessary
                ' Nothing returns Nothing, so the handler should test the result before reading
                ' its tables.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MediaEventGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for MediaEventGet.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored by reference, with no copy.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Runs on every read, so a failed call throws each time Result is read.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as DB_1_0; an empty array raises an IndexOutOfRangeException
                ' after the guard.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MediaEventUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The MediaEventUpdate reply array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Set once here; no member changes it later.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Error is checked before Cancelled.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored DB_1_0 instance itself.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MediaEventTypeGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for MediaEventTypeGet.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is kept as given.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Throws before any element is read.
                Me.RaiseExceptionIfNecessary
                ' A value of the wrong type raises an InvalidCastException here, not when the
                ' array was stored.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MediaEventTypeUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values for MediaEventTypeUpdate.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Attached after the base call, as in every class here.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A cancelled call raises an InvalidOperationException here.
                Me.RaiseExceptionIfNecessary
                ' Returns the DB_1_0 sent back by the update.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MediaRoutingGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for MediaRoutingGet; element 0 is its DB_1_0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A server fault surfaces here wrapped in a TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element returns Nothing, so the handler should test for it.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MediaRoutingUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The MediaRoutingUpdate reply array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No validation is made until Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' The same guard as every other Result getter.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored DB_1_0, shared by every reader of Result.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MeetingGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for MeetingGet.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is not copied.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A handler can test Error and Cancelled first to avoid this throw.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as DB_1_0; an empty array raises an IndexOutOfRangeException.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MeetingUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values for MeetingUpdate.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored after the base class has taken exception, cancelled and userState.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Error takes precedence over Cancelled.
                Me.RaiseExceptionIfNecessary
                ' Returns the DB_1_0 sent back by the update, unchanged.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DocRevisionGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for DocRevisionGet; element 0 is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A failed call raises a TargetInvocationException here on every read.
                Me.RaiseExceptionIfNecessary
                ' Nothing returns Nothing; any other non-DB_1_0 value raises an
                ' InvalidCastException.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DocumentGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The DocumentGet reply array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored as given, with no check on its contents.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A cancelled call raises an InvalidOperationException here.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored DB_1_0 instance itself.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DocumentUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for DocumentUpdate.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Written only in the constructor.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' The original fault is the InnerException of what is thrown here.
                Me.RaiseExceptionIfNecessary
                ' Returns the DB_1_0 sent back by the update.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DocumentFindCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values for DocumentFind; element 0 is its DB_1_0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is kept by reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Throws before the array is read when the find failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element returns Nothing; the handler should test for it before reading
                ' rows.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DocumentTypeGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for DocumentTypeGet.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored unchanged.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Every read runs this check again.
                Me.RaiseExceptionIfNecessary
                ' The explicit cast is required because the array is typed Object.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DocumentTypeUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The DocumentTypeUpdate reply array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Attached after the base call.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Error is checked before Cancelled.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored DB_1_0 instance unchanged.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FunctionalCategoryGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for FunctionalCategoryGet.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Not copied; the handler reads the same objects that were stored.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A failure surfaces here as a TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as DB_1_0, or Nothing when the element is Nothing.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FunctionalCategoryUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values for FunctionalCategoryUpdate.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Set once and never replaced.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A cancelled call raises an InvalidOperationException here.
                Me.RaiseExceptionIfNecessary
                ' Returns the DB_1_0 sent back by the update.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LegalNoticeGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for LegalNoticeGet; element 0 is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A handler can avoid this throw by testing Error and Cancelled first.
                Me.RaiseExceptionIfNecessary
                ' A value of the wrong type raises an InvalidCastException here.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LegalNoticeGet_FromIDListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The LegalNoticeGet_FromIDList reply array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored as given; its length is not checked until Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Throws before any element is touched.
                Me.RaiseExceptionIfNecessary
                ' An empty array raises an IndexOutOfRangeException here, after the guard has
                ' passed.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LegalNoticeUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for LegalNoticeUpdate.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Attached after the base constructor has run.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' The service's exception is the InnerException of what is thrown here.
                Me.RaiseExceptionIfNecessary
                ' Returns the DB_1_0 sent back by the update, exactly as it was stored.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LegalNoticeFindCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values for LegalNoticeFind.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference, with no copy taken.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Error takes precedence over Cancelled.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element returns Nothing, so the handler should test for it before use.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LegalNoticeTypeGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for LegalNoticeTypeGet.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored unchanged.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Runs again on every read of Result.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored DB_1_0 itself.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LegalNoticeTypeUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The LegalNoticeTypeUpdate reply array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Written only here.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A cancelled call raises an InvalidOperationException here.
                Me.RaiseExceptionIfNecessary
                ' Returns the DB_1_0 sent back by the update.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LegiFileTypeGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for LegiFileTypeGet.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A failure raises a TargetInvocationException before the array is read.
                Me.RaiseExceptionIfNecessary
                ' Element 0 must be a DB_1_0 or Nothing; any other type raises an
                ' InvalidCastException.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LegiFileTypeUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values for LegiFileTypeUpdate.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Attached after the base state has been set.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Error is checked first, then Cancelled.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored instance unchanged.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LetterGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for LetterGet; element 0 is its DB_1_0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is not copied.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A handler can test Error and Cancelled to avoid this throw.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element returns Nothing; the handler should test for it before reading
                ' tables.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LetterUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The LetterUpdate reply array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored as given.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' The original fault is available as InnerException here.
                Me.RaiseExceptionIfNecessary
                ' Returns the DB_1_0 sent back by the update.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class BigFileGetUploadInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for BigFileGetUploadInfo.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference and not checked until Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A failed or cancelled call throws here before the array is read.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as DB_1_0; an empty array raises an IndexOutOfRangeException.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class BigFileAppendCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values for BigFileAppend; only element 0 is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Attached after the base constructor.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Every read of Result repeats this check, so a failed append throws each time
                ' Result is read.
                Me.RaiseExceptionIfNecessary
                ' Returns the DB_1_0 sent back for the append, or Nothing when the element is
                ' Nothing.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class BigFileGetDownloadInfoFromIDListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for BigFileGetDownloadInfoFromIDList.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored by reference, with no copy.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Error takes precedence over Cancelled when both are set.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored DB_1_0 itself; any other type raises an InvalidCastException.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class BigFileGetDownloadInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The BigFileGetDownloadInfo reply array; element 0 is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored unchanged; nothing validates the reply at this point.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A server fault surfaces here as the InnerException of a
                ' TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element returns Nothing, so the handler should test the result before
                ' using its tables.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
        
    End Class
    
End Namespace
