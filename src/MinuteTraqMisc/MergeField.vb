' Turns resolved merge-field values into replacement objects and drives the replacement step for
' each field. A resolver decides whether an instance is a merge field and what it resolves to. The
' replacer skips non-fields and results without changes, and otherwise hands the replacement to
' the field instance. Replacement text is upper- or lower-cased according to the modifiers, and
' FromObject picks the formatting from the value's type. Errors are wrapped with a user-facing
' message that names the failing match.
Imports MinuteTraqMisc
Imports System.Text.RegularExpressions

Imports M2Common
Imports M2Common.DBExtensions
Imports MinuteTraqMisc.Utilities.EnumUtility
Imports MinuteTraqMisc.LookupModels

Namespace Global.MinuteTraqMisc
Public Class MergeFieldException
  Inherits Exception

  Public Sub New(match As Match, ex As Exception)
    MyBase.New(GetText(match, ex.Message), ex)
  End Sub
  Public Sub New(text As String, ex As Exception)
    MyBase.New(GetText(text), ex)
  End Sub

  ''' <summary>
  ''' Maps a raw error message to one of two fixed messages, and only the special-character case is
  ''' told apart.
  ''' </summary>
  Private Shared Function GetText(message As String) As String
    If message.Contains("cannot contain special or break") = True Then
      Return "Merge fields may not contain line breaks or other special characters"
    Else
      Return "Error replacing merge field"
    End If
  End Function
  Private Shared Function GetText(Match As Match, errorMessage As String) As String
    Dim msg = GetText(errorMessage)
    If Match Is Nothing Then Return msg
    Return msg & ": " & Match.Value
  End Function
End Class

Public Class MergeFieldReplacement
  Public ReadOnly HasChanges As Boolean
  Public ReadOnly Text As String
  Public ReadOnly DateValue As Date?
  Public ReadOnly Modifiers As String()
  ''' <summary>
  ''' This is the only writable field, and ChangedDocStructure sets it through an object
  ''' initializer.
  ''' </summary>
  Public NeedsErase As Boolean

  Public ReadOnly Payload As Object
  Public ReadOnly HasPayload As Boolean

  Private Sub New()
    HasChanges = False
  End Sub
  Public Sub New(replacementText As String, mergeFieldModifiers As String())
    HasChanges = True
    ' Modifiers must be assigned before AdjustText runs, because the casing reads them.
    Modifiers = mergeFieldModifiers
    Text = AdjustText(replacementText)
  End Sub
  Public Sub New([Date] As Date, mergeFieldModifiers As String())
    DateValue = [Date]
    HasChanges = True
    Modifiers = mergeFieldModifiers
    If Modifiers.IsEmpty Then
      Text = AdjustText([Date].ToString)
    Else
      ' The first modifier is the date format, so {"yyyy"} gives the year alone.
      Text = AdjustText([Date].ToString(Modifiers.FirstOrDefault))
    End If
  End Sub
  Public Sub New(data As Object, name As String, mergeFieldModifiers As String())
    Payload = data
    HasChanges = True
    HasPayload = True
    Modifiers = mergeFieldModifiers
    Text = AdjustText(name)
  End Sub

  Private Function AdjustText(text As String) As String
    ' Upper wins when both Upper and Lower are given, and the match is exact and case-sensitive.
    If Modifiers.Contains("Upper") Then
      Return text.ToUpper
    ElseIf Modifiers.Contains("Lower") Then
      Return text.ToLower
    Else
      Return text
    End If
  End Function
  Public Shared Function FromObject(obj As Object, modifiers As String(), localFileHelper As ILocalFileHelperService) As MergeFieldReplacement
    If obj.GetType Is GetType(Date) Then
      Return New MergeFieldReplacement(DirectCast(obj, Date), modifiers)

    ElseIf obj.GetType Is GetType(DateWithoutTime) Then
      Return New MergeFieldReplacement(CDate(DirectCast(obj, DateWithoutTime)), modifiers)

    ElseIf obj.GetType.IsEnum Then
      Return New MergeFieldReplacement(obj, GetEnumDescriptionLateBound(obj), modifiers)

    End If

    Dim formatted = TryCast(obj, IFormattable)
    If formatted IsNot Nothing Then
      ' Formattable objects take the last modifier as their format, while dates take the first.
      Return New MergeFieldReplacement(obj, formatted.Format(modifiers.LastOrDefault), modifiers)
    End If

    Dim file = TryCast(obj, DataFileWithID)
    If file IsNot Nothing Then
      Return New MergeFieldReplacement(obj, file.GetPath(localFileHelper), modifiers)
    End If

    If obj.GetType Is GetType(Boolean) Then
      Dim trueResult = "True"
      Dim falseResult = "False"
      ' The modifiers supply the true and false texts: {"Yes","No"} gives Yes or No, while a lone
      ' {"Yes"} gives Yes or empty text.
      If modifiers.Count > 0 Then
        trueResult = modifiers(0)
      End If
      If modifiers.Count > 1 Then
        falseResult = modifiers(1)
      End If
      If modifiers.Count = 1 Then falseResult = ""
      If obj Then
        Return New MergeFieldReplacement(obj, trueResult, modifiers)
      Else
        Return New MergeFieldReplacement(obj, falseResult, modifiers)
      End If
    End If

    Return New MergeFieldReplacement(obj, obj.ToString, modifiers)
  End Function
  Public Shared Function ChangedDocStructure() As MergeFieldReplacement
    Return New MergeFieldReplacement With {
      .NeedsErase = True
    }
  End Function
  Public Shared Function NoChanges() As MergeFieldReplacement
    Return New MergeFieldReplacement
  End Function

  Public ReadOnly Property IsEmpty As Boolean
    Get
      If Not Text.IsNullOrEmptyOrWhitespace Then Return False
      ' Blank text alone is not enough: the payload, cast to a sequence of objects (Nothing when
      ' it is not one), must also be empty.
      Return TryCast(Payload, IEnumerable(Of Object)).IsEmpty
    End Get
  End Property
End Class

Public Class MergeFieldReplacer
  Private mResolver As IMergeFieldResolver
  Public Sub New(resolver As IMergeFieldResolver)
    mResolver = resolver
  End Sub
  Public Function Replace(mergeField As IMergeFieldInstance) As Enums.MergeFieldReplaceResult
    ' Only confirmed merge fields are resolved, and a replacement without changes leaves the field
    ' untouched.
    If mResolver.IsMergeField(mergeField) = False Then Return Enums.MergeFieldReplaceResult.NotAMergeField
    Dim replaceObject = mResolver.ResolveMergeField(mergeField)
    If replaceObject.HasChanges = False Then
      Return Enums.MergeFieldReplaceResult.NoAction
    End If
    Return mergeField.ReplaceText(replaceObject)
  End Function
End Class

End Namespace
