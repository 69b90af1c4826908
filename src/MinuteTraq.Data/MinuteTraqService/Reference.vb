' Each class here carries the outcome of one asynchronous web-service call: the raw results array
' given to its Friend constructor, plus the exception, cancellation flag and caller state that the
' AsyncCompletedEventArgs base class stores. Reading Result first calls RaiseExceptionIfNecessary,
' so a failed or cancelled call comes out as an exception instead of a value. Only when the call
' finished normally is element zero of the array converted to the property's type and returned.
' Every class returns M2Common.DB_1_0 except
' ResolutionRequiresClerkSecurityPasswordCompletedEventArgs, which returns Boolean. The classes
' share no state; each instance reads only the array it was built with.
Option Strict On
Option Explicit On


Namespace MinuteTraqService
    
    ''' <summary>
    ''' Completion record for UserSettingGet. DebuggerStepThrough makes the debugger step over its
    ''' members, and DesignerCategory("code") makes the IDE open the class in the code editor rather
    ''' than a component designer. Every class in this namespace carries the same three attributes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UserSettingGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the caller's array by reference, not a copy, so any change made to that array
        ''' after construction is what Result later reads.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Because the constructor is Friend, only code inside this assembly can call it; other
        ''' assemblies can read instances but cannot build one.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' VB requires the base constructor call to come first. It stores exception, cancelled
            ' and userState, which the base class exposes as Error, Cancelled and UserState and
            ' which RaiseExceptionIfNecessary checks.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Throws TargetInvocationException wrapping Error when Error is set, otherwise
                ' InvalidOperationException when Cancelled is True, so the array is read only for
                ' a call that finished normally.
                Me.RaiseExceptionIfNecessary
                ' Option Strict forbids implicit narrowing from Object, so the explicit CType is
                ' required. An element of an unrelated type raises InvalidCastException, while a
                ' Nothing element converts without error.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for UserSettingUpdate. Its layout matches the UserSettingGet class
    ''' exactly, and the two differ only in name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UserSettingUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' If this is Nothing, Result throws NullReferenceException; if it is zero-length, Result
        ''' throws IndexOutOfRangeException. Either failure happens only after the error and
        ''' cancellation checks have passed.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                Me.RaiseExceptionIfNecessary
                ' Only element zero is read. For results = {a, b}, Result returns a cast to
                ' M2Common.DB_1_0, and this class never exposes b.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for UserCommentGetFromList. It returns the same M2Common.DB_1_0 type as
    ''' the UserCommentGet class below, so the Result type alone does not show which call produced
    ''' it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UserCommentGetFromListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' exception, cancelled and userState pass straight to the base class unchanged; this class
        ''' adds only the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Nothing is cached, so the check runs on every read. A handler that reads Result
                ' twice after a failed call gets the exception both times.
                Me.RaiseExceptionIfNecessary
                ' Each read repeats the cast of results(0), so it returns the same object for as
                ' long as nobody replaces that array slot.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for UserCommentGet, built the same way as its neighbours.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UserCommentGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Worked case: if this is built with exception Nothing and cancelled True, Result throws
        ''' InvalidOperationException, even when results(0) holds a value.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                Me.RaiseExceptionIfNecessary
                ' With exception Nothing, cancelled False and a DB_1_0 in results(0), this returns
                ' that same object with its static type narrowed from Object.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for UserCommentUpdate.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UserCommentUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' userState comes back unchanged through UserState. This lets a handler match a completion
        ''' to the call that began it when several calls are in flight on one object.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' If an exception and cancelled = True are both supplied, the exception takes
                ' precedence: TargetInvocationException is thrown and the cancellation is not
                ' reported here.
                Me.RaiseExceptionIfNecessary
                ' After a failure, the original exception can be reached through InnerException of
                ' the thrown TargetInvocationException, or read directly from Error without
                ' touching Result.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for TagGet.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TagGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Never reassigned after the constructor, so every read of Result sees the array given at
        ''' creation.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Callers that test Error and Cancelled first, and read Result only when both are
                ' clear, never hit the throw here.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for TagUpdate.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TagUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' A Nothing results argument is accepted here without any check; nothing fails until
        ''' Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                Me.RaiseExceptionIfNecessary
                ' The index is fixed at 0, so no other element of a longer array can be reached
                ' through this class.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for TaidenConfigGet; the name is used as it stands.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TaidenConfigGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array as the sole payload; the base class keeps the other three
            ' arguments.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                Me.RaiseExceptionIfNecessary
                ' Dropping CType here would fail to compile under Option Strict On, because
                ' results(0) is typed Object.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for TaidenConfigUpdate.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TaidenConfigUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' The read order matters: the check must come before indexing, so that a failed
                ' call with an empty array reports its real error rather than
                ' IndexOutOfRangeException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for TaskGet.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TaskGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' When Error is Nothing and Cancelled is False, this call does nothing and control
                ' falls through to the cast.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for TaskFind. Result is a single M2Common.DB_1_0, the same type returned
    ''' by TaskGet.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TaskFindCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A search call that failed on the other side surfaces here as
                ' TargetInvocationException, not as an empty result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for TaskUpdate.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TaskUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the array without checking its length or element types; all validation is deferred
        ''' to the Result getter.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for TemplateGet.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TemplateGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                Me.RaiseExceptionIfNecessary
                ' Worked case: results = {Nothing} with no error returns Nothing rather than
                ' throwing, so callers must check for Nothing themselves.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for TemplateGet_FromIDList; the underscore is part of the name as it
    ''' stands.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TemplateGet_FromIDListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Like every Result getter here, it reads only inherited state to decide whether
                ' to throw.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for TemplateDuplicate.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TemplateDuplicateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                Me.RaiseExceptionIfNecessary
                ' The object returned is whatever the constructor's caller put in slot zero; no
                ' new object is created here.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for TemplateUpdate.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TemplateUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Parameter order is results, exception, cancelled, userState, while the base constructor
        ''' takes the last three in that order without the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for TemplateSetGet.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TemplateSetGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Cancellation is reported as InvalidOperationException, so a handler that needs
                ' to tell a cancel apart from a failure should test Cancelled before reading
                ' Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for TemplateSetUpdate.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TemplateSetUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                Me.RaiseExceptionIfNecessary
                ' If the slot holds an object of a type unrelated to M2Common.DB_1_0, the
                ' conversion fails with InvalidCastException at the moment Result is read, not at
                ' construction.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for TerminologyUpdate.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TerminologyUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Construction never throws, whatever the arguments; any problem with the payload appears
        ''' only on reading Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for Transcode_SubmitJob; the name is used as it stands.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Transcode_SubmitJobCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A failed submit call is raised here wrapped in TargetInvocationException, with
                ' Error as its InnerException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for ResolutionLock.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResolutionLockCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The same layout is repeated for each Resolution class that follows. Only the Result type
        ''' of the RequiresClerkSecurityPassword class differs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the M2Common.DB_1_0 from slot zero once the lock call is known to have
                ' finished without error or cancellation.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for ResolutionUnlock.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResolutionUnlockCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' An unlock that was cancelled throws InvalidOperationException here, rather than
                ' returning a value that could be taken for success.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for ResolutionClerkLock.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResolutionClerkLockCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The array is kept as given, so the constructor's caller still owns its contents and
        ''' could change them before Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for ResolutionClerkUnLock; the capital L is part of the name as it stands.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResolutionClerkUnLockCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                Me.RaiseExceptionIfNecessary
                ' As in the other classes, only element zero is exposed, whatever the length of
                ' the array.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for ResolutionSubmit.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResolutionSubmitCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Reading Error directly never throws, whereas reading this property does when
                ' Error is set.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for ResolutionAbandon.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResolutionAbandonCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Cancelled True with Error Nothing gives InvalidOperationException; Error set
                ' gives TargetInvocationException whatever the value of Cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for ResolutionReset.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResolutionResetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                Me.RaiseExceptionIfNecessary
                ' Each read repeats the conversion, which is cheap, but it also means the type
                ' check is repeated on every access.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for ResolutionChangePreparer.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResolutionChangePreparerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Like every constructor here, it is the only place the results field is written.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for ResolutionUpdate.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResolutionUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' The getter has no side effects on success; it neither clears Error nor changes
                ' the array.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for ResolutionRequiresClerkSecurityPassword, and the only class in this
    ''' namespace whose Result is Boolean rather than M2Common.DB_1_0.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResolutionRequiresClerkSecurityPasswordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' The error and cancellation checks still come first, so a failed call never reads
                ' as False.
                Me.RaiseExceptionIfNecessary
                ' CType from Object to Boolean goes through VB's runtime conversion: a boxed
                ' Boolean is unboxed, Nothing becomes False, the string "True" becomes True, and a
                ' value with no Boolean conversion throws InvalidCastException.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for ResolutionFind; it returns M2Common.DB_1_0 again, like every class
    ''' except the one above.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResolutionFindCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A failed search throws here instead of returning an empty or Nothing result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for ResolutionMeetingFind.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResolutionMeetingFindCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' A handler can read UserState safely before this call, since only Result applies
                ' the error check.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for ResolutionCategoryGet.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResolutionCategoryGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                Me.RaiseExceptionIfNecessary
                ' Worked case: given results = {obj}, Error Nothing and Cancelled False, this
                ' returns obj, converted to M2Common.DB_1_0.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for ResolutionCategoryUpdate.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResolutionCategoryUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The base class, not this class, keeps userState, so this class adds no state beyond the
        ''' results array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for ResolutionSaveReasonGet.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResolutionSaveReasonGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' There is no retry or fallback: after a failed call the only way to a value is a
                ' new call, since Result keeps throwing.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for ResolutionSaveReasonUpdate.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResolutionSaveReasonUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                Me.RaiseExceptionIfNecessary
                ' An empty array with no error gives IndexOutOfRangeException here, because slot
                ' zero does not exist.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for SavedViewGet.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SavedViewGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Reading this property on a cancelled call throws, even if the array was filled
                ' before the cancellation was recorded.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for SavedViewUpdate.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SavedViewUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The results argument and the field share one name, so Me. is needed to assign the field
        ''' rather than the parameter.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for SnapshotGet.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SnapshotGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                Me.RaiseExceptionIfNecessary
                ' The value is returned as the same object found in slot zero, not as a copy of
                ' it.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for SpeakerSignupUpdate.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SpeakerSignupUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                ' Error takes precedence over Cancelled, so the exception a handler sees reflects
                ' the failure first.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion record for SpeakerSignupGet, the last of these classes, laid out like the rest.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SpeakerSignupGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Only an assembly-internal caller can supply the array, which fixes what Result will
        ''' return for the life of the instance.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As M2Common.DB_1_0
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing slot returns Nothing without error; callers must check the result
                ' before using it.
                Return CType(Me.results(0),M2Common.DB_1_0)
            End Get
        End Property
    End Class
    
End Namespace
