' Lets any object's String properties take part in merge-field replacement. The constructor
' gathers those properties by reflection once. ReplaceMergeFields then scans each property's value
' for brace-delimited tokens and passes each match, with the object and property, to the supplied
' replacer. SaveChanges always reports NoChanges.
Imports MinuteTraqMisc

Public Class ItemWithMergeProperties
    Implements IWithMergeFields


    Private mObject As Object
    Private mStringProperties() As Reflection.PropertyInfo


    Public Sub New(ByVal item As Object)

        mObject = item
        ' Keeps only properties whose declared type is exactly String, taken from the runtime type
        ' of item. A Nothing item throws here.
        mStringProperties = item.GetType.GetProperties.Where(Function(p) p.PropertyType Is GetType(String)).ToArray

    End Sub

    Public Function SaveChanges(LocalFileHelper As ILocalFileHelperService) As Enums.MergeDocumentSaveResult Implements IWithMergeFields.SaveChanges
        Return Enums.MergeDocumentSaveResult.NoChanges
    End Function

    Public Function ReplaceMergeFields(LocalFileHelper As ILocalFileHelperService, Replacer As MinuteTraqMisc.MergeFieldReplacer) As Enums.MergeFieldReplaceResult Implements IWithMergeFields.ReplaceMergeFields
        Dim OverallReplaceResult As Enums.MergeFieldReplaceResult = Enums.MergeFieldReplaceResult.NoAction

        For Each __mstringPropertyInfo As Reflection.PropertyInfo In mStringProperties
            Dim __sPropertyValue As String = M2Common.Util.GetStringValue(__mstringPropertyInfo, mObject)
            ' Matches an opening brace, one or more characters other than a closing brace, then a
            ' closing brace, so "{Name}" matches but "{}" does not.
            Dim __regFind As New Text.RegularExpressions.Regex("{[^}]+}", Text.RegularExpressions.RegexOptions.IgnoreCase)
            Dim __mFind As Text.RegularExpressions.Match = __regFind.Match(__sPropertyValue)
            Dim __replResult As Enums.MergeFieldReplaceResult = 0
            If __mFind.Success = True Then
                __replResult = Replacer.Replace(New StringPropertyMergeFieldInstance(__mFind, mObject, __mstringPropertyInfo))
            End If

            If __replResult = Enums.MergeFieldReplaceResult.Replaced Then
                OverallReplaceResult = Enums.MergeFieldReplaceResult.Replaced
            ElseIf __replResult = Enums.MergeFieldReplaceResult.Replaced_Yes_FirstInstance Then
                ' Resumes just past the first token in the same value and tries only one more; for
                ' "{A} and {B}" the search starts at index 3 and finds "{B}".
                __mFind = __regFind.Match(__sPropertyValue, __mFind.Index + __mFind.Length)
                If __mFind.Success = True Then
                    If Replacer.Replace(New StringPropertyMergeFieldInstance(__mFind, mObject, __mstringPropertyInfo)) = Enums.MergeFieldReplaceResult.Replaced Then
                        OverallReplaceResult = Enums.MergeFieldReplaceResult.Replaced
                    End If
                End If
            End If
        Next

        ' Replaced if any replace call reported Replaced; otherwise still NoAction.
        Return OverallReplaceResult
    End Function

   
End Class
