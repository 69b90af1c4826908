' Resolves a merge field by reflection: it reads the public property named by the field from any
' object and wraps its value as a replacement, keeping dates typed so their modifiers can format
' them.
Imports MinuteTraqMisc
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports M2Common
Imports M2Common.DBExtensions

Namespace Global.MinuteTraqMisc
Public Module IPrintableUtil
  <Extension()>
  Public Function ResolveMergeFieldGeneric(printable As IPrintable, item As Object, field As String, modifiers As String()) As MergeFieldReplacement
    If item Is Nothing Then Return Nothing
    If field Is Nothing Then
      Return Nothing
    End If

    ' The name lookup is case-sensitive, so an unknown name returns Nothing and never throws.
    Dim prop = item.GetType.GetProperty(field)
    If prop Is Nothing Then
      Return Nothing
    End If

    Dim result As Object = prop.GetValue(item, Nothing)
    ' A null value still counts as a change, with empty text.
    If result Is Nothing Then
      result = String.Empty
    End If

    If result.GetType Is GetType(Date) Then
      Return New MergeFieldReplacement(CDate(result), modifiers)
    End If
    Return New MergeFieldReplacement(result.ToString, modifiers)
  End Function

End Module
End Namespace
