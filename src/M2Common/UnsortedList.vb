''' <summary>
''' Keeps string key-value pairs as DictionaryEntry items in insertion order, allowing duplicate
''' keys, and reads them back by index.
''' </summary>
Public Class UnsortedList
    Inherits ArrayList


    Public Sub New()
        MyBase.New()
    End Sub

    Public Overloads Function Add(ByVal Key As String, ByVal Value As String) As Integer
        Return MyBase.Add(New DictionaryEntry(Key, Value))
    End Function

    ''' <summary>
    ''' A slot holding Nothing comes back as a DictionaryEntry with both key and value set to
    ''' Nothing, because the structure itself cannot be Nothing; a non-entry item added through the
    ''' base Add throws InvalidCastException.
    ''' </summary>
    Public Overloads Function Item(ByVal Index As Integer) As DictionaryEntry
        Dim oEntry As Object = MyBase.Item(Index)
        If oEntry Is Nothing Then
            Return Nothing
        Else
            Return DirectCast(oEntry, DictionaryEntry)
        End If
    End Function
End Class
