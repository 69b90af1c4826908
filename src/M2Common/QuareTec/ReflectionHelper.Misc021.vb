Imports System.Reflection

Namespace Global.M2Common
Partial Public Class ReflectionHelper

    ''' <summary>
    ''' Compares two objects member by member (public properties but those kept out of JSON, as in
    ''' a JSONHelper.Copy snapshot, and public fields; list items by position, going down into nested
    ''' objects) and returns the path of the first member whose values differ, such as
    ''' "Items[2].Name"; "" when the objects themselves differ (one is Nothing, or they are of other
    ''' types or simple values that are not equal). Nothing when no difference is found.
    ''' </summary>
    Public Shared Function GetFirstDifference(a As Object, b As Object) As String
        Return GetFirstDifference(a, b, "")
    End Function

    Private Shared Function GetFirstDifference(a As Object, b As Object, sPath As String) As String
        If a Is Nothing AndAlso b Is Nothing Then Return Nothing
        If a Is Nothing OrElse b Is Nothing Then Return sPath
        If ReferenceEquals(a, b) Then Return Nothing

        Dim oType As Type = a.GetType
        If oType IsNot b.GetType Then Return sPath
        If oType.IsPrimitive OrElse oType.IsEnum OrElse TypeOf a Is String OrElse TypeOf a Is Decimal OrElse
           TypeOf a Is Date OrElse TypeOf a Is DateTimeOffset OrElse TypeOf a Is TimeSpan OrElse TypeOf a Is Guid Then
            Return If(a.Equals(b), Nothing, sPath)
        End If

        If TypeOf a Is IEnumerable Then
            Dim oListA As List(Of Object) = CType(a, IEnumerable).Cast(Of Object).ToList
            Dim oListB As List(Of Object) = CType(b, IEnumerable).Cast(Of Object).ToList
            For i As Integer = 0 To Math.Min(oListA.Count, oListB.Count) - 1
                Dim sDiff As String = GetFirstDifference(oListA(i), oListB(i), sPath & "[" & i & "]")
                If sDiff IsNot Nothing Then Return sDiff
            Next
            If oListA.Count <> oListB.Count Then Return sPath & "[" & Math.Min(oListA.Count, oListB.Count) & "]"
            Return Nothing
        End If

        For Each oProp As PropertyInfo In oType.GetProperties(BindingFlags.Instance Or BindingFlags.Public)
            If Not oProp.CanRead OrElse oProp.GetIndexParameters.Length > 0 OrElse oProp.IsDefined(GetType(Newtonsoft.Json.JsonIgnoreAttribute), True) Then Continue For
            Dim sDiff As String = GetFirstDifference(oProp.GetValue(a, Nothing), oProp.GetValue(b, Nothing), JoinPath(sPath, oProp.Name))
            If sDiff IsNot Nothing Then Return sDiff
        Next
        For Each oField As FieldInfo In oType.GetFields(BindingFlags.Instance Or BindingFlags.Public)
            Dim sDiff As String = GetFirstDifference(oField.GetValue(a), oField.GetValue(b), JoinPath(sPath, oField.Name))
            If sDiff IsNot Nothing Then Return sDiff
        Next
        Return Nothing
    End Function

    Private Shared Function JoinPath(sPath As String, sName As String) As String
        If sPath = "" Then Return sName
        Return sPath & "." & sName
    End Function

End Class
End Namespace
