Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class EmailSubjects
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ElteVia.EmailSubjects", GetType(EmailSubjects).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property ApplicationChangedTemplate() As String
            Get
                Return ResourceManager.GetString("ApplicationChangedTemplate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ApplicationDeclined() As String
            Get
                Return ResourceManager.GetString("ApplicationDeclined", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AppliedPositionIsAdvertisedNow() As String
            Get
                Return ResourceManager.GetString("AppliedPositionIsAdvertisedNow", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AppointmentCreatedTitleTemplate() As String
            Get
                Return ResourceManager.GetString("AppointmentCreatedTitleTemplate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AppointmentExpiredTitleTemplate() As String
            Get
                Return ResourceManager.GetString("AppointmentExpiredTitleTemplate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AppointmentExpiresIn5Days() As String
            Get
                Return ResourceManager.GetString("AppointmentExpiresIn5Days", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AppointmentExpiresInNMonthsTitleTemplate() As String
            Get
                Return ResourceManager.GetString("AppointmentExpiresInNMonthsTitleTemplate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ChangedPassword() As String
            Get
                Return ResourceManager.GetString("ChangedPassword", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property CreateAccountTitle() As String
            Get
                Return ResourceManager.GetString("CreateAccountTitle", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ExpiringAppointmentsTitleTemplate() As String
            Get
                Return ResourceManager.GetString("ExpiringAppointmentsTitleTemplate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ForgotPasswordTitle() As String
            Get
                Return ResourceManager.GetString("ForgotPasswordTitle", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NewApplicationTitleTemplate() As String
            Get
                Return ResourceManager.GetString("NewApplicationTitleTemplate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NextApplicationWorkflowTitleTemplate() As String
            Get
                Return ResourceManager.GetString("NextApplicationWorkflowTitleTemplate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PositionIsAdvertisingNowTitleTemlate() As String
            Get
                Return ResourceManager.GetString("PositionIsAdvertisingNowTitleTemlate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PositionWillBeAdvertisedIn5DaysTemplate() As String
            Get
                Return ResourceManager.GetString("PositionWillBeAdvertisedIn5DaysTemplate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SendApplicationBackInWorkflowTitleTemplate() As String
            Get
                Return ResourceManager.GetString("SendApplicationBackInWorkflowTitleTemplate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SendApplicationDocumentTitleTemplate() As String
            Get
                Return ResourceManager.GetString("SendApplicationDocumentTitleTemplate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SendAppointmentDocumentTitleTemplate() As String
            Get
                Return ResourceManager.GetString("SendAppointmentDocumentTitleTemplate", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
