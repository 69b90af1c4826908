''' <summary>
''' Resolves merge fields whose dotted name starts with "EX-" or "EXT-" by looking up the rest of
''' the name in a string dictionary given at construction. IsMergeField accepts a field only when
''' the prefix matches and the key is present. ResolveMergeField returns no changes when the prefix
''' does not match; otherwise it returns the looked-up value with the field's own modifiers. The
''' file helper is only stored and handed back through FileHelperService.
''' </summary>
Public Class DictionaryMergeFieldResolver
    Implements IMergeFieldResolver

    Private mDictionary As Dictionary(Of String, String)
    Private mFileHelper As ILocalFileHelperService

    Public Sub New(data As Dictionary(Of String, String), fileHelper As ILocalFileHelperService)
        mDictionary = data
        mFileHelper = fileHelper
    End Sub

    ''' <summary>
    ''' Joins the name parts with "." and strips the prefix, so {"EX-Client", "Name"} gives
    ''' "Client.Name". StartsWith here is case-sensitive. Any other name gives Nothing, which both
    ''' callers treat as "not ours".
    ''' </summary>
    Private Function ExtractKey(name() As String) As String
        Dim nameStr As String = M2Common.Util.StringJoin(name, ".")
        If (nameStr.StartsWith("EX-")) Then
            Return nameStr.Substring(3)
        ElseIf (nameStr.StartsWith("EXT-")) Then
            Return nameStr.Substring(4)
        Else
            Return Nothing
        End If
    End Function


    Public Function ResolveMergeField(mergeField As IMergeFieldInstance) As MergeFieldReplacement Implements IMergeFieldResolver.ResolveMergeField
        Dim key As String = ExtractKey(mergeField.Name)
        If (key Is Nothing) Then
            Return MergeFieldReplacement.NoChanges()
        Else
            ' ContainsKey is not checked here, so a prefixed field whose key is absent gets
            ' whatever TryGet returns for the String.Empty fallback rather than being left
            ' unchanged.
            Dim value As String = M2Common.Util.TryGet(mDictionary, key, String.Empty)
            Return New MergeFieldReplacement(value, mergeField.Modifiers)
        End If
    End Function

    Public ReadOnly Property FileHelperService As ILocalFileHelperService Implements IMergeFieldResolver.FileHelperService
        Get
            Return mFileHelper
        End Get
    End Property

    Public Function IsMergeField(possibleMergeField As IMergeFieldInstance) As Boolean Implements IMergeFieldResolver.IsMergeField
        Dim key As String = ExtractKey(possibleMergeField.Name)
        Return key IsNot Nothing AndAlso mDictionary.ContainsKey(key)
    End Function
End Class
