Imports MinuteTraqMisc
Imports System.Text.RegularExpressions
Imports System.Reflection

' The rest of MergeFieldInstance and StringPropertyMergeFieldInstance (MergeFieldInstance.vb): the
' fields their constructors fill, and the replacement each kind of field instance supplies.
Partial Public MustInherit Class MergeFieldInstance

  Private mMatch As Match
  Private mIsList As Boolean
  Private mModifiers As String()
  Private mName As String()

  Protected MustOverride Function ReplaceText(ByVal replacement As MergeFieldReplacement) As Enums.MergeFieldReplaceResult Implements IMergeFieldInstance.ReplaceText

End Class

Partial Public Class StringPropertyMergeFieldInstance

  Private mObject As Object
  Private mProperty As PropertyInfo

End Class
