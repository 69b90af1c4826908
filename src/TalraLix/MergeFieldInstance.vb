Imports MinuteTraqMisc
Imports System.Text.RegularExpressions
Imports Aspose.Words
Imports System.Reflection

''' <summary>
''' MergeFieldInstance represents a parsed instance of a "merge field" in the Word document.
''' It is created by extracting relevant data from the string in the document.  For information
''' about merge field strings, see the SourceFieldResolver and TemplateBlock classes.
''' This class can be inherited from (and thus extended) by other classes that define
''' how to extract text from custom types and replace it in strings.
''' </summary>
Partial Public MustInherit Class MergeFieldInstance
  Implements IMergeFieldInstance

  Public ReadOnly Property IsList As Boolean
    Get
      Return mIsList
    End Get
  End Property

  ''' <summary>
  ''' Parsing runs in this order: braces and spaces are removed; a leading "LIST " (in any case)
  ''' is removed and sets IsList; modifiers after the first colon are extracted; any parenthesised
  ''' repeater attributes are extracted; finally the rest is split on dots. For example,
  ''' "{A.B(x):m}" gives Name {"A","B"} and Modifiers {"x", ...}.
  ''' </summary>
  Protected Sub New(ByVal match As Match)
    mMatch = match
    Dim sFieldInstance As String = match.Value.Trim({"{"c, "}"c}).Trim()

    If sFieldInstance.ToUpper.StartsWith("LIST ") Then
      mIsList = True
      sFieldInstance = sFieldInstance.Substring(5)

      If sFieldInstance.IndexOf(":") > -1 Then
        ' The list marker moves behind the field. For example, "LIST mk:A.B" becomes "A.B:mk".
        sFieldInstance = sFieldInstance.Substring(sFieldInstance.IndexOf(":") + 1) & ":" & sFieldInstance.Substring(0, sFieldInstance.IndexOf(":"))
      End If
    End If

    Dim mods As New List(Of String)
    Dim iModsStart As Integer = sFieldInstance.IndexOf(":")
    ' Uses > 0 rather than >= 0, so a leading colon leaves the whole text as the name.
    If iModsStart > 0 Then
      mods = ExtractFormatModifiers(sFieldInstance.Substring(iModsStart + 1))
      sFieldInstance = sFieldInstance.Substring(0, iModsStart)
    End If

    If sFieldInstance.Contains("(") Then
      Dim sRepeaterAttributes As String = sFieldInstance.Substring(sFieldInstance.IndexOf("(") + 1).TrimEnd({")"c})
      sFieldInstance = sFieldInstance.Substring(0, sFieldInstance.IndexOf("("))
      ' When parentheses are present, the repeater attributes are always the first modifier.
      mods.Insert(0, sRepeaterAttributes)
    End If

    mModifiers = mods.ToArray

    mName = sFieldInstance.Split(New Char() {"."c})

  End Sub

  Public ReadOnly Property Match As Match Implements IMergeFieldInstance.Match
    Get
      Return mMatch
    End Get
  End Property

  Public ReadOnly Property Modifiers As String() Implements IMergeFieldInstance.Modifiers
    Get
      Return mModifiers
    End Get
  End Property

  Public ReadOnly Property Name As String() Implements IMergeFieldInstance.Name
    Get
      Return mName
    End Get
  End Property

  ''' <summary>
  ''' Known modifiers are taken first, then parenthesised groups, then the remainder trimmed of
  ''' spaces and commas. Any failure is rethrown as "Invalid format modifier", which includes the
  ''' text only when it is at most 20 characters.
  ''' </summary>
  Private Function ExtractFormatModifiers(ByVal sFormat As String) As List(Of String)
    Dim ret As New List(Of String)
    Try
      'find all the format modifiers and remove them so as to not mess up our parsing.
      For Each sFormatModifier In MergeFieldConstants.CAllFormatModifiers
        If sFormat.Contains(sFormatModifier) Then
          ret.Add(sFormatModifier.Trim())
          sFormat = sFormat.Replace(sFormatModifier, "")
        End If
      Next
      Dim iStart As Integer = 0
      Dim iEnd As Integer = 0
      Do
        iStart = sFormat.IndexOf("(")
        iEnd = sFormat.IndexOf(")")
        If iStart >= 0 And iEnd >= iStart Then
          ' Walks left to the nearest character that Util.Empty treats as empty, so the group
          ' keeps its leading name.
          Do While iStart > 0 AndAlso Not M2Common.Util.Empty(CStr(sFormat(iStart)))
            iStart -= 1
          Loop
          Dim f As String = sFormat.Substring(iStart, iEnd + 1 - iStart)
          ret.Add(f.Trim())
          ' Replace removes every identical occurrence, but the group was added only once.
          sFormat = sFormat.Replace(f, "")
        Else
          Exit Do
        End If
      Loop
      If Not M2Common.Util.Empty(sFormat) Then
        ret.Add(sFormat.Trim().Trim(New Char() {","c}))
      End If
    Catch ex As Exception
      If sFormat.Length > 20 Then
        'do not bloat the exception, but give it some.
        Throw New Exception("Invalid format modifier.")
      Else
        Throw New Exception("Invalid format modifier: " & sFormat)
      End If
    End Try
    Return ret
  End Function

End Class

Partial Public Class StringPropertyMergeFieldInstance
  Inherits MergeFieldInstance

  Public Sub New(ByVal match As Match, ByVal obj As Object, ByVal prop As PropertyInfo)
    MyBase.New(match)
    mObject = obj
    mProperty = prop
  End Sub

  ''' <summary>
  ''' Splices the replacement in at Match.Index, so the property must still hold the string the
  ''' match was taken from. Returns Success only when the text actually changed.
  ''' </summary>
  Protected Overrides Function ReplaceText(ByVal replacement As MergeFieldReplacement) As Enums.MergeFieldReplaceResult
    If replacement.HasChanges Then
      Dim d As String = mProperty.GetValue(mObject, Nothing).ToString
      Dim sNewText As String = d.Substring(0, Match.Index) & replacement.Text & d.Substring(Match.Index + Match.Length)
      If sNewText <> d Then
        mProperty.SetValue(mObject, sNewText, Nothing)
        Return MinuteTraqMisc.Enums.MergeFieldReplaceResult.Replaced
      Else
        Return MinuteTraqMisc.Enums.MergeFieldReplaceResult.NoAction
      End If
    End If
  End Function

End Class
