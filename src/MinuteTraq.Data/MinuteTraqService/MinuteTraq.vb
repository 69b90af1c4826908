' Carries the outcome of asynchronous service calls back to their completion handlers, with one
' event-argument class per operation and every class built the same way. Whatever finishes an
' operation creates an instance from the reply array plus the error, the cancellation flag and the
' user state, and the AsyncCompletedEventArgs base keeps the last three. A handler then reads
' Result, which first asks the base to throw if the call failed or was cancelled, and only then
' casts element 0 of the stored array to M2Common.DB_1_0. A handler should therefore check Error
' or Cancelled, or be ready to catch, before it reads Result. This Imports line lets the first
' class name its base without the namespace prefix that the other classes spell out.
Imports System.ComponentModel

Namespace MinuteTraqService
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class BigFileDownloadCompletedEventArgs
    Inherits AsyncCompletedEventArgs
    ''' <summary>
    ''' Holds the array passed to the constructor. Only the reference is stored, so if a caller
    ''' changes that array afterwards, Result sees the change.
    ''' </summary>
    Private results() As Object
    ''' <summary>
    ''' Friend, so only code in this assembly can build one. A Nothing or empty results array is
    ''' accepted here, because nothing is checked until Result is read.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      ' VB allows the base constructor call only as the first statement. The base stores
      ' exception, cancelled and userState and exposes them as Error, Cancelled and UserState.
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    ''' <summary>
    ''' Read-only and worked out on every access. Nothing is cached, so each read repeats the check
    ''' and the cast and returns the same object while the array is unchanged.
    ''' </summary>
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        ' If Error is set, this throws a TargetInvocationException with Error as its inner
        ' exception; if only Cancelled is true, it throws InvalidOperationException. Running it
        ' before the cast means a failed call reports its real cause instead of an index or cast
        ' error.
        Me.RaiseExceptionIfNecessary
        ' Only element 0 is read: results = {db, x} gives db and x is ignored. A Nothing element
        ' gives Nothing, an element of another type throws InvalidCastException, and an empty
        ' array throws IndexOutOfRangeException.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class BudgetSourceGetCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the same reference as the constructor argument. This class never resizes or copies it,
    ''' and only index 0 is ever read.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        ' When Error and Cancelled are both set, the error check comes first, so the handler gets
        ' the TargetInvocationException wrapping Error rather than the cancellation exception.
        Me.RaiseExceptionIfNecessary
        ' An element of the wrong type is caught only here, as InvalidCastException, and not when
        ' the object is built.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class BudgetSourceUpdateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' userState goes straight to the base and comes back as UserState, which lets a handler match
    ''' this completion to the call that started it.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        ' For a successful call with results = {Nothing}, Result returns Nothing without error, so
        ' code that dereferences it needs its own null check.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class CategoryWorkItemGetCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Has no initializer, so it stays Nothing unless the constructor receives a non-Nothing array.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        ' Throws on every read while Error or Cancelled stays set, not only on the first; catching
        ' once and reading again throws again.
        Me.RaiseExceptionIfNecessary
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class CategoryWorkItemUpdateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' No argument is validated. A Nothing results array is accepted and fails as a
    ''' NullReferenceException only when Result indexes it after the base check passes.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    ''' <summary>
    ''' Typed M2Common.DB_1_0 like the other Result properties here, but the classes share no
    ''' interface. A handler holding only AsyncCompletedEventArgs must cast to this concrete class
    ''' to reach it.
    ''' </summary>
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class CommunicationGetCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      ' Error, Cancelled and UserState on this object come only from these three arguments; this
      ' class adds no way to change them later.
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        ' With results = {dbA, dbB}, every read returns dbA; this class never exposes dbB.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class CommunicationGet_FromIDListCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Code outside this assembly cannot construct this class because the constructor is Friend;
    ''' such code only receives instances.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        ' Cancelled = True with Error = Nothing makes this throw InvalidOperationException, so a
        ' cancelled call never reaches the cast below.
        Me.RaiseExceptionIfNecessary
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class CommunicationFindCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Only the reference is stored, so whoever built the array and still holds it can replace
    ''' element 0 before a handler reads Result.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        ' An empty array from a successful call throws IndexOutOfRangeException here, so the array
        ' needs at least one element.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class CommunicationUpdateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      ' This must stay the first statement, because VB allows the base constructor call only
      ' there; the field is assigned after it.
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        ' Because this check comes before the index, a failed call with a Nothing results array
        ' shows its real Error instead of a NullReferenceException.
        Me.RaiseExceptionIfNecessary
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class CommunicationTypeGetCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Typed Object() so the same shape fits any reply; the element type is enforced only by the
    ''' cast in Result.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    ''' <summary>
    ''' Nothing is cached: two reads run the check and the cast twice and return the same reference
    ''' while the array is unchanged.
    ''' </summary>
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class CommunicationTypeUpdateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Arguments are taken as given. If cancelled is True and results is filled, Result still
    ''' throws, so the array cannot be reached through Result.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        ' A set Error comes back wrapped: the handler's catch sees TargetInvocationException and
        ' finds the original in InnerException.
        Me.RaiseExceptionIfNecessary
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class ContentFileGetCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' The class carries DebuggerStepThrough, so a debugger steps over this constructor and the
    ''' Result getter by default.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        ' On a successful call, results = {"text"} throws InvalidCastException here, because a
        ' String is not a DB_1_0.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class ContentFileUpdateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Private, so outside code reaches the array's first element only through Result, after the
    ''' error and cancel check.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        ' A handler that checks Error and Cancelled itself before reading needs no try block for
        ' those two cases, though index and cast failures can still happen.
        Me.RaiseExceptionIfNecessary
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class DashboardGetCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Nothing here reads the array, so construction succeeds for any array and every failure is
    ''' deferred to Result.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        ' The result is decided by index 0 alone; a longer array never changes it.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class DepartmentGetCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Creates the arguments handed to a completion handler. Error, Cancelled and UserState are set
    ''' once here through the base and are read-only afterwards.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        ' The cast runs only after the base check passes, so on this line the call has neither
        ' failed nor been cancelled.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class DepartmentUpdateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Kept for the life of the object. The class has no setter, so only the array's own elements
    ''' can change.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        ' An Error of any type is rethrown wrapped, even when the results array also holds a
        ' usable element.
        Me.RaiseExceptionIfNecessary
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class DistributionListGetCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    ''' <summary>
    ''' A failed or cancelled call makes every read of this property throw; there is no fallback
    ''' value.
    ''' </summary>
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        ' With Error = Nothing, Cancelled = False and results = {db}, this returns db; with
        ' results = {}, it throws IndexOutOfRangeException.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class DistributionListUpdateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' userState may be any object or Nothing; it is carried to UserState unchanged and never
    ''' inspected here.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        ' Returns the element itself, so changes a handler makes through the returned DB_1_0
        ' affect the object still held in the array.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class AgendaGetCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Shared between this object and whoever passed the array in, because assignment copies only
    ''' the reference.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        ' Must run before the index below. If the two lines were swapped, a cancelled call with a
        ' Nothing array would throw NullReferenceException instead of InvalidOperationException.
        Me.RaiseExceptionIfNecessary
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class AgendaGet_FromIDListCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' The class holds no other state of its own; everything besides the array lives in the base.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        ' With both flags clear, this returns without effect and the getter goes on to the cast.
        Me.RaiseExceptionIfNecessary
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class AgendaGet_WizardCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Accepts a results array of any length, including zero; the length matters only when Result
    ''' reads index 0.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        ' If element 0 is a subclass of DB_1_0, the cast succeeds and returns it typed as DB_1_0.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class AgendaImportCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Cancelled is stored as passed; this class does not derive it from the exception or the
    ''' array.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        ' With Error set to some exception e, this throws a TargetInvocationException whose
        ' InnerException is e.
        Me.RaiseExceptionIfNecessary
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class AgendaUpdateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    ''' <summary>
    ''' Exposes only the first reply value; a handler that needs more than element 0 has no way to
    ''' get it through this class.
    ''' </summary>
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        ' Casting an Object element is a runtime cast, so a type mismatch is caught only when this
        ' line runs.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class AgendaPublishCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Private, so outside code can read results only through Result, which always runs the error
    ''' and cancel check first.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        ' The exception raised here replaces the return, so handler code after a Result read runs
        ' only for a call that succeeded.
        Me.RaiseExceptionIfNecessary
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class AgendaUpdateRequestUpdateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Stores without validation. An array whose first element has the wrong type still builds a
    ''' valid object and fails only at Result.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        ' Cancellation alone makes this throw; the array contents are not consulted.
        Me.RaiseExceptionIfNecessary
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class AgendaUpdateRequestGetCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Result can return a value only when exception is Nothing and cancelled is False.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        ' Nothing in element 0 passes the cast and comes back as Nothing.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class AttachmentGetCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    ''' <summary>
    ''' Works like the other Result properties in this namespace: check, then cast element 0, with
    ''' no caching between reads.
    ''' </summary>
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        ' An element of an unrelated type throws InvalidCastException here. A handler can tell
        ' this apart from a failed call only by checking Error first.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class AttachmentGet_FromIDListCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' The arguments map one to one onto the stored array and the base's Error, Cancelled and
    ''' UserState.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        ' With results = {db1, db2, db3}, this still returns db1; only the first element is cast.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class AttachmentUpdateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the same array reference for the object's whole life; no member here reassigns it
    ''' after construction.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        ' The exceptions thrown here come from the base class; this getter adds only the index and
        ' the cast.
        Me.RaiseExceptionIfNecessary
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class AttachmentLockCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Any Exception subtype may be passed; the base keeps it as Error exactly as given.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        ' Reaching this line means the call neither failed nor was cancelled, but the element may
        ' still be Nothing.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class AttachmentUnlockCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Like the other constructors here, it defers all checking to Result, so a bad results array
    ''' goes unnoticed until Result is read.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        ' When both are set, Error takes priority over Cancelled.
        Me.RaiseExceptionIfNecessary
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class WebsiteMediaCenterGetCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    ''' <summary>
    ''' A handler that only logs Error or Cancelled need not read this property; reading it is what
    ''' triggers the rethrow.
    ''' </summary>
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        ' With results = Nothing, no error and no cancellation, this line throws
        ' NullReferenceException.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class WebsiteCurrentMeetingByMostRecentMediaGetCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' The userState given here is how a handler tells apart several pending calls that complete
    ''' with this same event-argument type.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        ' Returns index 0 typed as DB_1_0; anything else in the array is reachable only by code
        ' that still holds the original array.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class WebsiteCurrentMeetingGetCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        ' Reading Result inside a try block lets a handler catch TargetInvocationException for
        ' errors and InvalidOperationException for cancellations separately.
        Me.RaiseExceptionIfNecessary
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class VerifyMissingCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    ''' <summary>
    ''' Returns M2Common.DB_1_0 even though the stored array is Object(), so for a successful read
    ''' the first slot must hold that type or Nothing.
    ''' </summary>
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class QuickFindCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        ' With Cancelled = True and results = {db}, this still throws InvalidOperationException
        ' and db is not returned.
        Me.RaiseExceptionIfNecessary
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class ListGetCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' May hold Nothing; Result is its only reader and indexes it without a null test.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        ' The base check runs first, so the type of the thrown exception tells a failed call from
        ' a cancelled one.
        Me.RaiseExceptionIfNecessary
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class AccessLogGetCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        ' If element 0 is a DB_1_0, the same reference is returned, not a new instance.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class AgencySettingGetCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Friend scope lets any type in this assembly create these arguments; other assemblies can
    ''' only read them.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        ' With results = {db}, Error = Nothing and Cancelled = False, this line returns db.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class AgencySettingUpdateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    ''' <summary>
    ''' Both the error check and the cast run on every read, so a handler that reads Result twice
    ''' pays for both each time.
    ''' </summary>
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        Me.RaiseExceptionIfNecessary
        ' An array built with more slots than needed is fine; whatever sits after index 0 is never
        ' looked at.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
  <System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Partial Public Class AgencySettingUpdateUnrestrictedCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' The array is stored as is; its contents are checked only when Result reads them.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As M2Common.DB_1_0
      Get
        ' Stops the read before the cast whenever the base records a failure or a cancellation.
        Me.RaiseExceptionIfNecessary
        ' A successful read yields element 0 as DB_1_0, or Nothing if that slot is empty.
        Return CType(Me.results(0),M2Common.DB_1_0)
      End Get
    End Property
  End Class
  
End Namespace
