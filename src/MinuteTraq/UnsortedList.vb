''' <summary>
''' Keeps string key/value pairs as DictionaryEntry items in insertion order, adding typed Add and
''' index lookup on top of ArrayList.
''' </summary>
Public Class UnsortedList
    Inherits ArrayList

    Public Function Add(ByVal Key As String, ByVal Value As String) As Integer
        Return MyBase.Add(New DictionaryEntry(Key, Value))
    End Function

    Public Function Item(ByVal Index As Integer) As DictionaryEntry
        Dim obj = MyBase.Item(Index)
        If obj Is Nothing Then
            Return Nothing
        Else
            Return CType(obj, DictionaryEntry)
        End If
    End Function
End Class
