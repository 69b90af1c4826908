Imports MinuteTraqMisc
Imports System.Text.RegularExpressions
Imports Newtonsoft.Json.Linq

Imports M2Common
Imports M2Common.DBExtensions
Namespace Global.MinuteTraqMisc
Public Module IFormattableExtensions
  <System.Runtime.CompilerServices.Extension()>
  Public Function FormatString(obj As IFormattable, format As String) As String
    'NOTE: sample format = "Meeting Type, Meeting Date, License, Before The"
    Dim keywords = obj.GetKeywords
    ' Padding with spaces gives a keyword at the very start or end a non-word neighbour, so the
    ' regex below can match it as a whole word.
    format = " " + format + " "

    'Replace keywords with template string: {Keyword}
    For Each kword In keywords.Keys
      ' Matching ignores case and only takes whole words, so a keyword inside a longer word stays
      ' as it is.
      format = Regex.Replace(format, "([^\d|\w])(" + Regex.Escape(kword) + ")([^\d|\w])", "$1{" + kword + "}$3", RegexOptions.IgnoreCase)
    Next kword

    'sample format = " Meeting Type, Meeting Date, License, Before The "
    Dim result = format.Trim

    'Replace keywords with values
    For Each kword In keywords.Keys
      result = result.Replace("{" + kword + "}", keywords.TryGet(kword, ""))
    Next kword

    ' Empty values leave runs of spaces and commas. For example, "A,,B " becomes "A,B", and a
    ' trailing comma is dropped.
    result = Regex.Replace(result, "\s+", " ")
    result = Regex.Replace(result, ",(\s*,)+", ",")
    result = result.Trim
    result = result.TrimEnd(","c)

    Return result
  End Function

End Module
End Namespace
