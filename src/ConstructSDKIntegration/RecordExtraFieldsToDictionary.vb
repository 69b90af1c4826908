' Flattens an object graph into a string dictionary whose keys are dotted property paths, using
' reflection. ExtractProperties hands each top-level property value to AddObjectPropertyValue.
' That method tries, in order, to expand the value as a collection, store it as text, or recurse
' into its public instance properties, and the last step calls back into AddObjectPropertyValue.
' The dictionary, error log and visited list live on the instance and build up across calls, so
' Convert starts a fresh instance each time.
Imports System.Text
Imports M2Common.Util
Imports System.Reflection


Public Class RecordExtraFieldsToDictionary
    Private mDictionary As New Dictionary(Of String, String)
    Private mErrorLog As New StringBuilder
    ''' <summary>
    ''' Objects already expanded are compared by reference, so a cycle or a shared child is walked
    ''' only once.
    ''' </summary>
    Private mObservedObjects As New List(Of Object)
    Public ReadOnly Property ErrorLog As String
        Get
            Return mErrorLog.ToString
        End Get
    End Property
    Shared Function Convert(objectGraph As Object) As Dictionary(Of String, String)
        Dim recordExtraFieldsToDict As New RecordExtraFieldsToDictionary
        Return recordExtraFieldsToDict.ExtractProperties("", objectGraph)
    End Function
    Public Function ExtractProperties(key As String, objectGraph As Object) As Dictionary(Of String, String)
        If objectGraph Is Nothing Then Return mDictionary

        For Each propInfo In objectGraph.GetType.GetProperties
            Dim childKey = GetPropertyKey(propInfo, key)
            ' An exception from reading a top-level property is outside AddObjectPropertyValue's
            ' handler and propagates to the caller.
            AddObjectPropertyValue(childKey, propInfo.GetValue(objectGraph))
        Next

        Return mDictionary
    End Function
    Private Function GetPropertyKey(propInfo As PropertyInfo, Optional objectName As String = "") As String
        Return AppendWithDelimiter(objectName, propInfo.Name, ".")
    End Function
    Private Function AddObjectPropertyValue(key As String, objectGraph As Object) As Boolean

        Dim ret As Boolean = False
        Try
            ' The first value stored under a key wins. A null value matches none of the three
            ' branches and leaves no entry.
            If mDictionary.ContainsKey(key) = False Then
                ret = (
                     TryAddListValues(key, objectGraph) OrElse
                     TryAddStringValue(key, objectGraph) OrElse
                    TryAddObjectProperties(key, objectGraph)
                  )
            End If
        Catch ex As Exception
            ' A throw below this point, including a child property read during recursion, stops
            ' the rest of that object's walk. It is logged under this key.
            ret = False
            mErrorLog.AppendLine("Could not get value for field " & key & ": " & ChainedMessage(ex))
        End Try
        Return ret
    End Function
    Private Function TryAddStringValue(key As String, objectGraph As Object) As Boolean
        Dim propValue = GetObjectAsString(objectGraph)
        If propValue Is Nothing Then
            Return False
        End If

        mDictionary.Add(key, propValue)
        Return True
    End Function

    Private Function TryAddObjectProperties(key As String, propertyValue As Object) As Boolean
        Dim ret As Boolean = False
        If propertyValue IsNot Nothing AndAlso Not IsObserved(propertyValue) Then
            mObservedObjects.Add(propertyValue)
            Dim type = propertyValue.GetType
            For Each childPropInfo In type.GetProperties(BindingFlags.Public Or BindingFlags.Instance)
                Dim childKey = GetPropertyKey(childPropInfo, key)

                AddObjectPropertyValue(childKey, childPropInfo.GetValue(propertyValue))
            Next
        End If
        Return ret
    End Function

    Private Function IsObserved(value As Object) As Boolean
        For Each observed In mObservedObjects
            If ReferenceEquals(observed, value) Then Return True
        Next
        Return False
    End Function

    Private Function TryAddListValues(key As String, propertyValue As Object) As Boolean
        Dim ret As Boolean = False
        ' Strings are excluded so they stay whole rather than being expanded character by
        ' character. For example, key Contacts with two plain elements yields Contacts.0 and
        ' Contacts.1. A Dictionary(Of String, String) entry with Key color becomes Contacts.color
        ' and holds its Value.
        If propertyValue IsNot Nothing And TryCast(propertyValue, String) Is Nothing Then
            Dim objectArray As IEnumerable = TryCast(propertyValue, IEnumerable)
            If objectArray IsNot Nothing Then
                Dim index As Integer = 0
                For Each element In objectArray
                    Dim fieldIndexer As String = GetFieldIndexer(element, index)
                    Dim elementKey As String = String.Format("{0}.{1}", key, fieldIndexer)
                    AddObjectPropertyValue(elementKey, element)
                    index += 1
                Next

                ret = True
            End If
        End If
        Return ret
    End Function

    Private Function GetFieldIndexer(element As Object, index As Integer) As String
        Dim ret As String = Nothing

        Dim d = TryCast(element, IDictionary)

        ' An IDictionary element with a non-null id entry is keyed by that id, so id 42 gives
        ' Items.42. A KeyValuePair's Key overrides this, and the element's position is the
        ' fallback.
        If d IsNot Nothing AndAlso d.Contains("id") AndAlso d("id") IsNot Nothing Then
            ret = d("id").ToString
        End If
        If element IsNot Nothing AndAlso element.GetType.Name.StartsWith("KeyValuePair") Then
            Dim keyProp = element.GetType.GetProperty("Key")
            If keyProp IsNot Nothing Then
                ret = keyProp.GetValue(element).ToString
            End If
        End If
        If ret Is Nothing Then
            ret = index.ToString
        End If
        Return ret
    End Function
    Private Shared Function GetObjectAsString(objectGraph As Object) As String
        Dim retValue As String = Nothing
        If objectGraph Is Nothing Then Return retValue

        Dim objType = objectGraph.GetType

        ' Primitives and strings use ToString, and DateTime uses the universal sortable pattern.
        ' Any other type returns Nothing, so the caller expands its properties. A KeyValuePair
        ' becomes the text of its Value, or an empty string when the Value is null.
        If objType.IsPrimitive Or objType Is GetType(String) Then
            retValue = objectGraph.ToString
        ElseIf objType Is GetType(DateTime) Then
            retValue = CDate(objectGraph).ToString("u")
        ElseIf objType.Name.StartsWith("KeyValuePair") Then
            Dim valueProp = objectGraph.GetType.GetProperty("Value")
            If valueProp IsNot Nothing Then
                Dim propValue = valueProp.GetValue(objectGraph)
                If propValue Is Nothing Then
                    retValue = ""
                Else
                    retValue = propValue.ToString
                End If

            End If
        End If

        Return retValue
    End Function
End Class
