' Reflection utilities: read or set a property by name, call a method found by name while walking
' up the type hierarchy, and copy same-named properties between objects. A method can be called
' either as a generic closed over a given type or matched by the runtime types of its arguments.
' Option Compare Text makes the string comparison against "Object" case-insensitive.
Option Compare Text

Imports M2Common
Imports System.Reflection

Namespace Global.M2Common
Public Class ReflectionHelper

#Region "Property Access"

    Public Shared Function GetPropertyValue(obj As Object, propertyName As String) As Object
        ' GetProperty with default binding finds only public properties. If the name is missing,
        ' oProp is Nothing and the next line throws.
        Dim oProp As PropertyInfo = obj.[GetType].GetProperty(propertyName)
        Return oProp.GetValue(obj, Nothing)
    End Function

    Public Shared Sub SetPropertyValue(obj As Object, propertyName As String, value As Object)
        Dim oProp As PropertyInfo = obj.[GetType].GetProperty(propertyName)
        oProp.SetValue(obj, value, Nothing)
    End Sub

#End Region

    Public Shared Function InvokeLateBoundGeneric(objCaller As Object, sFunctionName As String, oType As Type, args As Object()) As Object
        Dim oCallerType = objCaller.[GetType]()
        Dim oMethod As MethodInfo = Nothing

        ' The search stops before System.Object, so methods declared only on Object are never
        ' found. At each level, public methods are tried before non-public ones.
        Do While oCallerType.Name <> "Object"
            oMethod = oCallerType.GetMethod(sFunctionName, BindingFlags.Instance Or BindingFlags.[Static] Or BindingFlags.[Public])

            If oMethod IsNot Nothing Then
                Exit Do
            End If

            oMethod = oCallerType.GetMethod(sFunctionName, BindingFlags.Instance Or BindingFlags.[Static] Or BindingFlags.NonPublic)

            If oMethod IsNot Nothing Then
                Exit Do
            End If

            oCallerType = oCallerType.BaseType
        Loop

        If oMethod Is Nothing Then
            Throw New Exception("Method " & sFunctionName & " not found")
        Else
            ' The method found must be a generic definition with one type parameter. For example,
            ' FromJSON closed over oType.
            oMethod = oMethod.MakeGenericMethod(oType)
            Return oMethod.Invoke(objCaller, args)
        End If
    End Function

    Public Shared Function DynamicDispatch(objCaller As Object, sFunctionName As String, ParamArray args As Object()) As Object
        Dim oCallerType = objCaller.[GetType]()
        Dim oMethod As MethodInfo = Nothing
        ' Parameter types are taken from the runtime types of args, so no argument may be Nothing.
        Dim oParamTypes = args.[Select](Function(o) o.[GetType]()).ToArray

        Do While oCallerType.Name <> "Object"
            oMethod = oCallerType.GetMethod(sFunctionName, BindingFlags.Instance Or BindingFlags.[Static] Or BindingFlags.[Public], Nothing, oParamTypes, Nothing)

            If oMethod IsNot Nothing Then
                Exit Do
            End If

            oMethod = oCallerType.GetMethod(sFunctionName, BindingFlags.Instance Or BindingFlags.[Static] Or BindingFlags.NonPublic, Nothing, oParamTypes, Nothing)

            If oMethod IsNot Nothing Then
                Exit Do
            End If

            oCallerType = oCallerType.BaseType
        Loop

        If oMethod Is Nothing Then
            Throw New Exception("Method " & sFunctionName & " not found")
        Else
            Return oMethod.Invoke(objCaller, args)
        End If
    End Function

    ''' <summary>
    ''' Copies each public property of TSource onto the TDest property of the same name. Returns the
    ''' comma-joined names that were not copied, either because TDest lacks them or because get or
    ''' set threw. Returns an empty string when source is Nothing.
    ''' </summary>
    Public Shared Function CopyProperties(Of TSource, TDest)(source As TSource, dest As TDest) As String
        If source Is Nothing Then Return ""

        Dim oCopyErrors As New List(Of String)

        ' Uses the declared type TDest, not the runtime type of dest.
        Dim t As Type = GetType(TDest)

        Dim oTSourceProps As [PropertyInfo]() = GetType(TSource).GetProperties()

        For Each prop As [PropertyInfo] In oTSourceProps
            Try
                Dim propValue = prop.GetValue(source, Nothing)

                Dim d = t.GetProperty(prop.Name)
                If d Is Nothing Then
                    oCopyErrors.Add(prop.Name)
                Else
                    d.SetValue(dest, propValue, Nothing)
                End If
            Catch ex As Exception
                oCopyErrors.Add(prop.Name)
            End Try
        Next

        Return Util.StringJoin(oCopyErrors, ",")
    End Function
End Class
End Namespace
