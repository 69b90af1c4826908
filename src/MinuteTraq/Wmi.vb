' Reads processor, memory and operating system details from Windows Management Instrumentation on
' the local machine and returns each as a string. Every property runs a fresh query through
' GetWmiProperty, which asks GetWmiInfo for the first instance of a class and then picks one named
' property from it. Nothing is cached between calls. Option Compare Text makes the property name
' match in GetWmiProperty case-insensitive.
Option Compare Text

Imports System.Management

Public Class Wmi
    ''' <summary>
    ''' Returns only the first instance the query yields, or Nothing when there is none.
    ''' </summary>
    Private Function GetWmiInfo(ByVal wmiObject As String) As ManagementObject
        Dim MgmtInfo As ManagementObject = Nothing
        ' A default ManagementScope connects to the local machine's default namespace.
        Dim MgmtScope As New ManagementScope()
        ' The argument is pasted into the query text, so it can carry a WHERE clause, as CpuUsage
        ' does.
        Dim MgmtQuery As New ObjectQuery("SELECT * FROM " & wmiObject)
        ' Declared as Object, so the following Get call is late bound.
        Dim MgmtObjectSearcher As Object = New ManagementObjectSearcher(MgmtScope, MgmtQuery)
        Dim MgmtInfoCollection As ManagementObjectCollection = MgmtObjectSearcher.Get()
        If MgmtInfoCollection IsNot Nothing Then
            For Each curMgmtInfo As ManagementObject In MgmtInfoCollection
                MgmtInfo = curMgmtInfo
                Exit For
            Next
        End If
        Return MgmtInfo
    End Function
    ''' <summary>
    ''' Returns an empty string when there is no instance, no property of that name, or the
    ''' property's value is null.
    ''' </summary>
    Private Function GetWmiProperty(ByVal wmiObject As String, ByVal propertyName As String) As String
        Dim wmiProp As String = String.Empty
        Dim mgmtInfo As ManagementObject = GetWmiInfo(wmiObject)

        If mgmtInfo IsNot Nothing Then
            For Each curProp As System.Management.PropertyData In mgmtInfo.Properties
                If curProp.Name = propertyName AndAlso curProp.Value IsNot Nothing Then
                    wmiProp = curProp.Value.ToString
                    Exit For
                End If
            Next
        End If
        Return wmiProp
    End Function

    Public ReadOnly Property CpuName() As String
        Get
            Return GetWmiProperty("Win32_Processor", "Name")
        End Get
    End Property

    Public ReadOnly Property CpuNumberOfCores() As String
        Get
            Return GetWmiProperty("Win32_Processor", "NumberOfCores")
        End Get
    End Property

    Public ReadOnly Property PhysicalMemory() As String
        Get
            ' TotalPhysicalMemory is reported in bytes, while FreePhysicalMemory below is in
            ' kilobytes, so the two strings are not in the same unit.
            Return GetWmiProperty("Win32_ComputerSystem", "TotalPhysicalMemory")
        End Get
    End Property

    Public ReadOnly Property OsName() As String
        Get
            Return GetWmiProperty("Win32_OperatingSystem", "Caption")
        End Get
    End Property

    Public ReadOnly Property OsVersion() As String
        Get
            Return GetWmiProperty("Win32_OperatingSystem", "Version")
        End Get
    End Property
    Public ReadOnly Property OsArchitecture() As String
        Get
            Return GetWmiProperty("Win32_OperatingSystem", "OSArchitecture")
        End Get
    End Property

    Public ReadOnly Property OsBuildNumber() As String
        Get
            Return GetWmiProperty("Win32_OperatingSystem", "BuildNumber")
        End Get
    End Property

    Public ReadOnly Property FreeMemory() As String
        Get
            Return GetWmiProperty("Win32_OperatingSystem", "FreePhysicalMemory")
        End Get
    End Property

    Public ReadOnly Property CpuUsage() As String
        Get
            ' Only the _Total instance is asked for, so this is the load of all processors.
            Return GetWmiProperty("Win32_PerfFormattedData_PerfOS_Processor WHERE Name = '_Total'", "PercentProcessorTime")
        End Get
    End Property
End Class
