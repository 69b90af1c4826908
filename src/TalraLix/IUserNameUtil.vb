' Expands a list of user-name field words into the matching name parts of an IUserName, keeping
' the character after each word, and wraps the text with the given modifiers in a
' MergeFieldReplacement.
Imports System.Text.RegularExpressions
Imports ElteVia.Models.Interfaces.UserAccountInterfaces
Imports MinuteTraqMisc
Imports M2Common

Public Module IUserNameUtil

    Public Function ResolveUserNameMergeFields(ByVal user As IUserName, ByVal fields As String, ByVal modifiers As String()) As MergeFieldReplacement

        ' The appended space gives the last word a trailing non-word character so the pattern can
        ' match it; e.g. "First Last," yields matches "First " and "Last,", and the leftover space
        ' is trimmed.
        Dim searchString As String = fields & " "
        Dim pattern = "[\w]+[^\w]"
        Dim result = System.Text.RegularExpressions.Regex.Replace(searchString, pattern, Function(m) ResolveMergeFieldEx(m, user)).Trim

        Return New MergeFieldReplacement(result, modifiers)
    End Function

    Private Function ResolveMergeFieldEx(ByVal match As Match, ByVal user As IUserName) As String

        If M2Common.Util.Empty(match.Value) Then Return String.Empty

        ' Splits off the final character the pattern captured and re-attaches it after the
        ' resolved value; unrecognised words come back unchanged.
        Dim mergeField = match.Value.Substring(0, match.Value.Length - 1)
        Dim punctuation = match.Value.Substring(match.Value.Length - 1)

        Select Case M2Common.Util.TrimPunctuation(mergeField)
            Case "Full", "FullName" : Return M2Common.Util.AppendWithDelimiter( _
                                                M2Common.Util.AppendWithDelimiter( _
                                                    M2Common.Util.AppendWithDelimiter( _
                                                        M2Common.Util.AppendWithDelimiter(user.Salutation, user.FirstName, " "), user.MiddleName, " "), user.LastName, " "), punctuation, " ")
            Case "First" : Return user.FirstName & punctuation
            Case "Middle" : Return user.MiddleName & punctuation
            Case "Last" : Return user.LastName & punctuation
            Case "Sal" : Return user.Salutation & punctuation
            Case Else : Return match.Value
        End Select
    End Function

End Module
