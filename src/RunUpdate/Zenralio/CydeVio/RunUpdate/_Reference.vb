#Region "Imports directives"
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.Runtime.InteropServices
#End Region
Namespace Zenralio.CydeVio.RunUpdate
Public Class ProcDataReceivedEventArgs
    Inherits EventArgs

    ' Fields
    Private m_DataType As ProcDataType
    Private m_Data As String

    ' Constructors
    Public Sub New(ByVal dataType__1 As ProcDataType, ByVal data__2 As String)
        DataType = dataType__1
        Data = data__2
    End Sub

    ' Properties
    Public Property DataType() As ProcDataType
        Get
            Return Me.m_DataType
        End Get
        Set(ByVal value As ProcDataType)
            Me.m_DataType = value
        End Set
    End Property

    Public Property Data() As String
        Get
            Return Me.m_Data
        End Get
        Set(ByVal value As String)
            Me.m_Data = value
        End Set
    End Property

End Class

''' <summary>
''' Implementation of generic access rules
''' </summary>
Public Class GenericAccessRule
    Inherits AccessRule
    Public Sub New(ByVal identity As IdentityReference, ByVal accessMask As Integer, ByVal type As AccessControlType)
        MyBase.New(identity, accessMask, False, InheritanceFlags.None, PropagationFlags.None, type)
    End Sub
End Class

Public Class GenericSecurity
    Inherits NativeObjectSecurity

    ''' <summary>
    ''' Expose protected constructor
    ''' </summary>
    ''' <param name="isContainer">True if the object is a directory type</param>
    ''' <param name="resType">The type of resource to manage</param>
    ''' <param name="objectHandle">The handle of the resource to manage</param>
    ''' <param name="sectionsRequested">The requested security information to retrieve</param>
    Public Sub New(ByVal isContainer As Boolean, ByVal resType As ResourceType, _
                    ByVal objectHandle As SafeHandle, ByVal sectionsRequested As AccessControlSections)
        MyBase.New(isContainer, resType, objectHandle, sectionsRequested)
    End Sub

    ''' <summary>
    ''' Expose persistence function
    ''' </summary>
    ''' <param name="handle">The handle to the object to persist permissions</param>
    ''' <param name="includeSections">The sections to persist</param>
    Public Shadows Sub Persist(ByVal handle As SafeHandle, ByVal includeSections As AccessControlSections)
        MyBase.Persist(handle, includeSections)
    End Sub
    ''' <summary>
    ''' Expose add access rule function
    ''' </summary>
    ''' <param name="rule">The rule to add</param>
    Public Shadows Sub AddAccessRule(ByVal rule As AccessRule)
        MyBase.AddAccessRule(rule)
    End Sub


    ''' <summary>
    ''' As we will not use it, block access to the access rule type
    ''' </summary>
    Public Overloads Overrides ReadOnly Property AccessRightType() As Type
        Get
            Throw New NotImplementedException()
        End Get
    End Property

    ''' <summary>
    ''' As we will not use it, block access to the access rule factory method
    ''' </summary>
    ''' <param name="identityReference">The identity to use</param>
    ''' <param name="accessMask">Access mask</param>
    ''' <param name="isInherited">Is the rule inherited</param>
    ''' <param name="inheritanceFlags">The rules inheritance</param>
    ''' <param name="propagationFlags">The rules inheritance propagation</param>
    ''' <param name="type">The rule type</param>
    ''' <returns>The new access rule</returns>
    Public Overloads Overrides Function AccessRuleFactory(ByVal identityReference As IdentityReference, ByVal accessMask As Integer, _
                                                          ByVal isInherited As Boolean, ByVal inheritanceFlags As InheritanceFlags, _
                                                          ByVal propagationFlags As PropagationFlags, ByVal type As AccessControlType) As AccessRule
        Throw New NotImplementedException()
    End Function


    ''' <summary>
    ''' Just like the access rule type, we will not need it here, so hide it.
    ''' </summary>
    Public Overloads Overrides ReadOnly Property AccessRuleType() As Type
        Get
            Return GetType(AccessRule)
        End Get
    End Property


    ''' <summary>
    ''' Hide the audit rule type in this case also
    ''' </summary>
    Public Overloads Overrides ReadOnly Property AuditRuleType() As Type
        Get
            Return GetType(AuditRule)
        End Get
    End Property

    ''' <summary>
    ''' Hide the audit rule factory method
    ''' </summary>
    ''' <param name="identityReference">The identity to use</param>
    ''' <param name="accessMask">Access mask</param>
    ''' <param name="isInherited">Is the rule inherited</param>
    ''' <param name="inheritanceFlags">The rules inheritance</param>
    ''' <param name="propagationFlags">The rules inheritance propagation</param>
    ''' <param name="flags">The audit flags</param>
    ''' <returns>The new audit rule</returns>
    Public Overloads Overrides Function AuditRuleFactory(ByVal identityReference As IdentityReference, ByVal accessMask As Integer, _
                                                         ByVal isInherited As Boolean, ByVal inheritanceFlags As InheritanceFlags, _
                                                         ByVal propagationFlags As PropagationFlags, ByVal flags As AuditFlags) As AuditRule
        Throw New NotImplementedException()
    End Function
End Class
Public Class NoopSafeHandle
    Inherits SafeHandle
    Public Sub New(ByVal handle As IntPtr)
        MyBase.New(handle, False)
    End Sub

    Public Overrides ReadOnly Property IsInvalid() As Boolean
        Get
            Return False
        End Get
    End Property

    Protected Overrides Function ReleaseHandle() As Boolean
        Return True
    End Function
End Class
End Namespace
