Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class DisplayNames
        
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
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ElteVia.DisplayNames", GetType(DisplayNames).Assembly)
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
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Public Shared ReadOnly Property Address1() As String
            Get
                Return ResourceManager.GetString("Address1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Address2() As String
            Get
                Return ResourceManager.GetString("Address2", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property BirthDate() As String
            Get
                Return ResourceManager.GetString("BirthDate", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property BriefResume() As String
            Get
                Return ResourceManager.GetString("BriefResume", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property BusinessPhone() As String
            Get
                Return ResourceManager.GetString("BusinessPhone", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property CellPhone() As String
            Get
                Return ResourceManager.GetString("CellPhone", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property CompanyName() As String
            Get
                Return ResourceManager.GetString("CompanyName", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property FirstName() As String
            Get
                Return ResourceManager.GetString("FirstName", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property HomePhone() As String
            Get
                Return ResourceManager.GetString("HomePhone", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property LastName() As String
            Get
                Return ResourceManager.GetString("LastName", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MiddleName() As String
            Get
                Return ResourceManager.GetString("MiddleName", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property PrimaryContact() As String
            Get
                Return ResourceManager.GetString("PrimaryContact", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Salutation() As String
            Get
                Return ResourceManager.GetString("Salutation", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property State() As String
            Get
                Return ResourceManager.GetString("State", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SupportingDocuments() As String
            Get
                Return ResourceManager.GetString("SupportingDocuments", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property UserName() As String
            Get
                Return ResourceManager.GetString("UserName", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
