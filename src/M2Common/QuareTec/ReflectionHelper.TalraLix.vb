Imports System.Collections

Namespace Global.M2Common
Partial Public Class ReflectionHelper

    ''' <summary>
    ''' The items of a list payload: an enumerable (other than a string) gives its items, any other
    ''' object a list of that one object, Nothing an empty list.
    ''' </summary>
    Public Shared Function GetObjectAsEnumerable(ByVal obj As Object) As IEnumerable(Of Object)
        If obj Is Nothing Then Return New Object() {}
        If TypeOf obj IsNot String AndAlso TypeOf obj Is IEnumerable Then
            Return DirectCast(obj, IEnumerable).Cast(Of Object)().ToList()
        End If
        Return New Object() {obj}
    End Function

End Class
End Namespace
